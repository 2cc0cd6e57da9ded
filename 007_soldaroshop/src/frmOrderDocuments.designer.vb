<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOrderDocuments
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrderDocuments))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmOrg = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmOuputed = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmNalog = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmSigned = New Xceed.Grid.Column()
        Me.itmBuh = New Xceed.Grid.Column()
        Me.itmCheckResult = New Xceed.Grid.Column()
        Me.itmGoods = New Xceed.Grid.Column()
        Me.itmWorks = New Xceed.Grid.Column()
        Me.itmBase = New Xceed.Grid.Column()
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
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell()
        Me.detailOrders = New Xceed.Grid.DetailGrid()
        Me.ordID = New Xceed.Grid.Column()
        Me.ordDate = New Xceed.Grid.Column()
        Me.ordCompleted = New Xceed.Grid.Column()
        Me.ordWH = New Xceed.Grid.Column()
        Me.ordDev = New Xceed.Grid.Column()
        Me.ordAuthor = New Xceed.Grid.Column()
        Me.ordComment = New Xceed.Grid.Column()
        Me.ordSumm = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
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
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell()
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOutputSign = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReturnDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSetSigned = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkAccept = New System.Windows.Forms.CheckBox()
        Me.chkUnsigned = New System.Windows.Forms.CheckBox()
        Me.cmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.cmbOrgs = New System.Windows.Forms.ComboBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItem.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.mnuPrint, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1213, 25)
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
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintList})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnPrintList
        '
        Me.btnPrintList.Name = "btnPrintList"
        Me.btnPrintList.Size = New System.Drawing.Size(179, 22)
        Me.btnPrintList.Text = "Реестр документов"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Поиск"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(150, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmOrg)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmOuputed)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmNalog)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.Columns.Add(Me.itmSigned)
        Me.grdItems.Columns.Add(Me.itmBuh)
        Me.grdItems.Columns.Add(Me.itmCheckResult)
        Me.grdItems.Columns.Add(Me.itmGoods)
        Me.grdItems.Columns.Add(Me.itmWorks)
        Me.grdItems.Columns.Add(Me.itmBase)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.detailOrders)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(991, 549)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 56
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmType
        '
        Me.itmType.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Width = 138
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmNumber
        '
        Me.itmNumber.ReadOnly = False
        Me.itmNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmNumber.Title = "Номер"
        Me.itmNumber.VisibleIndex = 2
        Me.itmNumber.Width = 78
        Me.itmNumber.Initialize("itmNumber", GetType(Integer))
        '
        'itmContract
        '
        Me.itmContract.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 9
        Me.itmContract.Width = 50
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 3
        Me.itmDate.Width = 81
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmOrg
        '
        Me.itmOrg.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmOrg.Title = "Организация"
        Me.itmOrg.VisibleIndex = 11
        Me.itmOrg.Width = 187
        Me.itmOrg.Initialize("itmOrg", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmClient.Title = "Контрагент"
        Me.itmClient.VisibleIndex = 10
        Me.itmClient.Width = 215
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 4
        Me.itmSumm.Width = 93
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmCreated
        '
        Me.itmCreated.FormatSpecifier = "g"
        Me.itmCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 14
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmOuputed
        '
        Me.itmOuputed.FormatSpecifier = "g"
        Me.itmOuputed.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmOuputed.Title = "Выдан"
        Me.itmOuputed.VisibleIndex = 15
        Me.itmOuputed.Initialize("itmOuputed", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 12
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmNalog
        '
        Me.itmNalog.FormatSpecifier = "n"
        Me.itmNalog.Title = "Налог"
        Me.itmNalog.VisibleIndex = 5
        Me.itmNalog.Width = 93
        Me.itmNalog.Initialize("itmNalog", GetType(Double))
        '
        'itmDev
        '
        Me.itmDev.Title = "Подразделение"
        Me.itmDev.VisibleIndex = 13
        Me.itmDev.Width = 128
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmSigned
        '
        Me.itmSigned.FormatSpecifier = "d"
        Me.itmSigned.Title = "Подписан"
        Me.itmSigned.VisibleIndex = 16
        Me.itmSigned.Initialize("itmSigned", GetType(Date))
        '
        'itmBuh
        '
        Me.itmBuh.Title = "Принят бухгалтерией"
        Me.itmBuh.VisibleIndex = 17
        Me.itmBuh.Initialize("itmBuh", GetType(Date))
        '
        'itmCheckResult
        '
        Me.itmCheckResult.Title = "Результат проверки"
        Me.itmCheckResult.VisibleIndex = 18
        Me.itmCheckResult.Initialize("itmCheckResult", GetType(String))
        '
        'itmGoods
        '
        Me.itmGoods.FormatSpecifier = "n"
        Me.itmGoods.Title = "Товары"
        Me.itmGoods.VisibleIndex = 6
        Me.itmGoods.Width = 84
        Me.itmGoods.Initialize("itmGoods", GetType(Double))
        '
        'itmWorks
        '
        Me.itmWorks.FormatSpecifier = "n"
        Me.itmWorks.Title = "Услуги"
        Me.itmWorks.VisibleIndex = 8
        Me.itmWorks.Width = 89
        Me.itmWorks.Initialize("itmWorks", GetType(Double))
        '
        'itmBase
        '
        Me.itmBase.FormatSpecifier = "n"
        Me.itmBase.Title = "Закупочная"
        Me.itmBase.VisibleIndex = 7
        Me.itmBase.Width = 83
        Me.itmBase.Initialize("itmBase", GetType(Double))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column116)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column117)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column118)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column12.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmContract")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmDate")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmOrg")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmClient")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmOuputed")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmNalog")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmDev")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmSigned")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmBuh")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmCheckResult")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmGoods")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmWorks")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmBase")
        '
        'detailOrders
        '
        Me.detailOrders.Collapsed = True
        Me.detailOrders.Columns.Add(Me.ordID)
        Me.detailOrders.Columns.Add(Me.ordDate)
        Me.detailOrders.Columns.Add(Me.ordCompleted)
        Me.detailOrders.Columns.Add(Me.ordWH)
        Me.detailOrders.Columns.Add(Me.ordDev)
        Me.detailOrders.Columns.Add(Me.ordAuthor)
        Me.detailOrders.Columns.Add(Me.ordComment)
        Me.detailOrders.Columns.Add(Me.ordSumm)
        Me.detailOrders.DataRowTemplate = Me.dataRowTemplate2
        Me.detailOrders.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'ordID
        '
        Me.ordID.Title = "Реализация"
        Me.ordID.VisibleIndex = 0
        Me.ordID.Width = 73
        Me.ordID.Initialize("ordID", GetType(Integer))
        '
        'ordDate
        '
        Me.ordDate.FormatSpecifier = "d"
        Me.ordDate.Title = "Дата"
        Me.ordDate.VisibleIndex = 1
        Me.ordDate.Initialize("ordDate", GetType(Date))
        '
        'ordCompleted
        '
        Me.ordCompleted.FormatSpecifier = "d"
        Me.ordCompleted.NullText = "Нет"
        Me.ordCompleted.Title = "Проведен"
        Me.ordCompleted.VisibleIndex = 2
        Me.ordCompleted.Initialize("ordCompleted", GetType(Date))
        '
        'ordWH
        '
        Me.ordWH.Title = "Подразделение"
        Me.ordWH.VisibleIndex = 4
        Me.ordWH.Width = 141
        Me.ordWH.Initialize("ordWH", GetType(String))
        '
        'ordDev
        '
        Me.ordDev.Title = "Отдел"
        Me.ordDev.VisibleIndex = 5
        Me.ordDev.Initialize("ordDev", GetType(String))
        '
        'ordAuthor
        '
        Me.ordAuthor.Title = "Автор"
        Me.ordAuthor.VisibleIndex = 6
        Me.ordAuthor.Initialize("ordAuthor", GetType(String))
        '
        'ordComment
        '
        Me.ordComment.Title = "Комментарий"
        Me.ordComment.VisibleIndex = 7
        Me.ordComment.Width = 252
        Me.ordComment.Initialize("ordComment", GetType(String))
        '
        'ordSumm
        '
        Me.ordSumm.FormatSpecifier = "n"
        Me.ordSumm.Title = "Сумма"
        Me.ordSumm.VisibleIndex = 3
        Me.ordSumm.Initialize("ordSumm", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column17)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("ordID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("ordDate")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("ordCompleted")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("ordWH")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("ordDev")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("ordAuthor")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("ordComment")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("ordSumm")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column16)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column17)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("ordID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("ordDate")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("ordCompleted")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("ordWH")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("ordDev")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("ordAuthor")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("ordComment")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("ordSumm")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column116)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column117)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column118)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmOrg")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmOuputed")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmNalog")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmSigned")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmBuh")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmCheckResult")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmGoods")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmWorks")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmBase")
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnShow, Me.btnSettings, Me.btnEdit, Me.ToolStripSeparator5, Me.btnLinks, Me.btnDK, Me.ToolStripSeparator3, Me.btnOutputSign, Me.btnReturnDocument, Me.btnSetSigned, Me.btnUnAccept})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(287, 214)
        '
        'btnShow
        '
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(286, 22)
        Me.btnShow.Text = "Показать печатную форму"
        '
        'btnSettings
        '
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(286, 22)
        Me.btnSettings.Text = "Параметры документа"
        '
        'btnEdit
        '
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(286, 22)
        Me.btnEdit.Text = "Правка атрибутов"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(283, 6)
        '
        'btnLinks
        '
        Me.btnLinks.Image = CType(resources.GetObject("btnLinks.Image"), System.Drawing.Image)
        Me.btnLinks.Name = "btnLinks"
        Me.btnLinks.Size = New System.Drawing.Size(286, 22)
        Me.btnLinks.Text = "Показать ссылки..."
        '
        'btnDK
        '
        Me.btnDK.Name = "btnDK"
        Me.btnDK.Size = New System.Drawing.Size(286, 22)
        Me.btnDK.Text = "Проводки"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(283, 6)
        '
        'btnOutputSign
        '
        Me.btnOutputSign.Name = "btnOutputSign"
        Me.btnOutputSign.Size = New System.Drawing.Size(286, 22)
        Me.btnOutputSign.Text = "Пометить как выданный"
        '
        'btnReturnDocument
        '
        Me.btnReturnDocument.Name = "btnReturnDocument"
        Me.btnReturnDocument.Size = New System.Drawing.Size(286, 22)
        Me.btnReturnDocument.Text = "Убрать пометку о выдаче"
        '
        'btnSetSigned
        '
        Me.btnSetSigned.Image = CType(resources.GetObject("btnSetSigned.Image"), System.Drawing.Image)
        Me.btnSetSigned.Name = "btnSetSigned"
        Me.btnSetSigned.Size = New System.Drawing.Size(286, 22)
        Me.btnSetSigned.Text = "Пометка о подписании"
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(286, 22)
        Me.btnUnAccept.Text = "Убрать отметку о принятии документа"
        '
        'chkAccept
        '
        Me.chkAccept.AutoSize = True
        Me.chkAccept.Location = New System.Drawing.Point(9, 208)
        Me.chkAccept.Name = "chkAccept"
        Me.chkAccept.Size = New System.Drawing.Size(164, 17)
        Me.chkAccept.TabIndex = 5
        Me.chkAccept.Text = "Не получено бухгалтерией"
        Me.chkAccept.UseVisualStyleBackColor = True
        '
        'chkUnsigned
        '
        Me.chkUnsigned.AutoSize = True
        Me.chkUnsigned.Location = New System.Drawing.Point(9, 185)
        Me.chkUnsigned.Name = "chkUnsigned"
        Me.chkUnsigned.Size = New System.Drawing.Size(180, 17)
        Me.chkUnsigned.TabIndex = 4
        Me.chkUnsigned.Text = "Нет подписанных документов"
        Me.chkUnsigned.UseVisualStyleBackColor = True
        '
        'cmbWarehouse
        '
        Me.cmbWarehouse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarehouse.FormattingEnabled = True
        Me.cmbWarehouse.Items.AddRange(New Object() {"Все подразделения"})
        Me.cmbWarehouse.Location = New System.Drawing.Point(3, 13)
        Me.cmbWarehouse.Name = "cmbWarehouse"
        Me.cmbWarehouse.Size = New System.Drawing.Size(211, 21)
        Me.cmbWarehouse.TabIndex = 3
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Все статусы", "Без отметки о выдаче", "С отметкой о выдаче"})
        Me.cmbStatus.Location = New System.Drawing.Point(3, 147)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(211, 21)
        Me.cmbStatus.TabIndex = 2
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(118, 111)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.Size = New System.Drawing.Size(93, 21)
        Me.calEnd.TabIndex = 1
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(3, 111)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.Size = New System.Drawing.Size(93, 21)
        Me.calBegin.TabIndex = 1
        '
        'cmbOrgs
        '
        Me.cmbOrgs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOrgs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrgs.FormattingEnabled = True
        Me.cmbOrgs.Location = New System.Drawing.Point(3, 74)
        Me.cmbOrgs.Name = "cmbOrgs"
        Me.cmbOrgs.Size = New System.Drawing.Size(211, 21)
        Me.cmbOrgs.TabIndex = 0
        '
        'cmbType
        '
        Me.cmbType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Все типы"})
        Me.cmbType.Location = New System.Drawing.Point(3, 47)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(211, 21)
        Me.cmbType.TabIndex = 0
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkAccept)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbWarehouse)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkUnsigned)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbOrgs)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbStatus)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBegin)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calEnd)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1213, 549)
        Me.SplitContainerControl1.SplitterPosition = 217
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmOrderDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1219, 580)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmOrderDocuments"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Общий журнал документов"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItem.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents itmNumber As Xceed.Grid.Column
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOrg As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmOuputed As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOutputSign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrgs As System.Windows.Forms.ComboBox
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnReturnDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrintList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmNalog As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents detailOrders As Xceed.Grid.DetailGrid
    Friend WithEvents ordID As Xceed.Grid.Column
    Friend WithEvents ordDate As Xceed.Grid.Column
    Friend WithEvents ordCompleted As Xceed.Grid.Column
    Friend WithEvents ordWH As Xceed.Grid.Column
    Friend WithEvents ordDev As Xceed.Grid.Column
    Friend WithEvents ordAuthor As Xceed.Grid.Column
    Friend WithEvents ordComment As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ordSumm As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column17 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSigned As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkUnsigned As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetSigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAccept As System.Windows.Forms.CheckBox
    Friend WithEvents itmBuh As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCheckResult As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmGoods As Xceed.Grid.Column
    Friend WithEvents itmWorks As Xceed.Grid.Column
    Friend WithEvents itmBase As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
End Class
