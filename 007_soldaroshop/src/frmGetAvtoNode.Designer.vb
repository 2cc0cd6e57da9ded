<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetAvtoNode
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
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.mrkName = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.mdlGrid = New Xceed.Grid.DetailGrid()
        Me.mdlName = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.grdYears = New Xceed.Grid.DetailGrid()
        Me.yrName = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.grdEngine = New Xceed.Grid.DetailGrid()
        Me.engName = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mdlGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.mrkName)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.mdlGrid)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(301, 452)
        Me.grdItems.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.mrkName})
        Me.grdItems.TabIndex = 0
        '
        'mrkName
        '
        Me.mrkName.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.mrkName.Title = "Марка"
        Me.mrkName.VisibleIndex = 0
        Me.mrkName.Width = 140
        Me.mrkName.Initialize("mrkName", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("mrkName")
        '
        'mdlGrid
        '
        Me.mdlGrid.Collapsed = True
        Me.mdlGrid.Columns.Add(Me.mdlName)
        Me.mdlGrid.DataRowTemplate = Me.dataRowTemplate2
        Me.mdlGrid.DetailGridTemplates.Add(Me.grdYears)
        Me.mdlGrid.HeaderRows.Add(Me.ColumnManagerRow2)
        Me.mdlGrid.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.mdlName})
        '
        'mdlName
        '
        Me.mdlName.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.mdlName.Title = "Модель"
        Me.mdlName.VisibleIndex = 0
        Me.mdlName.Width = 126
        Me.mdlName.Initialize("mdlName", GetType(String))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("mdlName")
        '
        'grdYears
        '
        Me.grdYears.Collapsed = True
        Me.grdYears.Columns.Add(Me.yrName)
        Me.grdYears.DataRowTemplate = Me.dataRowTemplate3
        Me.grdYears.DetailGridTemplates.Add(Me.grdEngine)
        Me.grdYears.HeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdYears.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.yrName})
        '
        'yrName
        '
        Me.yrName.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.yrName.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.yrName.Title = "Год выпуска"
        Me.yrName.VisibleIndex = 0
        Me.yrName.Initialize("yrName", GetType(Integer))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("yrName")
        '
        'grdEngine
        '
        Me.grdEngine.Collapsed = True
        Me.grdEngine.Columns.Add(Me.engName)
        Me.grdEngine.DataRowTemplate = Me.dataRowTemplate4
        Me.grdEngine.HeaderRows.Add(Me.ColumnManagerRow4)
        Me.grdEngine.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.engName})
        '
        'engName
        '
        Me.engName.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.engName.Title = "Двигатель"
        Me.engName.VisibleIndex = 0
        Me.engName.Initialize("engName", GetType(String))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("engName")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("engName")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("yrName")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("mdlName")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("mrkName")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(301, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'frmGetAvtoNode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 483)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetAvtoNode"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Спецификация автомобиля"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mdlGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mrkName As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mdlGrid As Xceed.Grid.DetailGrid
    Friend WithEvents mdlName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdYears As Xceed.Grid.DetailGrid
    Friend WithEvents yrName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents grdEngine As Xceed.Grid.DetailGrid
    Friend WithEvents engName As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate4Column1 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow4Column1 As Xceed.Grid.ColumnManagerCell
End Class
