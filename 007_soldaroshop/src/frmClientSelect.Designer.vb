<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientSelect
    Inherits System.Windows.Forms.Form

    'Form переопределяет dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientSelect))
        grdItems = New Xceed.Grid.GridControl
        itmName = New Xceed.Grid.Column
        itmINN = New Xceed.Grid.Column
        itmType = New Xceed.Grid.Column
        itmKPP = New Xceed.Grid.Column
        itmPhone = New Xceed.Grid.Column
        dataRowTemplate1 = New Xceed.Grid.DataRow
        celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        toolClientSearch = New System.Windows.Forms.ToolStrip
        btnClose = New System.Windows.Forms.ToolStripButton
        ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        btnAdd = New System.Windows.Forms.ToolStripDropDownButton
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        txtSearch = New System.Windows.Forms.ToolStripTextBox
        btnSearch = New System.Windows.Forms.ToolStripButton
        CType(grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        toolClientSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        grdItems.Columns.Add(itmName)
        grdItems.Columns.Add(itmINN)
        grdItems.Columns.Add(itmType)
        grdItems.Columns.Add(itmKPP)
        grdItems.Columns.Add(itmPhone)
        grdItems.DataRowTemplate = dataRowTemplate1
        grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        grdItems.FixedHeaderRows.Add(ColumnManagerRow1)
        grdItems.GridLineColor = System.Drawing.Color.LightGray
        grdItems.HideSelection = True
        grdItems.Location = New System.Drawing.Point(3, 28)
        grdItems.Name = "grdItems"
        grdItems.ReadOnly = True
        grdItems.RowSelectorPane.Visible = False
        grdItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        grdItems.Size = New System.Drawing.Size(923, 421)
        grdItems.TabIndex = 3
        grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmName
        '
        itmName.SortDirection = Xceed.Grid.SortDirection.None
        itmName.Title = "Наименование"
        itmName.VisibleIndex = 0
        itmName.Width = 367
        itmName.Initialize("itmName", GetType(String))
        '
        'itmINN
        '
        itmINN.SortDirection = Xceed.Grid.SortDirection.None
        itmINN.Title = "ИНН"
        itmINN.VisibleIndex = 2
        itmINN.Width = 99
        itmINN.Initialize("itmINN", GetType(String))
        '
        'itmType
        '
        itmType.SortDirection = Xceed.Grid.SortDirection.None
        itmType.Title = "Тип"
        itmType.VisibleIndex = 4
        itmType.Width = 124
        itmType.Initialize("itmType", GetType(String))
        '
        'itmKPP
        '
        itmKPP.SortDirection = Xceed.Grid.SortDirection.None
        itmKPP.Title = "КПП"
        itmKPP.VisibleIndex = 3
        itmKPP.Initialize("itmKPP", GetType(String))
        '
        'itmPhone
        '
        itmPhone.SortDirection = Xceed.Grid.SortDirection.None
        itmPhone.Title = "Телефон"
        itmPhone.VisibleIndex = 1
        itmPhone.Width = 127
        itmPhone.Initialize("itmPhone", GetType(String))
        '
        'dataRowTemplate1
        '
        dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Fill
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column1)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column11)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column12)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column13)
        dataRowTemplate1.Cells.Add(celldataRowTemplate1Column17)
        dataRowTemplate1.MinHeight = 21
        dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Middle
        '
        'celldataRowTemplate1Column1
        '
        celldataRowTemplate1Column1.Initialize("itmName")
        '
        'celldataRowTemplate1Column11
        '
        celldataRowTemplate1Column11.Initialize("itmINN")
        '
        'celldataRowTemplate1Column12
        '
        celldataRowTemplate1Column12.WordWrap = False
        celldataRowTemplate1Column12.Initialize("itmType")
        '
        'celldataRowTemplate1Column13
        '
        celldataRowTemplate1Column13.Initialize("itmKPP")
        '
        'celldataRowTemplate1Column17
        '
        celldataRowTemplate1Column17.Initialize("itmPhone")
        '
        'ColumnManagerRow1
        '
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column1)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column11)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column12)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column13)
        ColumnManagerRow1.Cells.Add(cellColumnManagerRow1Column17)
        '
        'cellColumnManagerRow1Column1
        '
        cellColumnManagerRow1Column1.Initialize("itmName")
        '
        'cellColumnManagerRow1Column11
        '
        cellColumnManagerRow1Column11.Initialize("itmINN")
        '
        'cellColumnManagerRow1Column12
        '
        cellColumnManagerRow1Column12.Initialize("itmType")
        '
        'cellColumnManagerRow1Column13
        '
        cellColumnManagerRow1Column13.Initialize("itmKPP")
        '
        'cellColumnManagerRow1Column17
        '
        cellColumnManagerRow1Column17.Initialize("itmPhone")
        '
        'toolClientSearch
        '
        toolClientSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btnClose, ToolStripSeparator2, btnAdd, ToolStripSeparator1, txtSearch, btnSearch})
        toolClientSearch.Location = New System.Drawing.Point(3, 3)
        toolClientSearch.Name = "toolClientSearch"
        toolClientSearch.Size = New System.Drawing.Size(923, 25)
        toolClientSearch.TabIndex = 2
        toolClientSearch.Text = "ToolStrip1"
        '
        'btnClose
        '
        btnClose.Name = "btnClose"
        btnClose.Size = New System.Drawing.Size(57, 22)
        btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdd
        '
        btnAdd.Enabled = False
        btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        btnAdd.Name = "btnAdd"
        btnAdd.Size = New System.Drawing.Size(88, 22)
        btnAdd.Text = "Добавить"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'txtSearch
        '
        txtSearch.Name = "txtSearch"
        txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        btnSearch.Name = "btnSearch"
        btnSearch.Size = New System.Drawing.Size(23, 22)
        btnSearch.Text = "Поиск"
        '
        'frmClientSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 452)
        Me.ControlBox = False
        Me.Controls.Add(grdItems)
        Me.Controls.Add(toolClientSearch)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientSelect"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Укажите клиента"
        CType(grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        toolClientSearch.ResumeLayout(False)
        toolClientSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmName As Xceed.Grid.Column
    Friend WithEvents itmINN As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmKPP As Xceed.Grid.Column
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolClientSearch As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
End Class
