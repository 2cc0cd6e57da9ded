<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkMonitor
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.grdManagers = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmDolgn = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmCurrent = New Xceed.Grid.Column()
        Me.itmCompleted = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cmbPeriod = New System.Windows.Forms.ComboBox()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDolgn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDev = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCurrent = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCompleted = New Xceed.Grid.SummaryCell()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1344, 25)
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.grdManagers)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbPeriod)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1344, 668)
        Me.SplitContainerControl1.SplitterPosition = 407
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'grdManagers
        '
        Me.grdManagers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdManagers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdManagers.Columns.Add(Me.itmID)
        Me.grdManagers.Columns.Add(Me.itmName)
        Me.grdManagers.Columns.Add(Me.itmDolgn)
        Me.grdManagers.Columns.Add(Me.itmDev)
        Me.grdManagers.Columns.Add(Me.itmCurrent)
        Me.grdManagers.Columns.Add(Me.itmCompleted)
        Me.grdManagers.DataRowTemplate = Me.dataRowTemplate1
        Me.grdManagers.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdManagers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdManagers.FooterRows.Add(Me.SummaryRow1)
        Me.grdManagers.GridLineColor = System.Drawing.Color.LightGray
        Me.grdManagers.Location = New System.Drawing.Point(3, 39)
        Me.grdManagers.Name = "grdManagers"
        Me.grdManagers.ReadOnly = True
        Me.grdManagers.RowSelectorPane.Visible = False
        Me.grdManagers.Size = New System.Drawing.Size(1338, 363)
        Me.grdManagers.TabIndex = 1
        Me.grdManagers.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Таб. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 57
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.Title = "Сотрудник"
        Me.itmName.VisibleIndex = 2
        Me.itmName.Width = 151
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmDolgn
        '
        Me.itmDolgn.Title = "Должность"
        Me.itmDolgn.VisibleIndex = 3
        Me.itmDolgn.Width = 325
        Me.itmDolgn.Initialize("itmDolgn", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Подразделение"
        Me.itmDev.VisibleIndex = 1
        Me.itmDev.Width = 142
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmCurrent
        '
        Me.itmCurrent.Title = "Текущая загрузка"
        Me.itmCurrent.VisibleIndex = 4
        Me.itmCurrent.Initialize("itmCurrent", GetType(Double))
        '
        'itmCompleted
        '
        Me.itmCompleted.Title = "Выработка, н-ч"
        Me.itmCompleted.VisibleIndex = 5
        Me.itmCompleted.Initialize("itmCompleted", GetType(Double))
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
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmDolgn")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmDev")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCurrent")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmCompleted")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Height = 18
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmDolgn")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCurrent")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmCompleted")
        '
        'cmbPeriod
        '
        Me.cmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriod.FormattingEnabled = True
        Me.cmbPeriod.Location = New System.Drawing.Point(6, 9)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(262, 21)
        Me.cmbPeriod.TabIndex = 0
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDolgn)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDev)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCurrent)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCompleted)
        Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmDolgn
        '
        Me.cellSummaryRow1itmDolgn.Initialize("itmDolgn")
        '
        'cellSummaryRow1itmDev
        '
        Me.cellSummaryRow1itmDev.Initialize("itmDev")
        '
        'cellSummaryRow1itmCurrent
        '
        Me.cellSummaryRow1itmCurrent.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmCurrent.Initialize("itmCurrent")
        '
        'cellSummaryRow1itmCompleted
        '
        Me.cellSummaryRow1itmCompleted.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmCompleted.Initialize("itmCompleted")
        '
        'Chart1
        '
        ChartArea1.AxisX.Interval = 1.0R
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.IsValueShownAsLabel = True
        Series1.Name = "Series2"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(1344, 249)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'frmWorkMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 699)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkMonitor"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Монитор выработки"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.grdManagers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdManagers As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmDolgn As Xceed.Grid.Column
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbPeriod As ComboBox
    Friend WithEvents itmCurrent As Xceed.Grid.Column
    Friend WithEvents itmCompleted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmName As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDolgn As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDev As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCurrent As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmCompleted As Xceed.Grid.SummaryCell
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
End Class
