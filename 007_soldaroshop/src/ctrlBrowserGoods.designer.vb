Partial Class ctrlBrowserGoods
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlBrowserGoods))
        Me.popByShop = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.grdShopCounts = New Xceed.Grid.GridControl()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmDevCount = New Xceed.Grid.Column()
        Me.itmDevTransit = New Xceed.Grid.Column()
        Me.devsReserved = New Xceed.Grid.Column()
        Me.devFree = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.itmPlace = New Xceed.Grid.Column()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5Column1 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmArt = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmPrice = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmCountMag = New Xceed.Grid.Column()
        Me.itmCountNet = New Xceed.Grid.Column()
        Me.itmMan = New Xceed.Grid.Column()
        Me.itmTransit = New Xceed.Grid.Column()
        Me.itmWeight = New Xceed.Grid.Column()
        Me.itmVolume = New Xceed.Grid.Column()
        Me.itmIsLarge = New Xceed.Grid.Column()
        Me.itmIsGlass = New Xceed.Grid.Column()
        Me.itmReserve = New Xceed.Grid.Column()
        Me.itmFree = New Xceed.Grid.Column()
        Me.itmDamaged = New Xceed.Grid.Column()
        Me.itmBonus = New Xceed.Grid.Column()
        Me.itmImgState = New Xceed.Grid.Column()
        Me.itmIsMarked = New Xceed.Grid.Column()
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
        Me.popWHs = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.grdShops = New Xceed.Grid.GridControl()
        Me.whName = New Xceed.Grid.Column()
        Me.whCount = New Xceed.Grid.Column()
        Me.whTransit = New Xceed.Grid.Column()
        Me.whReserve = New Xceed.Grid.Column()
        Me.whFree = New Xceed.Grid.Column()
        Me.whLocked = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.grdSub = New Xceed.Grid.DetailGrid()
        Me.whDev = New Xceed.Grid.Column()
        Me.devCount = New Xceed.Grid.Column()
        Me.itmWhDevTransit = New Xceed.Grid.Column()
        Me.itmWhDevReserve = New Xceed.Grid.Column()
        Me.itmWhDevFree = New Xceed.Grid.Column()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow2 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow2whName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2whCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow2Column13 = New Xceed.Grid.SummaryCell()
        Me.ctxItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSearchByName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintLabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParams = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFixImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRegisterBarcode = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGetWeight = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSetBonuses = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSizer = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRegisterDataMatrix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnQueueHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMovingsDevision = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMovingAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMoveTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInvoiceSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLockUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCopyArtBrand = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnToRevision = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnToAdditional = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkLocked = New System.Windows.Forms.CheckBox()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.catImages = New soldaro.images.client.GaleryControl()
        Me.txtFindFolder = New System.Windows.Forms.TextBox()
        Me.treeFolder = New System.Windows.Forms.TreeView()
        Me.ctxFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.chkFolders = New System.Windows.Forms.CheckBox()
        Me.rbtNet = New System.Windows.Forms.RadioButton()
        Me.rbtWh = New System.Windows.Forms.RadioButton()
        Me.rbtDev = New System.Windows.Forms.RadioButton()
        Me.ctxRemoteDevision = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnMoveHere = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.popByShop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popByShop.SuspendLayout()
        CType(Me.grdShopCounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popWHs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popWHs.SuspendLayout()
        CType(Me.grdShops, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItems.SuspendLayout()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxRemoteDevision.SuspendLayout()
        Me.SuspendLayout()
        '
        'popByShop
        '
        Me.popByShop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popByShop.Controls.Add(Me.grdShopCounts)
        Me.popByShop.Location = New System.Drawing.Point(15, 135)
        Me.popByShop.Name = "popByShop"
        Me.popByShop.Padding = New System.Windows.Forms.Padding(3)
        Me.popByShop.Size = New System.Drawing.Size(469, 248)
        Me.popByShop.TabIndex = 6
        Me.popByShop.Visible = False
        '
        'grdShopCounts
        '
        Me.grdShopCounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdShopCounts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdShopCounts.Columns.Add(Me.itmDevision)
        Me.grdShopCounts.Columns.Add(Me.itmDevCount)
        Me.grdShopCounts.Columns.Add(Me.itmDevTransit)
        Me.grdShopCounts.Columns.Add(Me.devsReserved)
        Me.grdShopCounts.Columns.Add(Me.devFree)
        Me.grdShopCounts.DataRowTemplate = Me.dataRowTemplate3
        Me.grdShopCounts.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdShopCounts.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdShopCounts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grdShopCounts.FooterRows.Add(Me.SummaryRow1)
        Me.grdShopCounts.GridLineColor = System.Drawing.Color.LightGray
        Me.grdShopCounts.HideSelection = True
        Me.grdShopCounts.Location = New System.Drawing.Point(5, 5)
        Me.grdShopCounts.Name = "grdShopCounts"
        Me.grdShopCounts.ReadOnly = True
        Me.grdShopCounts.RowSelectorPane.Visible = False
        Me.grdShopCounts.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdShopCounts.ShowFocusRectangle = False
        Me.grdShopCounts.Size = New System.Drawing.Size(459, 238)
        Me.grdShopCounts.TabIndex = 1
        Me.grdShopCounts.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmDevision
        '
        Me.itmDevision.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 0
        Me.itmDevision.Width = 176
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmDevCount
        '
        Me.itmDevCount.FormatSpecifier = "n"
        Me.itmDevCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDevCount.Title = "Наличие"
        Me.itmDevCount.VisibleIndex = 2
        Me.itmDevCount.Width = 60
        Me.itmDevCount.Initialize("itmDevCount", GetType(Double))
        '
        'itmDevTransit
        '
        Me.itmDevTransit.FormatSpecifier = "n"
        Me.itmDevTransit.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDevTransit.Title = "Транзит"
        Me.itmDevTransit.VisibleIndex = 3
        Me.itmDevTransit.Width = 60
        Me.itmDevTransit.Initialize("itmDevTransit", GetType(Double))
        '
        'devsReserved
        '
        Me.devsReserved.FormatSpecifier = "n"
        Me.devsReserved.SortDirection = Xceed.Grid.SortDirection.None
        Me.devsReserved.Title = "Резервы"
        Me.devsReserved.VisibleIndex = 4
        Me.devsReserved.Width = 60
        Me.devsReserved.Initialize("devsReserved", GetType(Double))
        '
        'devFree
        '
        Me.devFree.Title = "Свободно"
        Me.devFree.VisibleIndex = 1
        Me.devFree.Width = 60
        Me.devFree.Initialize("devFree", GetType(Double))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("itmDevision")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column11.Initialize("itmDevCount")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column12.Initialize("itmDevTransit")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column13.Initialize("devsReserved")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column14.Initialize("devFree")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.itmPlace)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate5
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow5)
        '
        'itmPlace
        '
        Me.itmPlace.Title = "Размещение"
        Me.itmPlace.VisibleIndex = 0
        Me.itmPlace.Width = 126
        Me.itmPlace.Initialize("itmPlace", GetType(String))
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Column1)
        '
        'celldataRowTemplate5Column1
        '
        Me.celldataRowTemplate5Column1.Initialize("itmPlace")
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Column1)
        '
        'cellColumnManagerRow5Column1
        '
        Me.cellColumnManagerRow5Column1.Initialize("itmPlace")
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column11)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column12)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column13)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Column14)
        '
        'cellColumnManagerRow3Column1
        '
        Me.cellColumnManagerRow3Column1.Initialize("itmDevision")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("itmDevCount")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("itmDevTransit")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("devsReserved")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("devFree")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevision)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDevCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmDevision
        '
        Me.cellSummaryRow1itmDevision.Initialize("itmDevision")
        '
        'cellSummaryRow1itmDevCount
        '
        Me.cellSummaryRow1itmDevCount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmDevCount.Initialize("itmDevCount")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column1.Initialize("itmDevTransit")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column11.Initialize("devsReserved")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column12.Initialize("devFree")
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmCountMag)
        Me.grdItems.Columns.Add(Me.itmCountNet)
        Me.grdItems.Columns.Add(Me.itmMan)
        Me.grdItems.Columns.Add(Me.itmTransit)
        Me.grdItems.Columns.Add(Me.itmWeight)
        Me.grdItems.Columns.Add(Me.itmVolume)
        Me.grdItems.Columns.Add(Me.itmIsLarge)
        Me.grdItems.Columns.Add(Me.itmIsGlass)
        Me.grdItems.Columns.Add(Me.itmReserve)
        Me.grdItems.Columns.Add(Me.itmFree)
        Me.grdItems.Columns.Add(Me.itmDamaged)
        Me.grdItems.Columns.Add(Me.itmBonus)
        Me.grdItems.Columns.Add(Me.itmImgState)
        Me.grdItems.Columns.Add(Me.itmIsMarked)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1200, 334)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmArt
        '
        Me.itmArt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 3
        Me.itmArt.Width = 80
        Me.itmArt.WordWrap = False
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 5
        Me.itmName.Width = 347
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 6
        Me.itmPrice.Width = 69
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmCount
        '
        Me.itmCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCount.Title = "Наличие"
        Me.itmCount.VisibleIndex = 10
        Me.itmCount.Width = 49
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 47
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmCountMag
        '
        Me.itmCountMag.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCountMag.Title = "В подразделении"
        Me.itmCountMag.VisibleIndex = 13
        Me.itmCountMag.Width = 50
        Me.itmCountMag.Initialize("itmCountMag", GetType(Double))
        '
        'itmCountNet
        '
        Me.itmCountNet.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCountNet.Title = "В сети"
        Me.itmCountNet.VisibleIndex = 14
        Me.itmCountNet.Width = 49
        Me.itmCountNet.Initialize("itmCountNet", GetType(Double))
        '
        'itmMan
        '
        Me.itmMan.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmMan.Title = "Бренд"
        Me.itmMan.VisibleIndex = 4
        Me.itmMan.Width = 78
        Me.itmMan.WordWrap = False
        Me.itmMan.Initialize("itmMan", GetType(String))
        '
        'itmTransit
        '
        Me.itmTransit.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmTransit.Title = "Транзит"
        Me.itmTransit.VisibleIndex = 11
        Me.itmTransit.Width = 50
        Me.itmTransit.Initialize("itmTransit", GetType(Double))
        '
        'itmWeight
        '
        Me.itmWeight.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWeight.Title = "Вес"
        Me.itmWeight.VisibleIndex = 17
        Me.itmWeight.Width = 59
        Me.itmWeight.Initialize("itmWeight", GetType(Double))
        '
        'itmVolume
        '
        Me.itmVolume.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmVolume.Title = "Объем, м3"
        Me.itmVolume.VisibleIndex = 18
        Me.itmVolume.Width = 62
        Me.itmVolume.Initialize("itmVolume", GetType(Double))
        '
        'itmIsLarge
        '
        Me.itmIsLarge.MinWidth = 21
        Me.itmIsLarge.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmIsLarge.Title = "Крупногабарит"
        Me.itmIsLarge.VisibleIndex = 15
        Me.itmIsLarge.Width = 21
        Me.itmIsLarge.WordWrap = False
        Me.itmIsLarge.Initialize("itmIsLarge", GetType(System.Drawing.Image))
        '
        'itmIsGlass
        '
        Me.itmIsGlass.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmIsGlass.Title = "Хрупкий"
        Me.itmIsGlass.VisibleIndex = 16
        Me.itmIsGlass.Width = 21
        Me.itmIsGlass.WordWrap = False
        Me.itmIsGlass.Initialize("itmIsGlass", GetType(System.Drawing.Image))
        '
        'itmReserve
        '
        Me.itmReserve.FormatSpecifier = "n"
        Me.itmReserve.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmReserve.Title = "Резерв"
        Me.itmReserve.VisibleIndex = 12
        Me.itmReserve.Width = 52
        Me.itmReserve.Initialize("itmReserve", GetType(Double))
        '
        'itmFree
        '
        Me.itmFree.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmFree.Title = "Свободно"
        Me.itmFree.VisibleIndex = 7
        Me.itmFree.Width = 53
        Me.itmFree.Initialize("itmFree", GetType(Double))
        '
        'itmDamaged
        '
        Me.itmDamaged.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDamaged.Title = "Уценка"
        Me.itmDamaged.VisibleIndex = 8
        Me.itmDamaged.Width = 50
        Me.itmDamaged.Initialize("itmDamaged", GetType(Double))
        '
        'itmBonus
        '
        Me.itmBonus.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.itmBonus.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmBonus.Title = "Бонусы"
        Me.itmBonus.VisibleIndex = 9
        Me.itmBonus.Width = 50
        Me.itmBonus.Initialize("itmBonus", GetType(String))
        '
        'itmImgState
        '
        Me.itmImgState.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmImgState.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmImgState.Title = "Статус"
        Me.itmImgState.VisibleIndex = 1
        Me.itmImgState.Width = 21
        Me.itmImgState.WordWrap = False
        Me.itmImgState.Initialize("itmImgState", GetType(Integer))
        '
        'itmIsMarked
        '
        Me.itmIsMarked.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmIsMarked.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmIsMarked.Title = "Маркирован"
        Me.itmIsMarked.VisibleIndex = 2
        Me.itmIsMarked.Width = 20
        Me.itmIsMarked.WordWrap = False
        Me.itmIsMarked.Initialize("itmIsMarked", GetType(System.Drawing.Image))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.AutoHeightMode = Xceed.Grid.AutoHeightMode.Row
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
        Me.dataRowTemplate1.WordWrap = False
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.WordWrap = False
        Me.celldataRowTemplate1Column1.Initialize("itmArt")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column13.ForeColor = System.Drawing.Color.SteelBlue
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCode")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmCountMag")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCountNet")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmMan")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column18.ForeColor = System.Drawing.Color.SteelBlue
        Me.celldataRowTemplate1Column18.Initialize("itmTransit")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmWeight")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmVolume")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmIsLarge")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmIsGlass")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column113.ForeColor = System.Drawing.Color.SteelBlue
        Me.celldataRowTemplate1Column113.Initialize("itmReserve")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column114.Initialize("itmFree")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmDamaged")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmBonus")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmImgState")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmIsMarked")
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
        Me.cellColumnManagerRow1Column1.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmCountMag")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCountNet")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmMan")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmTransit")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmWeight")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmVolume")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmIsLarge")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmIsGlass")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmReserve")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmFree")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmDamaged")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmBonus")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmImgState")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmIsMarked")
        '
        'popWHs
        '
        Me.popWHs.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popWHs.Controls.Add(Me.grdShops)
        Me.popWHs.Location = New System.Drawing.Point(549, 135)
        Me.popWHs.Name = "popWHs"
        Me.popWHs.Size = New System.Drawing.Size(469, 248)
        Me.popWHs.TabIndex = 8
        Me.popWHs.Visible = False
        '
        'grdShops
        '
        Me.grdShops.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdShops.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdShops.Columns.Add(Me.whName)
        Me.grdShops.Columns.Add(Me.whCount)
        Me.grdShops.Columns.Add(Me.whTransit)
        Me.grdShops.Columns.Add(Me.whReserve)
        Me.grdShops.Columns.Add(Me.whFree)
        Me.grdShops.Columns.Add(Me.whLocked)
        Me.grdShops.DataRowTemplate = Me.dataRowTemplate2
        Me.grdShops.DetailGridTemplates.Add(Me.grdSub)
        Me.grdShops.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdShops.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grdShops.FooterRows.Add(Me.SummaryRow2)
        Me.grdShops.GridLineColor = System.Drawing.Color.LightGray
        Me.grdShops.HideSelection = True
        Me.grdShops.Location = New System.Drawing.Point(5, 5)
        Me.grdShops.Name = "grdShops"
        Me.grdShops.ReadOnly = True
        Me.grdShops.ReportStyle.Visible = False
        Me.grdShops.RowSelectorPane.Visible = False
        Me.grdShops.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.grdShops.ShowFocusRectangle = False
        Me.grdShops.Size = New System.Drawing.Size(459, 238)
        Me.grdShops.TabIndex = 0
        Me.grdShops.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'whName
        '
        Me.whName.Title = "Подразделение"
        Me.whName.VisibleIndex = 0
        Me.whName.Width = 176
        Me.whName.Initialize("whName", GetType(String))
        '
        'whCount
        '
        Me.whCount.Title = "Наличие"
        Me.whCount.VisibleIndex = 3
        Me.whCount.Width = 60
        Me.whCount.Initialize("whCount", GetType(Double))
        '
        'whTransit
        '
        Me.whTransit.FormatSpecifier = "n"
        Me.whTransit.Title = "Транзит"
        Me.whTransit.VisibleIndex = 4
        Me.whTransit.Width = 60
        Me.whTransit.Initialize("whTransit", GetType(Double))
        '
        'whReserve
        '
        Me.whReserve.Title = "Резерв"
        Me.whReserve.VisibleIndex = 5
        Me.whReserve.Width = 60
        Me.whReserve.Initialize("whReserve", GetType(Double))
        '
        'whFree
        '
        Me.whFree.Title = "Свободно"
        Me.whFree.VisibleIndex = 2
        Me.whFree.Width = 60
        Me.whFree.Initialize("whFree", GetType(Double))
        '
        'whLocked
        '
        Me.whLocked.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.whLocked.Title = "Статус"
        Me.whLocked.VisibleIndex = 1
        Me.whLocked.Width = 21
        Me.whLocked.Initialize("whLocked", GetType(System.Drawing.Image))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("whName")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate2Column11.Initialize("whCount")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate2Column12.Initialize("whTransit")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate2Column13.Initialize("whReserve")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate2Column14.Initialize("whFree")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("whLocked")
        '
        'grdSub
        '
        Me.grdSub.Collapsed = True
        Me.grdSub.Columns.Add(Me.whDev)
        Me.grdSub.Columns.Add(Me.devCount)
        Me.grdSub.Columns.Add(Me.itmWhDevTransit)
        Me.grdSub.Columns.Add(Me.itmWhDevReserve)
        Me.grdSub.Columns.Add(Me.itmWhDevFree)
        Me.grdSub.DataRowTemplate = Me.dataRowTemplate4
        Me.grdSub.HeaderRows.Add(Me.ColumnManagerRow4)
        '
        'whDev
        '
        Me.whDev.Title = "Отдел"
        Me.whDev.VisibleIndex = 0
        Me.whDev.Width = 134
        Me.whDev.Initialize("whDev", GetType(String))
        '
        'devCount
        '
        Me.devCount.Title = "Наличие"
        Me.devCount.VisibleIndex = 2
        Me.devCount.Width = 60
        Me.devCount.Initialize("devCount", GetType(Double))
        '
        'itmWhDevTransit
        '
        Me.itmWhDevTransit.Title = "Транзит"
        Me.itmWhDevTransit.VisibleIndex = 3
        Me.itmWhDevTransit.Width = 60
        Me.itmWhDevTransit.Initialize("itmWhDevTransit", GetType(Double))
        '
        'itmWhDevReserve
        '
        Me.itmWhDevReserve.Title = "Резерв"
        Me.itmWhDevReserve.VisibleIndex = 4
        Me.itmWhDevReserve.Width = 60
        Me.itmWhDevReserve.Initialize("itmWhDevReserve", GetType(Double))
        '
        'itmWhDevFree
        '
        Me.itmWhDevFree.Title = "Свободно"
        Me.itmWhDevFree.VisibleIndex = 1
        Me.itmWhDevFree.Width = 60
        Me.itmWhDevFree.Initialize("itmWhDevFree", GetType(Double))
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column11)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column12)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column13)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Column14)
        Me.dataRowTemplate4.MinHeight = 21
        Me.dataRowTemplate4.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate4Column1
        '
        Me.celldataRowTemplate4Column1.Initialize("whDev")
        '
        'celldataRowTemplate4Column11
        '
        Me.celldataRowTemplate4Column11.Initialize("devCount")
        '
        'celldataRowTemplate4Column12
        '
        Me.celldataRowTemplate4Column12.Initialize("itmWhDevTransit")
        '
        'celldataRowTemplate4Column13
        '
        Me.celldataRowTemplate4Column13.Initialize("itmWhDevReserve")
        '
        'celldataRowTemplate4Column14
        '
        Me.celldataRowTemplate4Column14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate4Column14.Initialize("itmWhDevFree")
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column11)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column12)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column13)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Column14)
        '
        'cellColumnManagerRow4Column1
        '
        Me.cellColumnManagerRow4Column1.Initialize("whDev")
        '
        'cellColumnManagerRow4Column11
        '
        Me.cellColumnManagerRow4Column11.Initialize("devCount")
        '
        'cellColumnManagerRow4Column12
        '
        Me.cellColumnManagerRow4Column12.Initialize("itmWhDevTransit")
        '
        'cellColumnManagerRow4Column13
        '
        Me.cellColumnManagerRow4Column13.Initialize("itmWhDevReserve")
        '
        'cellColumnManagerRow4Column14
        '
        Me.cellColumnManagerRow4Column14.Initialize("itmWhDevFree")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("whName")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("whCount")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("whTransit")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("whReserve")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("whFree")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("whLocked")
        '
        'SummaryRow2
        '
        Me.SummaryRow2.CanBeCurrent = False
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2whName)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2whCount)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column1)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column11)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column12)
        Me.SummaryRow2.Cells.Add(Me.cellSummaryRow2Column13)
        Me.SummaryRow2.MinHeight = 21
        Me.SummaryRow2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow2whName
        '
        Me.cellSummaryRow2whName.Initialize("whName")
        '
        'cellSummaryRow2whCount
        '
        Me.cellSummaryRow2whCount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2whCount.Initialize("whCount")
        '
        'cellSummaryRow2Column1
        '
        Me.cellSummaryRow2Column1.FormatSpecifier = "n"
        Me.cellSummaryRow2Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2Column1.Initialize("whTransit")
        '
        'cellSummaryRow2Column11
        '
        Me.cellSummaryRow2Column11.FormatSpecifier = "n"
        Me.cellSummaryRow2Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2Column11.Initialize("whReserve")
        '
        'cellSummaryRow2Column12
        '
        Me.cellSummaryRow2Column12.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow2Column12.Initialize("whFree")
        '
        'cellSummaryRow2Column13
        '
        Me.cellSummaryRow2Column13.Initialize("whLocked")
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSearchByName, Me.ToolStripSeparator4, Me.btnPrintLabel, Me.mnuParams, Me.mnuHistory, Me.ToolStripSeparator1, Me.btnMoveTo, Me.btnInvoiceSettings, Me.btnLockUnlock, Me.ToolStripSeparator2, Me.btnCopy, Me.btnCopyArtBrand, Me.ToolStripSeparator3, Me.btnToRevision, Me.btnToAdditional})
        Me.ctxItems.Name = "ContextMenuStrip1"
        Me.ctxItems.Size = New System.Drawing.Size(226, 270)
        '
        'btnSearchByName
        '
        Me.btnSearchByName.Image = CType(resources.GetObject("btnSearchByName.Image"), System.Drawing.Image)
        Me.btnSearchByName.Name = "btnSearchByName"
        Me.btnSearchByName.Size = New System.Drawing.Size(225, 22)
        Me.btnSearchByName.Text = "Поиск в Интернет..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(222, 6)
        '
        'btnPrintLabel
        '
        Me.btnPrintLabel.Image = CType(resources.GetObject("btnPrintLabel.Image"), System.Drawing.Image)
        Me.btnPrintLabel.Name = "btnPrintLabel"
        Me.btnPrintLabel.Size = New System.Drawing.Size(225, 22)
        Me.btnPrintLabel.Text = "Печать этикетки"
        '
        'mnuParams
        '
        Me.mnuParams.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFixImage, Me.btnRegisterBarcode, Me.btnGetWeight, Me.btnSetBonuses, Me.btnSizer, Me.btnRegisterDataMatrix})
        Me.mnuParams.Name = "mnuParams"
        Me.mnuParams.Size = New System.Drawing.Size(225, 22)
        Me.mnuParams.Text = "Параметры"
        '
        'btnFixImage
        '
        Me.btnFixImage.Name = "btnFixImage"
        Me.btnFixImage.Size = New System.Drawing.Size(258, 22)
        Me.btnFixImage.Text = "Зафиксировать фотографии"
        '
        'btnRegisterBarcode
        '
        Me.btnRegisterBarcode.Image = CType(resources.GetObject("btnRegisterBarcode.Image"), System.Drawing.Image)
        Me.btnRegisterBarcode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRegisterBarcode.Name = "btnRegisterBarcode"
        Me.btnRegisterBarcode.Size = New System.Drawing.Size(258, 22)
        Me.btnRegisterBarcode.Text = "Регистрация штрих-кода"
        '
        'btnGetWeight
        '
        Me.btnGetWeight.Name = "btnGetWeight"
        Me.btnGetWeight.Size = New System.Drawing.Size(258, 22)
        Me.btnGetWeight.Text = "Взвешивание"
        '
        'btnSetBonuses
        '
        Me.btnSetBonuses.Name = "btnSetBonuses"
        Me.btnSetBonuses.Size = New System.Drawing.Size(258, 22)
        Me.btnSetBonuses.Text = "Парметры бонусной программы"
        '
        'btnSizer
        '
        Me.btnSizer.Name = "btnSizer"
        Me.btnSizer.Size = New System.Drawing.Size(258, 22)
        Me.btnSizer.Text = "Задать размеры"
        '
        'btnRegisterDataMatrix
        '
        Me.btnRegisterDataMatrix.Image = CType(resources.GetObject("btnRegisterDataMatrix.Image"), System.Drawing.Image)
        Me.btnRegisterDataMatrix.Name = "btnRegisterDataMatrix"
        Me.btnRegisterDataMatrix.Size = New System.Drawing.Size(258, 22)
        Me.btnRegisterDataMatrix.Text = "Регистрация маркировки"
        '
        'mnuHistory
        '
        Me.mnuHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnQueueHistory, Me.ToolStripSeparator5, Me.btnMovingsDevision, Me.btnMovingAll})
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Size = New System.Drawing.Size(225, 22)
        Me.mnuHistory.Text = "История"
        '
        'btnQueueHistory
        '
        Me.btnQueueHistory.Name = "btnQueueHistory"
        Me.btnQueueHistory.Size = New System.Drawing.Size(274, 22)
        Me.btnQueueHistory.Text = "История внутреннего перемещения"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(271, 6)
        '
        'btnMovingsDevision
        '
        Me.btnMovingsDevision.Name = "btnMovingsDevision"
        Me.btnMovingsDevision.Size = New System.Drawing.Size(274, 22)
        Me.btnMovingsDevision.Text = "Движения по отделу"
        '
        'btnMovingAll
        '
        Me.btnMovingAll.Name = "btnMovingAll"
        Me.btnMovingAll.Size = New System.Drawing.Size(274, 22)
        Me.btnMovingAll.Text = "Движения по сети"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(222, 6)
        '
        'btnMoveTo
        '
        Me.btnMoveTo.Name = "btnMoveTo"
        Me.btnMoveTo.Size = New System.Drawing.Size(225, 22)
        Me.btnMoveTo.Text = "Перейти в категорию"
        '
        'btnInvoiceSettings
        '
        Me.btnInvoiceSettings.Image = CType(resources.GetObject("btnInvoiceSettings.Image"), System.Drawing.Image)
        Me.btnInvoiceSettings.Name = "btnInvoiceSettings"
        Me.btnInvoiceSettings.Size = New System.Drawing.Size(225, 22)
        Me.btnInvoiceSettings.Text = "Параметры запасов"
        '
        'btnLockUnlock
        '
        Me.btnLockUnlock.Name = "btnLockUnlock"
        Me.btnLockUnlock.Size = New System.Drawing.Size(225, 22)
        Me.btnLockUnlock.Text = "<BLOCK>"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(222, 6)
        '
        'btnCopy
        '
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(225, 22)
        Me.btnCopy.Text = "Копировать..."
        '
        'btnCopyArtBrand
        '
        Me.btnCopyArtBrand.Name = "btnCopyArtBrand"
        Me.btnCopyArtBrand.Size = New System.Drawing.Size(225, 22)
        Me.btnCopyArtBrand.Text = "Артикул и бренд"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(222, 6)
        '
        'btnToRevision
        '
        Me.btnToRevision.Image = CType(resources.GetObject("btnToRevision.Image"), System.Drawing.Image)
        Me.btnToRevision.Name = "btnToRevision"
        Me.btnToRevision.Size = New System.Drawing.Size(225, 22)
        Me.btnToRevision.Text = "В ревизию..."
        '
        'btnToAdditional
        '
        Me.btnToAdditional.Name = "btnToAdditional"
        Me.btnToAdditional.Size = New System.Drawing.Size(225, 22)
        Me.btnToAdditional.Text = "Добавить как предложение"
        '
        'chkLocked
        '
        Me.chkLocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLocked.AutoSize = True
        Me.chkLocked.Location = New System.Drawing.Point(1219, 8)
        Me.chkLocked.Name = "chkLocked"
        Me.chkLocked.Size = New System.Drawing.Size(119, 17)
        Me.chkLocked.TabIndex = 1
        Me.chkLocked.Text = "Заблокированные"
        Me.chkLocked.UseVisualStyleBackColor = True
        '
        'splitMain
        '
        Me.splitMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitMain.Location = New System.Drawing.Point(3, 31)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.grdItems)
        Me.splitMain.Panel1.Controls.Add(Me.catImages)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.txtFindFolder)
        Me.splitMain.Panel2.Controls.Add(Me.treeFolder)
        Me.splitMain.Size = New System.Drawing.Size(1389, 451)
        Me.splitMain.SplitterDistance = 1200
        Me.splitMain.TabIndex = 11
        '
        'catImages
        '
        Me.catImages.AutoScroll = True
        Me.catImages.BackColor = System.Drawing.Color.White
        Me.catImages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.catImages.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.catImages.Link = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.catImages.Location = New System.Drawing.Point(0, 334)
        Me.catImages.Name = "catImages"
        Me.catImages.ObjectID = 0
        Me.catImages.ReadOnly = False
        Me.catImages.Scope = soldaro.images.client.ObjectScopes.None
        Me.catImages.SelectionMode = False
        Me.catImages.Size = New System.Drawing.Size(1200, 117)
        Me.catImages.TabIndex = 1
        '
        'txtFindFolder
        '
        Me.txtFindFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFindFolder.Location = New System.Drawing.Point(2, 4)
        Me.txtFindFolder.Name = "txtFindFolder"
        Me.txtFindFolder.Size = New System.Drawing.Size(177, 20)
        Me.txtFindFolder.TabIndex = 0
        '
        'treeFolder
        '
        Me.treeFolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeFolder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeFolder.FullRowSelect = True
        Me.treeFolder.HideSelection = False
        Me.treeFolder.Location = New System.Drawing.Point(3, 30)
        Me.treeFolder.Name = "treeFolder"
        Me.treeFolder.Size = New System.Drawing.Size(179, 418)
        Me.treeFolder.TabIndex = 1
        '
        'ctxFolder
        '
        Me.ctxFolder.Name = "ctxFolder"
        Me.ctxFolder.Size = New System.Drawing.Size(61, 4)
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(3, 6)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(339, 20)
        Me.txtSearch.TabIndex = 0
        '
        'chkFolders
        '
        Me.chkFolders.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFolders.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFolders.Image = CType(resources.GetObject("chkFolders.Image"), System.Drawing.Image)
        Me.chkFolders.Location = New System.Drawing.Point(1344, 4)
        Me.chkFolders.Name = "chkFolders"
        Me.chkFolders.Size = New System.Drawing.Size(45, 24)
        Me.chkFolders.TabIndex = 2
        Me.chkFolders.UseVisualStyleBackColor = True
        '
        'rbtNet
        '
        Me.rbtNet.AutoSize = True
        Me.rbtNet.Checked = True
        Me.rbtNet.Location = New System.Drawing.Point(348, 7)
        Me.rbtNet.Name = "rbtNet"
        Me.rbtNet.Size = New System.Drawing.Size(58, 17)
        Me.rbtNet.TabIndex = 12
        Me.rbtNet.TabStop = True
        Me.rbtNet.Text = "В сети"
        Me.rbtNet.UseVisualStyleBackColor = True
        '
        'rbtWh
        '
        Me.rbtWh.AutoSize = True
        Me.rbtWh.Location = New System.Drawing.Point(421, 7)
        Me.rbtWh.Name = "rbtWh"
        Me.rbtWh.Size = New System.Drawing.Size(113, 17)
        Me.rbtWh.TabIndex = 12
        Me.rbtWh.TabStop = True
        Me.rbtWh.Text = "В подразделении"
        Me.rbtWh.UseVisualStyleBackColor = True
        '
        'rbtDev
        '
        Me.rbtDev.AutoSize = True
        Me.rbtDev.Location = New System.Drawing.Point(546, 7)
        Me.rbtDev.Name = "rbtDev"
        Me.rbtDev.Size = New System.Drawing.Size(70, 17)
        Me.rbtDev.TabIndex = 12
        Me.rbtDev.TabStop = True
        Me.rbtDev.Text = "В отделе"
        Me.rbtDev.UseVisualStyleBackColor = True
        '
        'ctxRemoteDevision
        '
        Me.ctxRemoteDevision.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnMoveHere})
        Me.ctxRemoteDevision.Name = "ctxRemoteDevision"
        Me.ctxRemoteDevision.Size = New System.Drawing.Size(142, 26)
        '
        'btnMoveHere
        '
        Me.btnMoveHere.Image = CType(resources.GetObject("btnMoveHere.Image"), System.Drawing.Image)
        Me.btnMoveHere.Name = "btnMoveHere"
        Me.btnMoveHere.Size = New System.Drawing.Size(141, 22)
        Me.btnMoveHere.Text = "Запросить..."
        '
        'ctrlBrowserGoods
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.rbtDev)
        Me.Controls.Add(Me.rbtWh)
        Me.Controls.Add(Me.rbtNet)
        Me.Controls.Add(Me.popByShop)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.chkLocked)
        Me.Controls.Add(Me.chkFolders)
        Me.Controls.Add(Me.popWHs)
        Me.Controls.Add(Me.splitMain)
        Me.Name = "ctrlBrowserGoods"
        Me.Size = New System.Drawing.Size(1395, 485)
        CType(Me.popByShop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popByShop.ResumeLayout(False)
        CType(Me.grdShopCounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popWHs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popWHs.ResumeLayout(False)
        CType(Me.grdShops, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItems.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.Panel2.PerformLayout()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxRemoteDevision.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
