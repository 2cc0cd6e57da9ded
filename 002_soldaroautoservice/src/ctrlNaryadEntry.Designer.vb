Partial Class ctrlNaryadEntry
    Inherits System.Windows.Forms.UserControl

    'Примечание: следующая процедура является обязательной для конструктора форм Windows.Forms
    'Для ее изменения используйте конструктор форм Windows.Forms.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlNaryadEntry))
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmCode = New Xceed.Grid.Column()
        Me.itmName = New Xceed.Grid.Column()
        Me.itmTime = New Xceed.Grid.Column()
        Me.itmFixedCost = New Xceed.Grid.Column()
        Me.itmCount = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmMaterials = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmStarted = New Xceed.Grid.Column()
        Me.itmEnded = New Xceed.Grid.Column()
        Me.itmUsers = New Xceed.Grid.Column()
        Me.itmOrder = New Xceed.Grid.Column()
        Me.itmTotal = New Xceed.Grid.Column()
        Me.itmNDS = New Xceed.Grid.Column()
        Me.itmIsExtended = New Xceed.Grid.Column()
        Me.itmLock = New Xceed.Grid.Column()
        Me.itmDiscount = New Xceed.Grid.Column()
        Me.itmTvDisc = New Xceed.Grid.Column()
        Me.itmID = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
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
        Me.detailGridTemplate1 = New Xceed.Grid.DetailGrid()
        Me.tvCode = New Xceed.Grid.Column()
        Me.itmArt = New Xceed.Grid.Column()
        Me.tvName = New Xceed.Grid.Column()
        Me.tvCount = New Xceed.Grid.Column()
        Me.tvPrice = New Xceed.Grid.Column()
        Me.tvSumm = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.matDev = New Xceed.Grid.Column()
        Me.matLock = New Xceed.Grid.Column()
        Me.tvType = New Xceed.Grid.Column()
        Me.tvDiscount = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column110 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmCode = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmTime = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmFixedCost = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmMaterials = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmStarted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmEnded = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmUsers = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOrder = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmTotal = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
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
        Me.toolGoods = New System.Windows.Forms.ToolStrip()
        Me.mnuAdd = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOrders = New System.Windows.Forms.ToolStripButton()
        Me.btnDiscounts = New System.Windows.Forms.ToolStripButton()
        Me.btnSchedule = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkActive = New System.Windows.Forms.ToolStripButton()
        Me.ctxWork = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddmat = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepWorkContext = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUnDiscard = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSetWorkers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWorkBeginEnd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnRunInWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCompleteWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepWork = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDiscardBeginEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMaterial = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDeleteMaterial = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.grdEnds = New Xceed.Grid.GridControl()
        Me.endDev = New Xceed.Grid.Column()
        Me.endEnd = New Xceed.Grid.Column()
        Me.endFree = New Xceed.Grid.Column()
        Me.itmReserved = New Xceed.Grid.Column()
        Me.endTrans = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column14 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.itmBonuses = New Xceed.Grid.Column()
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell()
        Me.cellSummaryRow1Column16 = New Xceed.Grid.SummaryCell()
        Me.tvBonuses = New Xceed.Grid.Column()
        Me.cellColumnManagerRow2Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Column111 = New Xceed.Grid.DataCell()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolGoods.SuspendLayout()
        Me.ctxWork.SuspendLayout()
        Me.ctxWorkBeginEnd.SuspendLayout()
        Me.ctxMaterial.SuspendLayout()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer1.SuspendLayout()
        CType(Me.grdEnds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmTime)
        Me.grdItems.Columns.Add(Me.itmFixedCost)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmMaterials)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmStarted)
        Me.grdItems.Columns.Add(Me.itmEnded)
        Me.grdItems.Columns.Add(Me.itmUsers)
        Me.grdItems.Columns.Add(Me.itmOrder)
        Me.grdItems.Columns.Add(Me.itmTotal)
        Me.grdItems.Columns.Add(Me.itmNDS)
        Me.grdItems.Columns.Add(Me.itmIsExtended)
        Me.grdItems.Columns.Add(Me.itmLock)
        Me.grdItems.Columns.Add(Me.itmDiscount)
        Me.grdItems.Columns.Add(Me.itmTvDisc)
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmBonuses)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.detailGridTemplate1)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 25)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1014, 417)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.Visible = False
        Me.itmCode.VisibleIndex = 1
        Me.itmCode.Width = 65
        Me.itmCode.Initialize("itmCode", GetType(String))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 6
        Me.itmName.Width = 403
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmTime
        '
        Me.itmTime.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmTime.Title = "Время"
        Me.itmTime.VisibleIndex = 7
        Me.itmTime.Width = 56
        Me.itmTime.Initialize("itmTime", GetType(Double))
        '
        'itmFixedCost
        '
        Me.itmFixedCost.FormatSpecifier = "n"
        Me.itmFixedCost.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmFixedCost.Title = "Цена"
        Me.itmFixedCost.VisibleIndex = 8
        Me.itmFixedCost.Width = 85
        Me.itmFixedCost.Initialize("itmFixedCost", GetType(Double))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.ReadOnly = False
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 9
        Me.itmCount.Width = 54
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 10
        Me.itmSumm.Width = 81
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmMaterials
        '
        Me.itmMaterials.FormatSpecifier = "n"
        Me.itmMaterials.Title = "Материалов"
        Me.itmMaterials.VisibleIndex = 13
        Me.itmMaterials.Width = 79
        Me.itmMaterials.Initialize("itmMaterials", GetType(Double))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 3
        Me.itmType.Width = 83
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmStarted
        '
        Me.itmStarted.FormatSpecifier = "g"
        Me.itmStarted.Title = "Начата"
        Me.itmStarted.VisibleIndex = 18
        Me.itmStarted.Initialize("itmStarted", GetType(Date))
        '
        'itmEnded
        '
        Me.itmEnded.FormatSpecifier = "g"
        Me.itmEnded.Title = "Выполнено"
        Me.itmEnded.VisibleIndex = 19
        Me.itmEnded.Initialize("itmEnded", GetType(Date))
        '
        'itmUsers
        '
        Me.itmUsers.Title = "Исполнители"
        Me.itmUsers.VisibleIndex = 17
        Me.itmUsers.Width = 296
        Me.itmUsers.Initialize("itmUsers", GetType(String))
        '
        'itmOrder
        '
        Me.itmOrder.Title = "Этап"
        Me.itmOrder.Visible = False
        Me.itmOrder.VisibleIndex = 2
        Me.itmOrder.Initialize("itmOrder", GetType(String))
        '
        'itmTotal
        '
        Me.itmTotal.FormatSpecifier = "n"
        Me.itmTotal.Title = "Итого"
        Me.itmTotal.VisibleIndex = 15
        Me.itmTotal.Initialize("itmTotal", GetType(Double))
        '
        'itmNDS
        '
        Me.itmNDS.Title = "Налог"
        Me.itmNDS.VisibleIndex = 12
        Me.itmNDS.Width = 90
        Me.itmNDS.Initialize("itmNDS", GetType(Double))
        '
        'itmIsExtended
        '
        Me.itmIsExtended.Title = "Дополнительная"
        Me.itmIsExtended.VisibleIndex = 5
        Me.itmIsExtended.Width = 35
        Me.itmIsExtended.Initialize("itmIsExtended", GetType(String))
        '
        'itmLock
        '
        Me.itmLock.Title = "Блокировка"
        Me.itmLock.VisibleIndex = 4
        Me.itmLock.Width = 21
        Me.itmLock.Initialize("itmLock", GetType(System.Drawing.Image))
        '
        'itmDiscount
        '
        Me.itmDiscount.FormatSpecifier = "n"
        Me.itmDiscount.Title = "Скидка"
        Me.itmDiscount.VisibleIndex = 11
        Me.itmDiscount.Width = 82
        Me.itmDiscount.Initialize("itmDiscount", GetType(Double))
        '
        'itmTvDisc
        '
        Me.itmTvDisc.FormatSpecifier = "n"
        Me.itmTvDisc.Title = "Скидка"
        Me.itmTvDisc.VisibleIndex = 14
        Me.itmTvDisc.Width = 84
        Me.itmTvDisc.Initialize("itmTvDisc", GetType(Double))
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 56
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column119)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmName")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmTime")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmFixedCost")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmMaterials")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmType")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmStarted")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmEnded")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmUsers")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmOrder")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.BackColor = System.Drawing.Color.WhiteSmoke
        Me.celldataRowTemplate1Column112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column112.Initialize("itmTotal")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmNDS")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmIsExtended")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmLock")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmDiscount")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmTvDisc")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column118.Initialize("itmID")
        '
        'detailGridTemplate1
        '
        Me.detailGridTemplate1.Collapsed = True
        Me.detailGridTemplate1.Columns.Add(Me.tvCode)
        Me.detailGridTemplate1.Columns.Add(Me.itmArt)
        Me.detailGridTemplate1.Columns.Add(Me.tvName)
        Me.detailGridTemplate1.Columns.Add(Me.tvCount)
        Me.detailGridTemplate1.Columns.Add(Me.tvPrice)
        Me.detailGridTemplate1.Columns.Add(Me.tvSumm)
        Me.detailGridTemplate1.Columns.Add(Me.itmClient)
        Me.detailGridTemplate1.Columns.Add(Me.matDev)
        Me.detailGridTemplate1.Columns.Add(Me.matLock)
        Me.detailGridTemplate1.Columns.Add(Me.tvType)
        Me.detailGridTemplate1.Columns.Add(Me.tvDiscount)
        Me.detailGridTemplate1.Columns.Add(Me.tvBonuses)
        Me.detailGridTemplate1.DataRowTemplate = Me.dataRowTemplate2
        Me.detailGridTemplate1.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'tvCode
        '
        Me.tvCode.Title = "Код"
        Me.tvCode.VisibleIndex = 3
        Me.tvCode.Width = 65
        Me.tvCode.Initialize("tvCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 4
        Me.itmArt.Width = 109
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'tvName
        '
        Me.tvName.Title = "Наименование"
        Me.tvName.VisibleIndex = 6
        Me.tvName.Width = 308
        Me.tvName.Initialize("tvName", GetType(String))
        '
        'tvCount
        '
        Me.tvCount.FormatSpecifier = "n"
        Me.tvCount.ReadOnly = False
        Me.tvCount.Title = "Кол-во"
        Me.tvCount.VisibleIndex = 7
        Me.tvCount.Width = 56
        Me.tvCount.Initialize("tvCount", GetType(Double))
        '
        'tvPrice
        '
        Me.tvPrice.FormatSpecifier = "n"
        Me.tvPrice.ReadOnly = False
        Me.tvPrice.Title = "Цена"
        Me.tvPrice.VisibleIndex = 8
        Me.tvPrice.Width = 87
        Me.tvPrice.Initialize("tvPrice", GetType(Double))
        '
        'tvSumm
        '
        Me.tvSumm.FormatSpecifier = "n"
        Me.tvSumm.Title = "Сумма"
        Me.tvSumm.VisibleIndex = 10
        Me.tvSumm.Initialize("tvSumm", GetType(Double))
        '
        'itmClient
        '
        Me.itmClient.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.itmClient.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmClient.Title = "Клиентский"
        Me.itmClient.VisibleIndex = 5
        Me.itmClient.Width = 45
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'matDev
        '
        Me.matDev.Title = "Отдел"
        Me.matDev.VisibleIndex = 0
        Me.matDev.Width = 129
        Me.matDev.Initialize("matDev", GetType(String))
        '
        'matLock
        '
        Me.matLock.Title = "Блокировка"
        Me.matLock.VisibleIndex = 1
        Me.matLock.Width = 21
        Me.matLock.Initialize("matLock", GetType(System.Drawing.Image))
        '
        'tvType
        '
        Me.tvType.Title = "Тип"
        Me.tvType.VisibleIndex = 2
        Me.tvType.Initialize("tvType", GetType(String))
        '
        'tvDiscount
        '
        Me.tvDiscount.FormatSpecifier = "n"
        Me.tvDiscount.Title = "Скидка"
        Me.tvDiscount.VisibleIndex = 9
        Me.tvDiscount.Width = 80
        Me.tvDiscount.Initialize("tvDiscount", GetType(Double))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column17)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column18)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column19)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column110)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column111)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("tvCode")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("itmArt")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("tvName")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("tvCount")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("tvPrice")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate2Column15.Initialize("tvSumm")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("itmClient")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("matDev")
        '
        'celldataRowTemplate2Column18
        '
        Me.celldataRowTemplate2Column18.Initialize("matLock")
        '
        'celldataRowTemplate2Column19
        '
        Me.celldataRowTemplate2Column19.Initialize("tvType")
        '
        'celldataRowTemplate2Column110
        '
        Me.celldataRowTemplate2Column110.Initialize("tvDiscount")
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
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column18)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column19)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column110)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column111)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("tvCode")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("itmArt")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("tvName")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("tvCount")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("tvPrice")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("tvSumm")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("itmClient")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("matDev")
        '
        'cellColumnManagerRow2Column18
        '
        Me.cellColumnManagerRow2Column18.Initialize("matLock")
        '
        'cellColumnManagerRow2Column19
        '
        Me.cellColumnManagerRow2Column19.Initialize("tvType")
        '
        'cellColumnManagerRow2Column110
        '
        Me.cellColumnManagerRow2Column110.Initialize("tvDiscount")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmTime)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmFixedCost)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMaterials)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmStarted)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmEnded)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmUsers)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOrder)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmTotal)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column16)
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'cellSummaryRow1itmCode
        '
        Me.cellSummaryRow1itmCode.Initialize("itmCode")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmTime
        '
        Me.cellSummaryRow1itmTime.Initialize("itmTime")
        '
        'cellSummaryRow1itmFixedCost
        '
        Me.cellSummaryRow1itmFixedCost.Initialize("itmFixedCost")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1itmMaterials
        '
        Me.cellSummaryRow1itmMaterials.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmMaterials.Initialize("itmMaterials")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1itmStarted
        '
        Me.cellSummaryRow1itmStarted.Initialize("itmStarted")
        '
        'cellSummaryRow1itmEnded
        '
        Me.cellSummaryRow1itmEnded.Initialize("itmEnded")
        '
        'cellSummaryRow1itmUsers
        '
        Me.cellSummaryRow1itmUsers.Initialize("itmUsers")
        '
        'cellSummaryRow1itmOrder
        '
        Me.cellSummaryRow1itmOrder.Initialize("itmOrder")
        '
        'cellSummaryRow1itmTotal
        '
        Me.cellSummaryRow1itmTotal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cellSummaryRow1itmTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cellSummaryRow1itmTotal.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmTotal.Initialize("itmTotal")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column1.Initialize("itmNDS")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmIsExtended")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmLock")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column13.Initialize("itmDiscount")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column14.Initialize("itmTvDisc")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Initialize("itmID")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        Me.GroupByRow1.Visible = False
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column119)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmName")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmTime")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmFixedCost")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmMaterials")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmType")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmStarted")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmEnded")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmUsers")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmOrder")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmTotal")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmNDS")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmIsExtended")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmLock")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmDiscount")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmTvDisc")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmID")
        '
        'toolGoods
        '
        Me.toolGoods.Enabled = False
        Me.toolGoods.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.btnDelete, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnOrders, Me.btnDiscounts, Me.btnSchedule, Me.ToolStripSeparator3, Me.chkActive})
        Me.toolGoods.Location = New System.Drawing.Point(0, 0)
        Me.toolGoods.Name = "toolGoods"
        Me.toolGoods.Size = New System.Drawing.Size(1014, 25)
        Me.toolGoods.TabIndex = 3
        Me.toolGoods.Text = "ToolStrip2"
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(88, 22)
        Me.mnuAdd.Text = "Добавить"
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
        'btnOrders
        '
        Me.btnOrders.Image = CType(resources.GetObject("btnOrders.Image"), System.Drawing.Image)
        Me.btnOrders.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOrders.Name = "btnOrders"
        Me.btnOrders.Size = New System.Drawing.Size(96, 22)
        Me.btnOrders.Text = "Этапы работ"
        '
        'btnDiscounts
        '
        Me.btnDiscounts.Image = CType(resources.GetObject("btnDiscounts.Image"), System.Drawing.Image)
        Me.btnDiscounts.Name = "btnDiscounts"
        Me.btnDiscounts.Size = New System.Drawing.Size(67, 22)
        Me.btnDiscounts.Text = "Скидки"
        '
        'btnSchedule
        '
        Me.btnSchedule.Enabled = False
        Me.btnSchedule.Image = CType(resources.GetObject("btnSchedule.Image"), System.Drawing.Image)
        Me.btnSchedule.Name = "btnSchedule"
        Me.btnSchedule.Size = New System.Drawing.Size(111, 22)
        Me.btnSchedule.Text = "Запланировать"
        Me.btnSchedule.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'chkActive
        '
        Me.chkActive.Checked = True
        Me.chkActive.CheckOnClick = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(124, 22)
        Me.chkActive.Text = "Скрыть отмененные"
        '
        'ctxWork
        '
        Me.ctxWork.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddmat, Me.sepWorkContext, Me.btnUnDiscard, Me.btnSetWorkers})
        Me.ctxWork.Name = "ctxWork"
        Me.ctxWork.Size = New System.Drawing.Size(219, 76)
        '
        'mnuAddmat
        '
        Me.mnuAddmat.Name = "mnuAddmat"
        Me.mnuAddmat.Size = New System.Drawing.Size(218, 22)
        Me.mnuAddmat.Text = "Добавить материалы..."
        '
        'sepWorkContext
        '
        Me.sepWorkContext.Name = "sepWorkContext"
        Me.sepWorkContext.Size = New System.Drawing.Size(215, 6)
        Me.sepWorkContext.Visible = False
        '
        'btnUnDiscard
        '
        Me.btnUnDiscard.Image = CType(resources.GetObject("btnUnDiscard.Image"), System.Drawing.Image)
        Me.btnUnDiscard.Name = "btnUnDiscard"
        Me.btnUnDiscard.Size = New System.Drawing.Size(218, 22)
        Me.btnUnDiscard.Text = "Вернуть работу"
        '
        'btnSetWorkers
        '
        Me.btnSetWorkers.Name = "btnSetWorkers"
        Me.btnSetWorkers.Size = New System.Drawing.Size(218, 22)
        Me.btnSetWorkers.Text = "Установить исполнителей"
        '
        'ctxWorkBeginEnd
        '
        Me.ctxWorkBeginEnd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRunInWork, Me.btnCompleteWork, Me.sepWork, Me.btnClose, Me.btnDiscardBeginEnd})
        Me.ctxWorkBeginEnd.Name = "ctxWorkBeginEnd"
        Me.ctxWorkBeginEnd.Size = New System.Drawing.Size(333, 98)
        '
        'btnRunInWork
        '
        Me.btnRunInWork.Image = CType(resources.GetObject("btnRunInWork.Image"), System.Drawing.Image)
        Me.btnRunInWork.Name = "btnRunInWork"
        Me.btnRunInWork.Size = New System.Drawing.Size(332, 22)
        Me.btnRunInWork.Text = "Начать выполнение работы"
        '
        'btnCompleteWork
        '
        Me.btnCompleteWork.Image = CType(resources.GetObject("btnCompleteWork.Image"), System.Drawing.Image)
        Me.btnCompleteWork.Name = "btnCompleteWork"
        Me.btnCompleteWork.Size = New System.Drawing.Size(332, 22)
        Me.btnCompleteWork.Text = "Завершить выполнение работы"
        '
        'sepWork
        '
        Me.sepWork.Name = "sepWork"
        Me.sepWork.Size = New System.Drawing.Size(329, 6)
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(332, 22)
        Me.btnClose.Text = "Пометить как выполненные"
        '
        'btnDiscardBeginEnd
        '
        Me.btnDiscardBeginEnd.Name = "btnDiscardBeginEnd"
        Me.btnDiscardBeginEnd.Size = New System.Drawing.Size(332, 22)
        Me.btnDiscardBeginEnd.Text = "Убрать пометки о начале и выполнении работ"
        '
        'ctxMaterial
        '
        Me.ctxMaterial.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDeleteMaterial})
        Me.ctxMaterial.Name = "ctxMaterial"
        Me.ctxMaterial.Size = New System.Drawing.Size(175, 26)
        '
        'btnDeleteMaterial
        '
        Me.btnDeleteMaterial.Image = CType(resources.GetObject("btnDeleteMaterial.Image"), System.Drawing.Image)
        Me.btnDeleteMaterial.Name = "btnDeleteMaterial"
        Me.btnDeleteMaterial.Size = New System.Drawing.Size(174, 22)
        Me.btnDeleteMaterial.Text = "Удалить материал"
        '
        'PopupControlContainer1
        '
        Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer1.Controls.Add(Me.grdEnds)
        Me.PopupControlContainer1.Location = New System.Drawing.Point(365, 246)
        Me.PopupControlContainer1.Name = "PopupControlContainer1"
        Me.PopupControlContainer1.Padding = New System.Windows.Forms.Padding(3)
        Me.PopupControlContainer1.Size = New System.Drawing.Size(440, 141)
        Me.PopupControlContainer1.TabIndex = 4
        Me.PopupControlContainer1.Visible = False
        '
        'grdEnds
        '
        Me.grdEnds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdEnds.Columns.Add(Me.endDev)
        Me.grdEnds.Columns.Add(Me.endEnd)
        Me.grdEnds.Columns.Add(Me.endFree)
        Me.grdEnds.Columns.Add(Me.itmReserved)
        Me.grdEnds.Columns.Add(Me.endTrans)
        Me.grdEnds.DataRowTemplate = Me.dataRowTemplate3
        Me.grdEnds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEnds.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.grdEnds.GridLineColor = System.Drawing.Color.LightGray
        Me.grdEnds.Location = New System.Drawing.Point(3, 3)
        Me.grdEnds.Name = "grdEnds"
        Me.grdEnds.ReadOnly = True
        Me.grdEnds.RowSelectorPane.Visible = False
        Me.grdEnds.Size = New System.Drawing.Size(434, 135)
        Me.grdEnds.TabIndex = 0
        '
        'endDev
        '
        Me.endDev.Title = "Отдел"
        Me.endDev.VisibleIndex = 0
        Me.endDev.Width = 150
        Me.endDev.Initialize("endDev", GetType(String))
        '
        'endEnd
        '
        Me.endEnd.FormatSpecifier = "n"
        Me.endEnd.Title = "Остаток"
        Me.endEnd.VisibleIndex = 2
        Me.endEnd.Width = 65
        Me.endEnd.Initialize("endEnd", GetType(Double))
        '
        'endFree
        '
        Me.endFree.FormatSpecifier = "n"
        Me.endFree.Title = "Свободно"
        Me.endFree.VisibleIndex = 1
        Me.endFree.Width = 65
        Me.endFree.Initialize("endFree", GetType(Double))
        '
        'itmReserved
        '
        Me.itmReserved.FormatSpecifier = "n"
        Me.itmReserved.Title = "Резерв"
        Me.itmReserved.VisibleIndex = 3
        Me.itmReserved.Width = 65
        Me.itmReserved.Initialize("itmReserved", GetType(Double))
        '
        'endTrans
        '
        Me.endTrans.FormatSpecifier = "n"
        Me.endTrans.Title = "Транзит"
        Me.endTrans.VisibleIndex = 4
        Me.endTrans.Width = 65
        Me.endTrans.Initialize("endTrans", GetType(Double))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column11)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column12)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column13)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Column14)
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Top
        '
        'celldataRowTemplate3Column1
        '
        Me.celldataRowTemplate3Column1.Initialize("endDev")
        '
        'celldataRowTemplate3Column11
        '
        Me.celldataRowTemplate3Column11.ForeColor = System.Drawing.Color.DimGray
        Me.celldataRowTemplate3Column11.Initialize("endEnd")
        '
        'celldataRowTemplate3Column12
        '
        Me.celldataRowTemplate3Column12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate3Column12.Initialize("endFree")
        '
        'celldataRowTemplate3Column13
        '
        Me.celldataRowTemplate3Column13.ForeColor = System.Drawing.Color.DimGray
        Me.celldataRowTemplate3Column13.Initialize("itmReserved")
        '
        'celldataRowTemplate3Column14
        '
        Me.celldataRowTemplate3Column14.Initialize("endTrans")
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
        Me.cellColumnManagerRow3Column1.Initialize("endDev")
        '
        'cellColumnManagerRow3Column11
        '
        Me.cellColumnManagerRow3Column11.Initialize("endEnd")
        '
        'cellColumnManagerRow3Column12
        '
        Me.cellColumnManagerRow3Column12.Initialize("endFree")
        '
        'cellColumnManagerRow3Column13
        '
        Me.cellColumnManagerRow3Column13.Initialize("itmReserved")
        '
        'cellColumnManagerRow3Column14
        '
        Me.cellColumnManagerRow3Column14.Initialize("endTrans")
        '
        'itmBonuses
        '
        Me.itmBonuses.Title = "Бонусы"
        Me.itmBonuses.VisibleIndex = 16
        Me.itmBonuses.Width = 60
        Me.itmBonuses.Initialize("itmBonuses", GetType(Integer))
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmBonuses")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.ForeColor = System.Drawing.Color.RoyalBlue
        Me.celldataRowTemplate1Column119.Initialize("itmBonuses")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column16.Initialize("itmBonuses")
        '
        'tvBonuses
        '
        Me.tvBonuses.Title = "Бонусы"
        Me.tvBonuses.VisibleIndex = 11
        Me.tvBonuses.Width = 60
        Me.tvBonuses.Initialize("tvBonuses", GetType(Integer))
        '
        'cellColumnManagerRow2Column111
        '
        Me.cellColumnManagerRow2Column111.Initialize("tvBonuses")
        '
        'celldataRowTemplate2Column111
        '
        Me.celldataRowTemplate2Column111.ForeColor = System.Drawing.Color.RoyalBlue
        Me.celldataRowTemplate2Column111.Initialize("tvBonuses")
        '
        'ctrlNaryadEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PopupControlContainer1)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolGoods)
        Me.Name = "ctrlNaryadEntry"
        Me.Size = New System.Drawing.Size(1014, 442)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailGridTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolGoods.ResumeLayout(False)
        Me.toolGoods.PerformLayout()
        Me.ctxWork.ResumeLayout(False)
        Me.ctxWorkBeginEnd.ResumeLayout(False)
        Me.ctxMaterial.ResumeLayout(False)
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer1.ResumeLayout(False)
        CType(Me.grdEnds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
