<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabelManagerDay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabelManagerDay))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAdd = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmTimeIn = New Xceed.Grid.Column
        Me.TextEditor2 = New Xceed.Grid.Editors.TextEditor
        Me.itmOut = New Xceed.Grid.Column
        Me.TextEditor1 = New Xceed.Grid.Editors.TextEditor
        Me.itmDuration = New Xceed.Grid.Column
        Me.itmNull = New Xceed.Grid.Column
        Me.itmNullDesc = New Xceed.Grid.Column
        Me.itmDevice = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmTimeIn = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmOut = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmDuration = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmNull = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmNullDesc = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditor2.TemplateControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnAdd, Me.btnDelete, Me.btnRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(796, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'btnAdd
        '
        Me.btnAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(23, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmTimeIn)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmDuration)
        Me.grdItems.Columns.Add(Me.itmNull)
        Me.grdItems.Columns.Add(Me.itmNullDesc)
        Me.grdItems.Columns.Add(Me.itmDevice)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FooterRows.Add(Me.SummaryRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdItems.ShowFocusRectangle = False
        Me.grdItems.Size = New System.Drawing.Size(796, 338)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmTimeIn
        '
        Me.itmTimeIn.CellEditorManager = Me.TextEditor2
        Me.itmTimeIn.FormatSpecifier = "t"
        Me.itmTimeIn.Title = "Вход"
        Me.itmTimeIn.VisibleIndex = 1
        Me.itmTimeIn.Width = 73
        Me.itmTimeIn.Initialize("itmTimeIn", GetType(Date))
        '
        'TextEditor2
        '
        Me.TextEditor2.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.TextEditor2.TemplateControl.Controls.Add(Me.TextEditor2.TemplateControl.TextBoxArea)
        Me.TextEditor2.TemplateControl.DropDownButton = Nothing
        Me.TextEditor2.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.TextEditor2.TemplateControl.Name = ""
        Me.TextEditor2.TemplateControl.TabIndex = 0
        Me.TextEditor2.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        '
        'itmOut
        '
        Me.itmOut.CellEditorManager = Me.TextEditor1
        Me.itmOut.FormatSpecifier = "t"
        Me.itmOut.Title = "Выход"
        Me.itmOut.VisibleIndex = 2
        Me.itmOut.Width = 72
        Me.itmOut.Initialize("itmOut", GetType(Date))
        '
        'TextEditor1
        '
        Me.TextEditor1.TemplateControl.BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
        Me.TextEditor1.TemplateControl.Controls.Add(Me.TextEditor1.TemplateControl.TextBoxArea)
        Me.TextEditor1.TemplateControl.DropDownButton = Nothing
        Me.TextEditor1.TemplateControl.Location = New System.Drawing.Point(0, 0)
        Me.TextEditor1.TemplateControl.Name = ""
        Me.TextEditor1.TemplateControl.TabIndex = 0
        Me.TextEditor1.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
        '
        'itmDuration
        '
        Me.itmDuration.Title = "Длительность, ч."
        Me.itmDuration.VisibleIndex = 3
        Me.itmDuration.Width = 94
        Me.itmDuration.Initialize("itmDuration", GetType(Double))
        '
        'itmNull
        '
        Me.itmNull.Title = "Аннулировано"
        Me.itmNull.VisibleIndex = 4
        Me.itmNull.Width = 59
        Me.itmNull.Initialize("itmNull", GetType(Boolean))
        '
        'itmNullDesc
        '
        Me.itmNullDesc.Title = "Причина аннулирования"
        Me.itmNullDesc.VisibleIndex = 5
        Me.itmNullDesc.Width = 274
        Me.itmNullDesc.Initialize("itmNullDesc", GetType(String))
        '
        'itmDevice
        '
        Me.itmDevice.Title = "Устройство"
        Me.itmDevice.VisibleIndex = 0
        Me.itmDevice.Width = 175
        Me.itmDevice.Initialize("itmDevice", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmTimeIn")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmOut")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmDuration")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmNull")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmNullDesc")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmDevice")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmTimeIn")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDuration")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmNull")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmNullDesc")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmDevice")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmTimeIn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOut)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDuration)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmNull)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmNullDesc)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmTimeIn
        '
        Me.cellSummaryRow1itmTimeIn.Initialize("itmTimeIn")
        '
        'cellSummaryRow1itmOut
        '
        Me.cellSummaryRow1itmOut.Initialize("itmOut")
        '
        'cellSummaryRow1itmDuration
        '
        Me.cellSummaryRow1itmDuration.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDuration.Initialize("itmDuration")
        '
        'cellSummaryRow1itmNull
        '
        Me.cellSummaryRow1itmNull.Initialize("itmNull")
        '
        'cellSummaryRow1itmNullDesc
        '
        Me.cellSummaryRow1itmNullDesc.Initialize("itmNullDesc")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmDevice")
        '
        'frmTabelManagerDay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 369)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTabelManagerDay"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Журнал учета рабочего времени"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditor2.TemplateControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditor1.TemplateControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmTimeIn As Xceed.Grid.Column
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents itmDuration As Xceed.Grid.Column
    Friend WithEvents itmNull As Xceed.Grid.Column
    Friend WithEvents itmNullDesc As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmTimeIn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOut As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDuration As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmNull As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmNullDesc As Xceed.Grid.SummaryCell
    Friend WithEvents itmDevice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextEditor1 As Xceed.Grid.Editors.TextEditor
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextEditor2 As Xceed.Grid.Editors.TextEditor
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
End Class
