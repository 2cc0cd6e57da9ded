Partial Class frmBankInvoice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankInvoice))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnQuickImport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.prgImport = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnCreateItems = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnWithComplete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnWithoutAccept = New System.Windows.Forms.ToolStripMenuItem()
        Me.prgCreating = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRecalcCRC = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmIn = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmNazn = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmINN = New Xceed.Grid.Column()
        Me.itmKPP = New Xceed.Grid.Column()
        Me.itmContracts = New Xceed.Grid.Column()
        Me.itmRate = New Xceed.Grid.Column()
        Me.itmContType = New Xceed.Grid.Column()
        Me.itmAlready = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmAccept = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.SummaryRow2 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow2itmNumber = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmNazn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmContract = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmINN = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmKPP = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmContracts = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmRate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmContType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmAlready = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column12 = New Xceed.Grid.SummaryCell()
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
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.Group1 = New Xceed.Grid.Group()
        Me.SummaryRow3 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow3itmNumber = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmIn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmNazn = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmContract = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmINN = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmKPP = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmContracts = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmRate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmContType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmAlready = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmBalance = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow3Column11 = New Xceed.Grid.SummaryCell()
        Me.GroupManagerRow1 = New Xceed.Grid.GroupManagerRow()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.popVariants = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.toolContracts = New System.Windows.Forms.ToolStrip()
        Me.btnCreateContract = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUnassign = New System.Windows.Forms.ToolStripButton()
        Me.grdLinks = New Xceed.Grid.GridControl()
        Me.contTitle = New Xceed.Grid.Column()
        Me.contRate = New Xceed.Grid.Column()
        Me.contGetter = New Xceed.Grid.Column()
        Me.contDesc = New Xceed.Grid.Column()
        Me.contType = New Xceed.Grid.Column()
        Me.contBalance = New Xceed.Grid.Column()
        Me.contInNumber = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.ctxIn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDocumentProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowRealisations = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFinanceByCont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRegisterNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxIOType = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.newFile = New System.IO.FileSystemWatcher()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popVariants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popVariants.SuspendLayout()
        Me.toolContracts.SuspendLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxIn.SuspendLayout()
        CType(Me.newFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnQuickImport, Me.prgImport, Me.btnCreateItems, Me.prgCreating, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.ToolStripSeparator5, Me.btnRecalcCRC})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1397, 25)
        Me.toolPrimary.TabIndex = 0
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
        'btnQuickImport
        '
        Me.btnQuickImport.Image = CType(resources.GetObject("btnQuickImport.Image"), System.Drawing.Image)
        Me.btnQuickImport.Name = "btnQuickImport"
        Me.btnQuickImport.Size = New System.Drawing.Size(80, 22)
        Me.btnQuickImport.Text = "Импорт"
        Me.btnQuickImport.ToolTipText = "Загрузка данных из клиент-банка"
        '
        'prgImport
        '
        Me.prgImport.Name = "prgImport"
        Me.prgImport.Size = New System.Drawing.Size(150, 22)
        Me.prgImport.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgImport.Visible = False
        '
        'btnCreateItems
        '
        Me.btnCreateItems.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWithComplete, Me.btnWithoutAccept})
        Me.btnCreateItems.Image = CType(resources.GetObject("btnCreateItems.Image"), System.Drawing.Image)
        Me.btnCreateItems.Name = "btnCreateItems"
        Me.btnCreateItems.Size = New System.Drawing.Size(120, 22)
        Me.btnCreateItems.Text = "Сформировать"
        Me.btnCreateItems.Visible = False
        '
        'btnWithComplete
        '
        Me.btnWithComplete.Name = "btnWithComplete"
        Me.btnWithComplete.Size = New System.Drawing.Size(160, 22)
        Me.btnWithComplete.Text = "С проведением"
        '
        'btnWithoutAccept
        '
        Me.btnWithoutAccept.Name = "btnWithoutAccept"
        Me.btnWithoutAccept.Size = New System.Drawing.Size(160, 22)
        Me.btnWithoutAccept.Text = "Без проведения"
        '
        'prgCreating
        '
        Me.prgCreating.Name = "prgCreating"
        Me.prgCreating.Size = New System.Drawing.Size(150, 22)
        Me.prgCreating.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgCreating.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripLabel1.Text = "Фильтр"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRecalcCRC
        '
        Me.btnRecalcCRC.Name = "btnRecalcCRC"
        Me.btnRecalcCRC.Size = New System.Drawing.Size(107, 22)
        Me.btnRecalcCRC.Text = "Пересчитать CRC"
        Me.btnRecalcCRC.Visible = False
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmIn)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmNazn)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmINN)
        Me.grdItems.Columns.Add(Me.itmKPP)
        Me.grdItems.Columns.Add(Me.itmContracts)
        Me.grdItems.Columns.Add(Me.itmRate)
        Me.grdItems.Columns.Add(Me.itmContType)
        Me.grdItems.Columns.Add(Me.itmAlready)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmAccept)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow2)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.GroupTemplates.Add(Me.Group1)
        Me.grdItems.Location = New System.Drawing.Point(3, 28)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1397, 678)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmNumber
        '
        Me.itmNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmNumber.Title = "Номер"
        Me.itmNumber.VisibleIndex = 9
        Me.itmNumber.Width = 85
        Me.itmNumber.Initialize("itmNumber", GetType(String))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 10
        Me.itmDate.Width = 83
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmIn
        '
        Me.itmIn.FormatSpecifier = "n"
        Me.itmIn.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmIn.Title = "Приход"
        Me.itmIn.VisibleIndex = 12
        Me.itmIn.Width = 100
        Me.itmIn.Initialize("itmIn", GetType(Double))
        '
        'itmClient
        '
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmClient.Title = "Контрагент"
        Me.itmClient.VisibleIndex = 1
        Me.itmClient.Width = 206
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmNazn
        '
        Me.itmNazn.ReadOnly = False
        Me.itmNazn.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmNazn.Title = "Назначение платежа"
        Me.itmNazn.VisibleIndex = 15
        Me.itmNazn.Width = 634
        Me.itmNazn.Initialize("itmNazn", GetType(String))
        '
        'itmContract
        '
        Me.itmContract.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 2
        Me.itmContract.Width = 67
        Me.itmContract.Initialize("itmContract", GetType(String))
        '
        'itmINN
        '
        Me.itmINN.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmINN.Title = "ИНН Плательщика"
        Me.itmINN.VisibleIndex = 7
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'itmKPP
        '
        Me.itmKPP.Title = "КПП Плательщика"
        Me.itmKPP.VisibleIndex = 8
        Me.itmKPP.Initialize("itmKPP", GetType(String))
        '
        'itmContracts
        '
        Me.itmContracts.Title = "Варианты"
        Me.itmContracts.VisibleIndex = 6
        Me.itmContracts.Width = 65
        Me.itmContracts.Initialize("itmContracts", GetType(Integer))
        '
        'itmRate
        '
        Me.itmRate.Title = "Достоверность"
        Me.itmRate.VisibleIndex = 5
        Me.itmRate.Width = 46
        Me.itmRate.Initialize("itmRate", GetType(Double))
        '
        'itmContType
        '
        Me.itmContType.Title = "Тип"
        Me.itmContType.VisibleIndex = 4
        Me.itmContType.Width = 164
        Me.itmContType.Initialize("itmContType", GetType(String))
        '
        'itmAlready
        '
        Me.itmAlready.Title = "Пропуск"
        Me.itmAlready.VisibleIndex = 0
        Me.itmAlready.Width = 51
        Me.itmAlready.Initialize("itmAlready", GetType(String))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 3
        Me.itmBalance.Width = 84
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmType
        '
        Me.itmType.Title = "Тип движения"
        Me.itmType.VisibleIndex = 14
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 13
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmAccept
        '
        Me.itmAccept.FormatSpecifier = "d"
        Me.itmAccept.Title = "Исполнен"
        Me.itmAccept.VisibleIndex = 11
        Me.itmAccept.Width = 85
        Me.itmAccept.Initialize("itmAccept", GetType(Date))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.CurrentCell
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmNumber")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDate")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmIn")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmClient")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmNazn")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmContract")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmINN")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmKPP")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmContracts")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmRate")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.WordWrap = False
        Me.celldataRowTemplate1Column111.Initialize("itmContType")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmAlready")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmType")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmOut")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmAccept")
        '
        'SummaryRow2
        '
        Me.SummaryRow2.CanBeCurrent = False
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmNumber)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmDate)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmIn)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmClient)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmNazn)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmContract)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmINN)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmKPP)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmContracts)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmRate)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmContType)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmAlready)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2itmBalance)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column1)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column11)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column12)
        Me.SummaryRow2.MinHeight = 21
        Me.SummaryRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow2itmNumber
        '
        Me.cellSummaryRow2itmNumber.Initialize("itmNumber")
        '
        'cellSummaryRow2itmDate
        '
        Me.cellSummaryRow2itmDate.Initialize("itmDate")
        '
        'cellSummaryRow2itmIn
        '
        Me.cellSummaryRow2itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2itmIn.Initialize("itmIn")
        '
        'cellSummaryRow2itmClient
        '
        Me.cellSummaryRow2itmClient.Initialize("itmClient")
        '
        'cellSummaryRow2itmNazn
        '
        Me.cellSummaryRow2itmNazn.Initialize("itmNazn")
        '
        'cellSummaryRow2itmContract
        '
        Me.cellSummaryRow2itmContract.Initialize("itmContract")
        '
        'cellSummaryRow2itmINN
        '
        Me.cellSummaryRow2itmINN.Initialize("itmINN")
        '
        'cellSummaryRow2itmKPP
        '
        Me.cellSummaryRow2itmKPP.Initialize("itmKPP")
        '
        'cellSummaryRow2itmContracts
        '
        Me.cellSummaryRow2itmContracts.Initialize("itmContracts")
        '
        'cellSummaryRow2itmRate
        '
        Me.cellSummaryRow2itmRate.Initialize("itmRate")
        '
        'cellSummaryRow2itmContType
        '
        Me.cellSummaryRow2itmContType.Initialize("itmContType")
        '
        'cellSummaryRow2itmAlready
        '
        Me.cellSummaryRow2itmAlready.Initialize("itmAlready")
        '
        'cellSummaryRow2itmBalance
        '
        Me.cellSummaryRow2itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow2Column1
        '
        Me.cellSummaryRow2Column1.Initialize("itmType")
        '
        'cellSummaryRow2Column11
        '
        Me.cellSummaryRow2Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2Column11.Initialize("itmOut")
        '
        'cellSummaryRow2Column12
        '
        Me.cellSummaryRow2Column12.Initialize("itmAccept")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmNumber")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmIn")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmNazn")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmINN")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmKPP")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmContracts")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmRate")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmContType")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmAlready")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmType")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmAccept")
        '
        'Group1
        '
        Me.Group1.FooterRows.Add(Me.SummaryRow3)
        Me.Group1.GroupBy = "itmType"
        Me.Group1.HeaderRows.Add(Me.GroupManagerRow1)
        Me.Group1.SideMargin.Visible = False
        Me.Group1.SideMargin.Width = 0
        '
        'SummaryRow3
        '
        Me.SummaryRow3.CanBeCurrent = False
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmNumber)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmDate)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmIn)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmClient)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmNazn)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmContract)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmINN)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmKPP)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmContracts)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmRate)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmContType)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmAlready)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmBalance)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3itmType)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3Column1)
        Me.SummaryRow3.Cells.Add(Me.cellSummaryRow3Column11)
        Me.SummaryRow3.MinHeight = 21
        Me.SummaryRow3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow3itmNumber
        '
        Me.cellSummaryRow3itmNumber.Initialize("itmNumber")
        '
        'cellSummaryRow3itmDate
        '
        Me.cellSummaryRow3itmDate.Initialize("itmDate")
        '
        'cellSummaryRow3itmIn
        '
        Me.cellSummaryRow3itmIn.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow3itmIn.Initialize("itmIn")
        '
        'cellSummaryRow3itmClient
        '
        Me.cellSummaryRow3itmClient.Initialize("itmClient")
        '
        'cellSummaryRow3itmNazn
        '
        Me.cellSummaryRow3itmNazn.Initialize("itmNazn")
        '
        'cellSummaryRow3itmContract
        '
        Me.cellSummaryRow3itmContract.Initialize("itmContract")
        '
        'cellSummaryRow3itmINN
        '
        Me.cellSummaryRow3itmINN.Initialize("itmINN")
        '
        'cellSummaryRow3itmKPP
        '
        Me.cellSummaryRow3itmKPP.Initialize("itmKPP")
        '
        'cellSummaryRow3itmContracts
        '
        Me.cellSummaryRow3itmContracts.Initialize("itmContracts")
        '
        'cellSummaryRow3itmRate
        '
        Me.cellSummaryRow3itmRate.Initialize("itmRate")
        '
        'cellSummaryRow3itmContType
        '
        Me.cellSummaryRow3itmContType.Initialize("itmContType")
        '
        'cellSummaryRow3itmAlready
        '
        Me.cellSummaryRow3itmAlready.Initialize("itmAlready")
        '
        'cellSummaryRow3itmBalance
        '
        Me.cellSummaryRow3itmBalance.Initialize("itmBalance")
        '
        'cellSummaryRow3itmType
        '
        Me.cellSummaryRow3itmType.Initialize("itmType")
        '
        'cellSummaryRow3Column1
        '
        Me.cellSummaryRow3Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow3Column1.Initialize("itmOut")
        '
        'cellSummaryRow3Column11
        '
        Me.cellSummaryRow3Column11.Initialize("itmAccept")
        '
        'GroupManagerRow1
        '
        Me.GroupManagerRow1.BackColor = System.Drawing.Color.White
        Me.GroupManagerRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupManagerRow1.MinHeight = 21
        Me.GroupManagerRow1.TitleFormat = "%ColumnTitle% : %GroupTitle% - %DataRowCount% записей"
        Me.GroupManagerRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.MaxItemId = 0
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1397, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 706)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1397, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 703)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1400, 3)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 703)
        '
        'popVariants
        '
        Me.popVariants.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popVariants.Controls.Add(Me.toolContracts)
        Me.popVariants.Controls.Add(Me.grdLinks)
        Me.popVariants.Location = New System.Drawing.Point(19, 175)
        Me.popVariants.Manager = Me.BarManager1
        Me.popVariants.Name = "popVariants"
        Me.popVariants.Padding = New System.Windows.Forms.Padding(3)
        Me.popVariants.Size = New System.Drawing.Size(923, 283)
        Me.popVariants.TabIndex = 7
        Me.popVariants.Visible = False
        '
        'toolContracts
        '
        Me.toolContracts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCreateContract, Me.ToolStripSeparator4, Me.btnUnassign})
        Me.toolContracts.Location = New System.Drawing.Point(3, 3)
        Me.toolContracts.Name = "toolContracts"
        Me.toolContracts.Size = New System.Drawing.Size(917, 25)
        Me.toolContracts.TabIndex = 2
        Me.toolContracts.Text = "ToolStrip1"
        '
        'btnCreateContract
        '
        Me.btnCreateContract.Image = CType(resources.GetObject("btnCreateContract.Image"), System.Drawing.Image)
        Me.btnCreateContract.Name = "btnCreateContract"
        Me.btnCreateContract.Size = New System.Drawing.Size(88, 22)
        Me.btnCreateContract.Text = "Добавить"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnUnassign
        '
        Me.btnUnassign.Name = "btnUnassign"
        Me.btnUnassign.Size = New System.Drawing.Size(159, 22)
        Me.btnUnassign.Text = "Снять привязку к договору"
        '
        'grdLinks
        '
        Me.grdLinks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdLinks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLinks.Columns.Add(Me.contTitle)
        Me.grdLinks.Columns.Add(Me.contRate)
        Me.grdLinks.Columns.Add(Me.contGetter)
        Me.grdLinks.Columns.Add(Me.contDesc)
        Me.grdLinks.Columns.Add(Me.contType)
        Me.grdLinks.Columns.Add(Me.contBalance)
        Me.grdLinks.Columns.Add(Me.contInNumber)
        Me.grdLinks.DataRowTemplate = Me.dataRowTemplate3
        Me.grdLinks.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdLinks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grdLinks.FooterRows.Add(Me.SummaryRow1)
        Me.grdLinks.GridLineColor = System.Drawing.Color.LightGray
        Me.grdLinks.HideSelection = True
        Me.grdLinks.Location = New System.Drawing.Point(6, 31)
        Me.grdLinks.Name = "grdLinks"
        Me.grdLinks.ReadOnly = True
        Me.grdLinks.RowSelectorPane.Visible = False
        Me.grdLinks.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdLinks.Size = New System.Drawing.Size(911, 246)
        Me.grdLinks.TabIndex = 1
        Me.grdLinks.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'contTitle
        '
        Me.contTitle.Title = "Номер"
        Me.contTitle.VisibleIndex = 0
        Me.contTitle.Width = 87
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'contRate
        '
        Me.contRate.Title = "Рейтинг"
        Me.contRate.VisibleIndex = 5
        Me.contRate.Width = 49
        Me.contRate.Initialize("contRate", GetType(Double))
        '
        'contGetter
        '
        Me.contGetter.Title = "Получатель"
        Me.contGetter.VisibleIndex = 6
        Me.contGetter.Width = 293
        Me.contGetter.Initialize("contGetter", GetType(String))
        '
        'contDesc
        '
        Me.contDesc.Title = "Наименование"
        Me.contDesc.VisibleIndex = 2
        Me.contDesc.Width = 106
        Me.contDesc.Initialize("contDesc", GetType(String))
        '
        'contType
        '
        Me.contType.Title = "Вид"
        Me.contType.VisibleIndex = 4
        Me.contType.Width = 160
        Me.contType.Initialize("contType", GetType(String))
        '
        'contBalance
        '
        Me.contBalance.FormatSpecifier = "n"
        Me.contBalance.Title = "Баланс"
        Me.contBalance.VisibleIndex = 1
        Me.contBalance.Width = 87
        Me.contBalance.Initialize("contBalance", GetType(Double))
        '
        'contInNumber
        '
        Me.contInNumber.Title = "Вх. номер"
        Me.contInNumber.VisibleIndex = 3
        Me.contInNumber.Initialize("contInNumber", GetType(String))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column15)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column16)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("contTitle")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Initialize("contRate")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Initialize("contGetter")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Initialize("contDesc")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("contType")
        '
        'celldataRowTemplate3Column15
        '
        Me.celldataRowTemplate3Column15.Initialize("contBalance")
        '
        'celldataRowTemplate3Column16
        '
        Me.celldataRowTemplate3Column16.Initialize("contInNumber")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column15)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column16)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("contTitle")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("contRate")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("contGetter")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("contDesc")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("contType")
        '
        'cellColumnManagerRow3Column15
        '
        Me.cellColumnManagerRow3Column15.Initialize("contBalance")
        '
        'cellColumnManagerRow3Column16
        '
        Me.cellColumnManagerRow3Column16.Initialize("contInNumber")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("contTitle")
        '
        'cellSummaryRow1itmDevCount
        '
        Me.cellSummaryRow1itmDevCount.Initialize("contRate")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("contGetter")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("contDesc")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("contType")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("contBalance")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("contInNumber")
        '
        'ctxIn
        '
        Me.ctxIn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDocumentProject, Me.btnShowRealisations, Me.btnFinanceByCont, Me.ToolStripSeparator2, Me.btnRegisterNew})
        Me.ctxIn.Name = "ctxIn"
        Me.ctxIn.Size = New System.Drawing.Size(220, 98)
        '
        'btnDocumentProject
        '
        Me.btnDocumentProject.Name = "btnDocumentProject"
        Me.btnDocumentProject.Size = New System.Drawing.Size(219, 22)
        Me.btnDocumentProject.Text = "Проект документа"
        '
        'btnShowRealisations
        '
        Me.btnShowRealisations.Name = "btnShowRealisations"
        Me.btnShowRealisations.Size = New System.Drawing.Size(219, 22)
        Me.btnShowRealisations.Text = "Реализации по договору..."
        '
        'btnFinanceByCont
        '
        Me.btnFinanceByCont.Name = "btnFinanceByCont"
        Me.btnFinanceByCont.Size = New System.Drawing.Size(219, 22)
        Me.btnFinanceByCont.Text = "Финансовые движения..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(216, 6)
        '
        'btnRegisterNew
        '
        Me.btnRegisterNew.Image = CType(resources.GetObject("btnRegisterNew.Image"), System.Drawing.Image)
        Me.btnRegisterNew.Name = "btnRegisterNew"
        Me.btnRegisterNew.Size = New System.Drawing.Size(219, 22)
        Me.btnRegisterNew.Text = "Создать контрагента..."
        '
        'ctxIOType
        '
        Me.ctxIOType.Name = "ctxIOType"
        Me.ctxIOType.Size = New System.Drawing.Size(61, 4)
        '
        'newFile
        '
        Me.newFile.EnableRaisingEvents = True
        Me.newFile.Filter = "kl_to_1c*"
        Me.newFile.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.newFile.SynchronizingObject = Me
        '
        'frmBankInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1403, 709)
        Me.Controls.Add(Me.popVariants)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolPrimary)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmBankInvoice"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Клиент-банк"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popVariants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popVariants.ResumeLayout(False)
        Me.popVariants.PerformLayout()
        Me.toolContracts.ResumeLayout(False)
        Me.toolContracts.PerformLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxIn.ResumeLayout(False)
        CType(Me.newFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
