<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterPlaner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterPlaner))
		Me.toolPrimary = New System.Windows.Forms.ToolStrip()
		Me.btnClose = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.calMonth = New DevExpress.XtraEditors.Controls.CalendarControl()
		Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
		Me.grdItems = New Xceed.Grid.GridControl()
		Me.itmTime = New Xceed.Grid.Column()
		Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
		Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
		Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
		Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
		Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
		Me.CtrlNaryadRequest1 = New soldaro.autoservice.ctrlNaryadRequest()
		Me.CtrlNaryadEntry1 = New soldaro.autoservice.ctrlNaryadEntry()
		Me.toolPrimary.SuspendLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		CType(Me.calMonth.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainerControl1.SuspendLayout()
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainerControl2.SuspendLayout()
		Me.SuspendLayout()
		'
		'toolPrimary
		'
		Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh})
		Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
		Me.toolPrimary.Name = "toolPrimary"
		Me.toolPrimary.Size = New System.Drawing.Size(1328, 25)
		Me.toolPrimary.TabIndex = 0
		Me.toolPrimary.Text = "ToolStrip1"
		'
		'btnClose
		'
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(57, 22)
		Me.btnClose.Text = "Закрыть"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'btnRefresh
		'
		Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
		Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnRefresh.Name = "btnRefresh"
		Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
		Me.btnRefresh.Text = "Обновить"
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
		Me.SplitContainer1.Location = New System.Drawing.Point(3, 28)
		Me.SplitContainer1.Name = "SplitContainer1"
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.calMonth)
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainerControl1)
		Me.SplitContainer1.Size = New System.Drawing.Size(1328, 716)
		Me.SplitContainer1.SplitterDistance = 213
		Me.SplitContainer1.TabIndex = 3
		'
		'calMonth
		'
		Me.calMonth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.calMonth.AutoSize = False
		Me.calMonth.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
		Me.calMonth.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.calMonth.CellPadding = New System.Windows.Forms.Padding(3)
		Me.calMonth.Location = New System.Drawing.Point(8, 6)
		Me.calMonth.Name = "calMonth"
		Me.calMonth.Size = New System.Drawing.Size(198, 441)
		Me.calMonth.TabIndex = 10
		'
		'SplitContainerControl1
		'
		Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
		Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
		Me.SplitContainerControl1.Name = "SplitContainerControl1"
		'
		'SplitContainerControl1.Panel1
		'
		Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdItems)
		Me.SplitContainerControl1.Panel1.Text = "Panel1"
		'
		'SplitContainerControl1.Panel2
		'
		Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
		Me.SplitContainerControl1.Panel2.Text = "Panel2"
		Me.SplitContainerControl1.Size = New System.Drawing.Size(1111, 716)
		Me.SplitContainerControl1.SplitterPosition = 603
		Me.SplitContainerControl1.TabIndex = 1
		Me.SplitContainerControl1.Text = "SplitContainerControl1"
		'
		'grdItems
		'
		Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.grdItems.Columns.Add(Me.itmTime)
		Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
		Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
		Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
		Me.grdItems.Location = New System.Drawing.Point(0, 0)
		Me.grdItems.Name = "grdItems"
		Me.grdItems.ReadOnly = True
		Me.grdItems.RowSelectorPane.Visible = False
		Me.grdItems.Size = New System.Drawing.Size(496, 716)
		Me.grdItems.TabIndex = 0
		Me.grdItems.Trimming = System.Drawing.StringTrimming.Word
		'
		'itmTime
		'
		Me.itmTime.FormatSpecifier = "HH:mm"
		Me.itmTime.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Far
		Me.itmTime.Title = "Время"
		Me.itmTime.VisibleIndex = 0
		Me.itmTime.Width = 62
		Me.itmTime.Initialize("itmTime", GetType(Date))
		'
		'dataRowTemplate1
		'
		Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Wrap
		Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
		Me.dataRowTemplate1.MinHeight = 21
		Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
		'
		'celldataRowTemplate1Column1
		'
		Me.celldataRowTemplate1Column1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.celldataRowTemplate1Column1.Initialize("itmTime")
		'
		'ColumnManagerRow1
		'
		Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
		'
		'cellColumnManagerRow1Column1
		'
		Me.cellColumnManagerRow1Column1.Initialize("itmTime")
		'
		'SplitContainerControl2
		'
		Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainerControl2.Horizontal = False
		Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
		Me.SplitContainerControl2.Name = "SplitContainerControl2"
		'
		'SplitContainerControl2.Panel1
		'
		Me.SplitContainerControl2.Panel1.Controls.Add(Me.CtrlNaryadRequest1)
		Me.SplitContainerControl2.Panel1.Text = "Panel1"
		'
		'SplitContainerControl2.Panel2
		'
		Me.SplitContainerControl2.Panel2.Controls.Add(Me.CtrlNaryadEntry1)
		Me.SplitContainerControl2.Panel2.Text = "Panel2"
		Me.SplitContainerControl2.Size = New System.Drawing.Size(603, 716)
		Me.SplitContainerControl2.SplitterPosition = 213
		Me.SplitContainerControl2.TabIndex = 0
		Me.SplitContainerControl2.Text = "SplitContainerControl2"
		'
		'CtrlNaryadRequest1
		'
		Me.CtrlNaryadRequest1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CtrlNaryadRequest1.Location = New System.Drawing.Point(0, 0)
		Me.CtrlNaryadRequest1.Name = "CtrlNaryadRequest1"
		Me.CtrlNaryadRequest1.Size = New System.Drawing.Size(603, 213)
		Me.CtrlNaryadRequest1.TabIndex = 0
		'
		'CtrlNaryadEntry1
		'
		Me.CtrlNaryadEntry1.AllNewExtended = False
		Me.CtrlNaryadEntry1.AllowChangePrices = False
		Me.CtrlNaryadEntry1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.CtrlNaryadEntry1.Location = New System.Drawing.Point(0, 0)
		Me.CtrlNaryadEntry1.Name = "CtrlNaryadEntry1"
		Me.CtrlNaryadEntry1.Size = New System.Drawing.Size(603, 491)
		Me.CtrlNaryadEntry1.TabIndex = 0
		'
		'frmMasterPlaner
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1334, 747)
		Me.Controls.Add(Me.SplitContainer1)
		Me.Controls.Add(Me.toolPrimary)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.Name = "frmMasterPlaner"
		Me.Padding = New System.Windows.Forms.Padding(3)
		Me.Text = "Планировщик задач"
		Me.toolPrimary.ResumeLayout(False)
		Me.toolPrimary.PerformLayout()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.ResumeLayout(False)
		CType(Me.calMonth.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainerControl1.ResumeLayout(False)
		CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainerControl2.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
	Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
	Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
	Friend WithEvents calMonth As DevExpress.XtraEditors.Controls.CalendarControl
	Friend WithEvents grdItems As Xceed.Grid.GridControl
	Friend WithEvents itmTime As Xceed.Grid.Column
	Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
	Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
	Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
	Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
	Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
	Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
	Friend WithEvents CtrlNaryadRequest1 As ctrlNaryadRequest
	Friend WithEvents CtrlNaryadEntry1 As ctrlNaryadEntry
End Class
