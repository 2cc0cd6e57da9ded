<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardOperations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCardOperations))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.grdOperations = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmCard = New Xceed.Grid.Column()
        Me.itmDescription = New Xceed.Grid.Column()
        Me.itmSum = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmCompleted = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmPhone = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmOtd = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdOperations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnAdd, Me.btnDelete})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1380, 25)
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
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(88, 22)
        Me.btnAdd.Text = "Добавить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'grdOperations
        '
        Me.grdOperations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdOperations.Columns.Add(Me.itmID)
        Me.grdOperations.Columns.Add(Me.itmDate)
        Me.grdOperations.Columns.Add(Me.itmType)
        Me.grdOperations.Columns.Add(Me.itmCard)
        Me.grdOperations.Columns.Add(Me.itmDescription)
        Me.grdOperations.Columns.Add(Me.itmSum)
        Me.grdOperations.Columns.Add(Me.itmAuthor)
        Me.grdOperations.Columns.Add(Me.itmCreated)
        Me.grdOperations.Columns.Add(Me.itmCompleted)
        Me.grdOperations.Columns.Add(Me.itmClient)
        Me.grdOperations.Columns.Add(Me.itmPhone)
        Me.grdOperations.Columns.Add(Me.itmDev)
        Me.grdOperations.Columns.Add(Me.itmOtd)
        Me.grdOperations.DataRowTemplate = Me.dataRowTemplate1
        Me.grdOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOperations.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdOperations.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdOperations.GridLineColor = System.Drawing.Color.LightGray
        Me.grdOperations.Location = New System.Drawing.Point(3, 28)
        Me.grdOperations.Name = "grdOperations"
        Me.grdOperations.ReadOnly = True
        Me.grdOperations.RowSelectorPane.Visible = False
        Me.grdOperations.Size = New System.Drawing.Size(1380, 623)
        Me.grdOperations.TabIndex = 1
        Me.grdOperations.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 61
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 3
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmCard
        '
        Me.itmCard.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmCard.Title = "Карта"
        Me.itmCard.VisibleIndex = 4
        Me.itmCard.Width = 75
        Me.itmCard.Initialize("itmCard", GetType(Integer))
        '
        'itmDescription
        '
        Me.itmDescription.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmDescription.Title = "Описание"
        Me.itmDescription.VisibleIndex = 8
        Me.itmDescription.Width = 246
        Me.itmDescription.Initialize("itmDescription", GetType(String))
        '
        'itmSum
        '
        Me.itmSum.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 7
        Me.itmSum.Width = 75
        Me.itmSum.Initialize("itmSum", GetType(Double))
        '
        'itmAuthor
        '
        Me.itmAuthor.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 11
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmCreated
        '
        Me.itmCreated.FormatSpecifier = "g"
        Me.itmCreated.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 12
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmCompleted
        '
        Me.itmCompleted.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmCompleted.Title = "Проведена"
        Me.itmCompleted.VisibleIndex = 2
        Me.itmCompleted.Initialize("itmCompleted", GetType(Date))
        '
        'itmClient
        '
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 5
        Me.itmClient.Width = 211
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmPhone
        '
        Me.itmPhone.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.itmPhone.Title = "Телефон"
        Me.itmPhone.VisibleIndex = 6
        Me.itmPhone.Initialize("itmPhone", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Подразделение"
        Me.itmDev.VisibleIndex = 9
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmOtd
        '
        Me.itmOtd.Title = "Отдел"
        Me.itmOtd.VisibleIndex = 10
        Me.itmOtd.Initialize("itmOtd", GetType(String))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmType")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCard")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDescription")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSum")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmCompleted")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmClient")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmPhone")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmDev")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmOtd")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmType")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCard")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmDescription")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSum")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmCompleted")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmPhone")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmOtd")
        '
        'frmCardOperations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1386, 654)
        Me.Controls.Add(Me.grdOperations)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmCardOperations"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Операции по картам"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdOperations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents grdOperations As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmCard As Xceed.Grid.Column
    Friend WithEvents itmDescription As Xceed.Grid.Column
    Friend WithEvents itmSum As Xceed.Grid.Column
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCompleted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPhone As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents itmOtd As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
End Class
