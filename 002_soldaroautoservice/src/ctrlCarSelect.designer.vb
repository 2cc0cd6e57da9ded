<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlCarSelect
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlCarSelect))
        Me.grdCars = New Xceed.Grid.GridControl()
        Me.carNumber = New Xceed.Grid.Column()
        Me.carVIN = New Xceed.Grid.Column()
        Me.carTitle = New Xceed.Grid.Column()
        Me.carYear = New Xceed.Grid.Column()
        Me.carDocTitle = New Xceed.Grid.Column()
        Me.itmOwner = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.toolCars = New System.Windows.Forms.ToolStrip()
        Me.btnCarAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnCarEdit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCarSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnCarSearch = New System.Windows.Forms.ToolStripButton()
        CType(Me.grdCars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolCars.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdCars
        '
        Me.grdCars.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCars.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCars.Columns.Add(Me.carNumber)
        Me.grdCars.Columns.Add(Me.carVIN)
        Me.grdCars.Columns.Add(Me.carTitle)
        Me.grdCars.Columns.Add(Me.carYear)
        Me.grdCars.Columns.Add(Me.carDocTitle)
        Me.grdCars.Columns.Add(Me.itmOwner)
        Me.grdCars.DataRowTemplate = Me.dataRowTemplate3
        Me.grdCars.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.grdCars.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdCars.GridLineColor = System.Drawing.Color.LightGray
        Me.grdCars.HideSelection = True
        Me.grdCars.Location = New System.Drawing.Point(0, 25)
        Me.grdCars.Name = "grdCars"
        Me.grdCars.ReadOnly = True
        Me.grdCars.RowSelectorPane.Visible = False
        Me.grdCars.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdCars.Size = New System.Drawing.Size(772, 419)
        Me.grdCars.TabIndex = 5
        Me.grdCars.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'carNumber
        '
        Me.carNumber.Title = "Гос. номер"
        Me.carNumber.VisibleIndex = 0
        Me.carNumber.Width = 99
        Me.carNumber.Initialize("carNumber", GetType(String))
        '
        'carVIN
        '
        Me.carVIN.Title = "VIN"
        Me.carVIN.VisibleIndex = 4
        Me.carVIN.Width = 133
        Me.carVIN.Initialize("carVIN", GetType(String))
        '
        'carTitle
        '
        Me.carTitle.Title = "Наименование"
        Me.carTitle.VisibleIndex = 2
        Me.carTitle.Width = 292
        Me.carTitle.Initialize("carTitle", GetType(String))
        '
        'carYear
        '
        Me.carYear.Title = "Год"
        Me.carYear.VisibleIndex = 1
        Me.carYear.Width = 61
        Me.carYear.Initialize("carYear", GetType(Integer))
        '
        'carDocTitle
        '
        Me.carDocTitle.Title = "По документам"
        Me.carDocTitle.VisibleIndex = 3
        Me.carDocTitle.Width = 116
        Me.carDocTitle.Initialize("carDocTitle", GetType(String))
        '
        'itmOwner
        '
        Me.itmOwner.Title = "Собственник"
        Me.itmOwner.VisibleIndex = 5
        Me.itmOwner.Width = 180
        Me.itmOwner.Initialize("itmOwner", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.AutoHeightMode = Xceed.Grid.AutoHeightMode.MinRowHeight
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column15)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.NullText = "Без номера"
        Me.celldataRowTemplate3Column1.Initialize("carNumber")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("carVIN")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("carTitle")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("carYear")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("carDocTitle")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("itmOwner")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column15)
        Me.cellColumnManagerRow3Column1.Initialize("carNumber")
        Me.cellColumnManagerRow3Column11.Initialize("carVIN")
        Me.cellColumnManagerRow3Column12.Initialize("carTitle")
        Me.cellColumnManagerRow3Column13.Initialize("carYear")
        Me.cellColumnManagerRow3Column14.Initialize("carDocTitle")
        Me.cellColumnManagerRow3Column15.Initialize("itmOwner")
        '
        'toolCars
        '
        Me.toolCars.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCarAdd, Me.btnCarEdit, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtCarSearch, Me.btnCarSearch})
        Me.toolCars.Location = New System.Drawing.Point(0, 0)
        Me.toolCars.Name = "toolCars"
        Me.toolCars.Size = New System.Drawing.Size(772, 25)
        Me.toolCars.TabIndex = 4
        Me.toolCars.Text = "ToolStrip1"
        '
        'btnCarAdd
        '
        Me.btnCarAdd.Image = CType(resources.GetObject("btnCarAdd.Image"), System.Drawing.Image)
        Me.btnCarAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCarAdd.Name = "btnCarAdd"
        Me.btnCarAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnCarAdd.Text = "Добавить"
        '
        'btnCarEdit
        '
        Me.btnCarEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCarEdit.Image = CType(resources.GetObject("btnCarEdit.Image"), System.Drawing.Image)
        Me.btnCarEdit.Name = "btnCarEdit"
        Me.btnCarEdit.Size = New System.Drawing.Size(23, 22)
        Me.btnCarEdit.Text = "Изменить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtCarSearch
        '
        Me.txtCarSearch.Name = "txtCarSearch"
        Me.txtCarSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnCarSearch
        '
        Me.btnCarSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCarSearch.Image = CType(resources.GetObject("btnCarSearch.Image"), System.Drawing.Image)
        Me.btnCarSearch.Name = "btnCarSearch"
        Me.btnCarSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnCarSearch.Text = "Поиск"
        '
        'ctrlCarSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdCars)
        Me.Controls.Add(Me.toolCars)
        Me.Name = "ctrlCarSelect"
        Me.Size = New System.Drawing.Size(772, 444)
        CType(Me.grdCars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolCars.ResumeLayout(False)
        Me.toolCars.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdCars As Xceed.Grid.GridControl
    Friend WithEvents carNumber As Xceed.Grid.Column
    Friend WithEvents carVIN As Xceed.Grid.Column
    Friend WithEvents carTitle As Xceed.Grid.Column
    Friend WithEvents carYear As Xceed.Grid.Column
    Friend WithEvents carDocTitle As Xceed.Grid.Column
    Friend WithEvents itmOwner As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column15 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents toolCars As ToolStrip
    Friend WithEvents btnCarAdd As ToolStripButton
    Friend WithEvents btnCarEdit As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtCarSearch As ToolStripTextBox
    Friend WithEvents btnCarSearch As ToolStripButton
End Class
