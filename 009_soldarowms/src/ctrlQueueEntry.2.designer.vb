Partial Class ctrlQueueEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlQueueEntry))
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmSource = New Xceed.Grid.Column
        Me.itmCode = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmWHSrc = New Xceed.Grid.Column
        Me.itmWHDest = New Xceed.Grid.Column
        Me.itmCount = New Xceed.Grid.Column
        Me.itmWeight = New Xceed.Grid.Column
        Me.itmVolume = New Xceed.Grid.Column
        Me.itmLarge = New Xceed.Grid.Column
        Me.itmLock = New Xceed.Grid.Column
        Me.itmMust = New Xceed.Grid.Column
        Me.itmCollected = New Xceed.Grid.Column
        Me.itmSum = New Xceed.Grid.Column
        Me.itmStatus = New Xceed.Grid.Column
        Me.itmInStatus = New Xceed.Grid.Column
        Me.itmDstDev = New Xceed.Grid.Column
        Me.itmSrcDev = New Xceed.Grid.Column
        Me.itmArt = New Xceed.Grid.Column
        Me.itmBrand = New Xceed.Grid.Column
        Me.itmStatusAuthor = New Xceed.Grid.Column
        Me.itmDesc = New Xceed.Grid.Column
        Me.itmEnd = New Xceed.Grid.Column
        Me.itmTransitTo = New Xceed.Grid.Column
        Me.itmDate = New Xceed.Grid.Column
        Me.inWork = New Xceed.Grid.Column
        Me.itmFlag = New Xceed.Grid.Column
        Me.itmStatusDate = New Xceed.Grid.Column
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column120 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column121 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column122 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column123 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column124 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column125 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column126 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column127 = New Xceed.Grid.DataCell
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmSource = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmCode = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmName = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmWHSrc = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmWHDest = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmCount = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmWeight = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmVolume = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmLarge = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmLock = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1itmMust = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column16 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column17 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column18 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column19 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column110 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column111 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column112 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column113 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column114 = New Xceed.Grid.SummaryCell
        Me.cellSummaryRow1Column115 = New Xceed.Grid.SummaryCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column120 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column121 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column122 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column123 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column124 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column125 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column126 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column127 = New Xceed.Grid.ColumnManagerCell
        Me.toolOutbound = New System.Windows.Forms.ToolStrip
        Me.btnToCollect = New System.Windows.Forms.ToolStripButton
        Me.btnCollected = New System.Windows.Forms.ToolStripButton
        Me.btnTransfered = New System.Windows.Forms.ToolStripButton
        Me.btnUnload = New System.Windows.Forms.ToolStripButton
        Me.btnRun = New System.Windows.Forms.ToolStripButton
        Me.btnPrintUnloadList = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnPrint1 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrint2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnReset = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDiscard = New System.Windows.Forms.ToolStripButton
        Me.toolInbound = New System.Windows.Forms.ToolStrip
        Me.btnUnloaded = New System.Windows.Forms.ToolStripButton
        Me.btnReturn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDiscard2 = New System.Windows.Forms.ToolStripButton
        Me.ctxItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSplit = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrintlabel = New System.Windows.Forms.ToolStripMenuItem
        Me.btnOnePerGood = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCountPerGood = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnShowPlaces = New System.Windows.Forms.ToolStripMenuItem
        Me.btnMovings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnShowDoc = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrintDoc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFlag = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNormal = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDelay = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPause = New System.Windows.Forms.ToolStripMenuItem
        Me.catImages = New soldaro.images.client.GaleryControl
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolOutbound.SuspendLayout()
        Me.toolInbound.SuspendLayout()
        Me.ctxItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmSource)
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmWHSrc)
        Me.grdItems.Columns.Add(Me.itmWHDest)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmWeight)
        Me.grdItems.Columns.Add(Me.itmVolume)
        Me.grdItems.Columns.Add(Me.itmLarge)
        Me.grdItems.Columns.Add(Me.itmLock)
        Me.grdItems.Columns.Add(Me.itmMust)
        Me.grdItems.Columns.Add(Me.itmCollected)
        Me.grdItems.Columns.Add(Me.itmSum)
        Me.grdItems.Columns.Add(Me.itmStatus)
        Me.grdItems.Columns.Add(Me.itmInStatus)
        Me.grdItems.Columns.Add(Me.itmDstDev)
        Me.grdItems.Columns.Add(Me.itmSrcDev)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmBrand)
        Me.grdItems.Columns.Add(Me.itmStatusAuthor)
        Me.grdItems.Columns.Add(Me.itmDesc)
        Me.grdItems.Columns.Add(Me.itmEnd)
        Me.grdItems.Columns.Add(Me.itmTransitTo)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.inWork)
        Me.grdItems.Columns.Add(Me.itmFlag)
        Me.grdItems.Columns.Add(Me.itmStatusDate)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 50)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1186, 470)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 27
        Me.itmID.Width = 55
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmSource
        '
        Me.itmSource.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmSource.Title = "Источник"
        Me.itmSource.VisibleIndex = 0
        Me.itmSource.Initialize("itmSource", GetType(String))
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 7
        Me.itmCode.Width = 73
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmName
        '
        Me.itmName.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 10
        Me.itmName.Width = 423
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmWHSrc
        '
        Me.itmWHSrc.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWHSrc.Title = "Отправитель"
        Me.itmWHSrc.VisibleIndex = 18
        Me.itmWHSrc.Width = 124
        Me.itmWHSrc.Initialize("itmWHSrc", GetType(String))
        '
        'itmWHDest
        '
        Me.itmWHDest.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWHDest.Title = "Получатель"
        Me.itmWHDest.VisibleIndex = 20
        Me.itmWHDest.Width = 119
        Me.itmWHDest.Initialize("itmWHDest", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 12
        Me.itmCount.Width = 61
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmWeight
        '
        Me.itmWeight.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmWeight.Title = "Вес, кг."
        Me.itmWeight.VisibleIndex = 15
        Me.itmWeight.Width = 51
        Me.itmWeight.Initialize("itmWeight", GetType(Double))
        '
        'itmVolume
        '
        Me.itmVolume.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmVolume.Title = "Объем, м3"
        Me.itmVolume.VisibleIndex = 16
        Me.itmVolume.Width = 57
        Me.itmVolume.Initialize("itmVolume", GetType(Double))
        '
        'itmLarge
        '
        Me.itmLarge.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmLarge.Title = "Крупногабаритный"
        Me.itmLarge.VisibleIndex = 17
        Me.itmLarge.Width = 44
        Me.itmLarge.Initialize("itmLarge", GetType(String))
        '
        'itmLock
        '
        Me.itmLock.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmLock.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmLock.Title = "Заблокировано"
        Me.itmLock.VisibleIndex = 4
        Me.itmLock.Width = 21
        Me.itmLock.Initialize("itmLock", GetType(System.Drawing.Image))
        '
        'itmMust
        '
        Me.itmMust.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmMust.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmMust.Title = "Срочно"
        Me.itmMust.VisibleIndex = 5
        Me.itmMust.Width = 21
        Me.itmMust.Initialize("itmMust", GetType(System.Drawing.Image))
        '
        'itmCollected
        '
        Me.itmCollected.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmCollected.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmCollected.Title = "Собрано"
        Me.itmCollected.Visible = False
        Me.itmCollected.VisibleIndex = 6
        Me.itmCollected.Width = 21
        Me.itmCollected.Initialize("itmCollected", GetType(System.Drawing.Image))
        '
        'itmSum
        '
        Me.itmSum.FormatSpecifier = "n"
        Me.itmSum.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmSum.Title = "Сумма"
        Me.itmSum.VisibleIndex = 14
        Me.itmSum.Initialize("itmSum", GetType(Double))
        '
        'itmStatus
        '
        Me.itmStatus.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmStatus.Title = "Статус"
        Me.itmStatus.VisibleIndex = 22
        Me.itmStatus.Width = 131
        Me.itmStatus.Initialize("itmStatus", GetType(String))
        '
        'itmInStatus
        '
        Me.itmInStatus.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmInStatus.Title = "В статусе, дн."
        Me.itmInStatus.VisibleIndex = 25
        Me.itmInStatus.Width = 38
        Me.itmInStatus.Initialize("itmInStatus", GetType(Double))
        '
        'itmDstDev
        '
        Me.itmDstDev.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDstDev.Title = "Отдел получателя"
        Me.itmDstDev.VisibleIndex = 21
        Me.itmDstDev.Initialize("itmDstDev", GetType(String))
        '
        'itmSrcDev
        '
        Me.itmSrcDev.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmSrcDev.Title = "Отдел отправитель"
        Me.itmSrcDev.VisibleIndex = 19
        Me.itmSrcDev.Width = 102
        Me.itmSrcDev.Initialize("itmSrcDev", GetType(String))
        '
        'itmArt
        '
        Me.itmArt.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 8
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmBrand
        '
        Me.itmBrand.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmBrand.Title = "Производитель"
        Me.itmBrand.VisibleIndex = 9
        Me.itmBrand.Initialize("itmBrand", GetType(String))
        '
        'itmStatusAuthor
        '
        Me.itmStatusAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmStatusAuthor.Title = "Автор статуса"
        Me.itmStatusAuthor.VisibleIndex = 26
        Me.itmStatusAuthor.Initialize("itmStatusAuthor", GetType(String))
        '
        'itmDesc
        '
        Me.itmDesc.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmDesc.Title = "Описание"
        Me.itmDesc.VisibleIndex = 24
        Me.itmDesc.Initialize("itmDesc", GetType(String))
        '
        'itmEnd
        '
        Me.itmEnd.Title = "Остаток"
        Me.itmEnd.Visible = False
        Me.itmEnd.VisibleIndex = 13
        Me.itmEnd.Width = 57
        Me.itmEnd.Initialize("itmEnd", GetType(Double))
        '
        'itmTransitTo
        '
        Me.itmTransitTo.Title = "Транзит на"
        Me.itmTransitTo.VisibleIndex = 11
        Me.itmTransitTo.Initialize("itmTransitTo", GetType(String))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'inWork
        '
        Me.inWork.Title = "В работе, дн."
        Me.inWork.VisibleIndex = 3
        Me.inWork.Width = 49
        Me.inWork.Initialize("inWork", GetType(Double))
        '
        'itmFlag
        '
        Me.itmFlag.Title = "Статус работы"
        Me.itmFlag.VisibleIndex = 2
        Me.itmFlag.Width = 21
        Me.itmFlag.Initialize("itmFlag", GetType(System.Drawing.Image))
        '
        'itmStatusDate
        '
        Me.itmStatusDate.FormatSpecifier = "g"
        Me.itmStatusDate.Title = "Дата статуса"
        Me.itmStatusDate.VisibleIndex = 23
        Me.itmStatusDate.Initialize("itmStatusDate", GetType(Date))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column119)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column120)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column121)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column122)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column123)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column124)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column125)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column126)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column127)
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
        Me.celldataRowTemplate1Column11.Initialize("itmSource")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmCode")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmName")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmWHSrc")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmWHDest")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmCount")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmWeight")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmVolume")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmLarge")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmLock")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmMust")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmCollected")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmSum")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmStatus")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmInStatus")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmDstDev")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmSrcDev")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmArt")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("itmBrand")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmStatusAuthor")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmDesc")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmEnd")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmTransitTo")
        '
        'celldataRowTemplate1Column124
        '
        Me.celldataRowTemplate1Column124.Initialize("itmDate")
        '
        'celldataRowTemplate1Column125
        '
        Me.celldataRowTemplate1Column125.Initialize("inWork")
        '
        'celldataRowTemplate1Column126
        '
        Me.celldataRowTemplate1Column126.Initialize("itmFlag")
        '
        'celldataRowTemplate1Column127
        '
        Me.celldataRowTemplate1Column127.Initialize("itmStatusDate")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSource)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWHSrc)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWHDest)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmWeight)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmVolume)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmLarge)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmLock)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMust)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column13)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column14)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column15)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column16)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column17)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column18)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column19)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column110)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column111)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column112)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column113)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column114)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column115)
        Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmSource
        '
        Me.cellSummaryRow1itmSource.Initialize("itmSource")
        '
        'cellSummaryRow1itmCode
        '
        Me.cellSummaryRow1itmCode.Initialize("itmCode")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.StatFunction = Xceed.Grid.StatFunction.Count
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmWHSrc
        '
        Me.cellSummaryRow1itmWHSrc.Initialize("itmWHSrc")
        '
        'cellSummaryRow1itmWHDest
        '
        Me.cellSummaryRow1itmWHDest.Initialize("itmWHDest")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmWeight
        '
        Me.cellSummaryRow1itmWeight.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmWeight.Initialize("itmWeight")
        '
        'cellSummaryRow1itmVolume
        '
        Me.cellSummaryRow1itmVolume.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmVolume.Initialize("itmVolume")
        '
        'cellSummaryRow1itmLarge
        '
        Me.cellSummaryRow1itmLarge.Initialize("itmLarge")
        '
        'cellSummaryRow1itmLock
        '
        Me.cellSummaryRow1itmLock.Initialize("itmLock")
        '
        'cellSummaryRow1itmMust
        '
        Me.cellSummaryRow1itmMust.Initialize("itmMust")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmCollected")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column11.Initialize("itmSum")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmStatus")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("itmInStatus")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmDstDev")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Initialize("itmSrcDev")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.Initialize("itmArt")
        '
        'cellSummaryRow1Column17
        '
        Me.cellSummaryRow1Column17.Initialize("itmBrand")
        '
        'cellSummaryRow1Column18
        '
        Me.cellSummaryRow1Column18.Initialize("itmStatusAuthor")
        '
        'cellSummaryRow1Column19
        '
        Me.cellSummaryRow1Column19.Initialize("itmDesc")
        '
        'cellSummaryRow1Column110
        '
        Me.cellSummaryRow1Column110.Initialize("itmEnd")
        '
        'cellSummaryRow1Column111
        '
        Me.cellSummaryRow1Column111.Initialize("itmTransitTo")
        '
        'cellSummaryRow1Column112
        '
        Me.cellSummaryRow1Column112.Initialize("itmDate")
        '
        'cellSummaryRow1Column113
        '
        Me.cellSummaryRow1Column113.Initialize("inWork")
        '
        'cellSummaryRow1Column114
        '
        Me.cellSummaryRow1Column114.Initialize("itmFlag")
        '
        'cellSummaryRow1Column115
        '
        Me.cellSummaryRow1Column115.Initialize("itmStatusDate")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column119)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column120)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column121)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column122)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column123)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column124)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column125)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column126)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column127)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmSource")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmName")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmWHSrc")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmWHDest")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmWeight")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmVolume")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmLarge")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmLock")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmMust")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmCollected")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmSum")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmStatus")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmInStatus")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmDstDev")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmSrcDev")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmBrand")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmStatusAuthor")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmDesc")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmEnd")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmTransitTo")
        '
        'cellColumnManagerRow1Column124
        '
        Me.cellColumnManagerRow1Column124.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column125
        '
        Me.cellColumnManagerRow1Column125.Initialize("inWork")
        '
        'cellColumnManagerRow1Column126
        '
        Me.cellColumnManagerRow1Column126.Initialize("itmFlag")
        '
        'cellColumnManagerRow1Column127
        '
        Me.cellColumnManagerRow1Column127.Initialize("itmStatusDate")
        '
        'toolOutbound
        '
        Me.toolOutbound.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnToCollect, Me.btnCollected, Me.btnTransfered, Me.btnUnload, Me.btnRun, Me.btnPrintUnloadList, Me.ToolStripSeparator2, Me.btnReset, Me.ToolStripSeparator4, Me.btnDiscard})
        Me.toolOutbound.Location = New System.Drawing.Point(0, 0)
        Me.toolOutbound.Name = "toolOutbound"
        Me.toolOutbound.Size = New System.Drawing.Size(1186, 25)
        Me.toolOutbound.TabIndex = 1
        Me.toolOutbound.Text = "ToolStrip1"
        '
        'btnToCollect
        '
        Me.btnToCollect.Image = CType(resources.GetObject("btnToCollect.Image"), System.Drawing.Image)
        Me.btnToCollect.Name = "btnToCollect"
        Me.btnToCollect.Size = New System.Drawing.Size(84, 22)
        Me.btnToCollect.Text = "На сборку"
        '
        'btnCollected
        '
        Me.btnCollected.Image = CType(resources.GetObject("btnCollected.Image"), System.Drawing.Image)
        Me.btnCollected.Name = "btnCollected"
        Me.btnCollected.Size = New System.Drawing.Size(76, 22)
        Me.btnCollected.Text = "Собрано"
        '
        'btnTransfered
        '
        Me.btnTransfered.Image = CType(resources.GetObject("btnTransfered.Image"), System.Drawing.Image)
        Me.btnTransfered.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTransfered.Name = "btnTransfered"
        Me.btnTransfered.Size = New System.Drawing.Size(90, 22)
        Me.btnTransfered.Text = "Погружено"
        '
        'btnUnload
        '
        Me.btnUnload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUnload.Name = "btnUnload"
        Me.btnUnload.Size = New System.Drawing.Size(68, 22)
        Me.btnUnload.Text = "Выгрузить"
        '
        'btnRun
        '
        Me.btnRun.Image = CType(resources.GetObject("btnRun.Image"), System.Drawing.Image)
        Me.btnRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(140, 22)
        Me.btnRun.Text = "Завершить погрузку"
        '
        'btnPrintUnloadList
        '
        Me.btnPrintUnloadList.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrint1, Me.btnPrint2})
        Me.btnPrintUnloadList.Image = CType(resources.GetObject("btnPrintUnloadList.Image"), System.Drawing.Image)
        Me.btnPrintUnloadList.Name = "btnPrintUnloadList"
        Me.btnPrintUnloadList.Size = New System.Drawing.Size(75, 22)
        Me.btnPrintUnloadList.Text = "Печать"
        '
        'btnPrint1
        '
        Me.btnPrint1.Name = "btnPrint1"
        Me.btnPrint1.Size = New System.Drawing.Size(167, 22)
        Me.btnPrint1.Text = "По товару"
        '
        'btnPrint2
        '
        Me.btnPrint2.Name = "btnPrint2"
        Me.btnPrint2.Size = New System.Drawing.Size(167, 22)
        Me.btnPrint2.Text = "По размещению"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnReset
        '
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(136, 22)
        Me.btnReset.Text = "В начальный статус"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnDiscard
        '
        Me.btnDiscard.Image = CType(resources.GetObject("btnDiscard.Image"), System.Drawing.Image)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(146, 22)
        Me.btnDiscard.Text = "Аннулировать задачи"
        '
        'toolInbound
        '
        Me.toolInbound.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUnloaded, Me.btnReturn, Me.ToolStripSeparator5, Me.btnDiscard2})
        Me.toolInbound.Location = New System.Drawing.Point(0, 25)
        Me.toolInbound.Name = "toolInbound"
        Me.toolInbound.Size = New System.Drawing.Size(1186, 25)
        Me.toolInbound.TabIndex = 2
        Me.toolInbound.Text = "ToolStrip2"
        '
        'btnUnloaded
        '
        Me.btnUnloaded.Image = CType(resources.GetObject("btnUnloaded.Image"), System.Drawing.Image)
        Me.btnUnloaded.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUnloaded.Name = "btnUnloaded"
        Me.btnUnloaded.Size = New System.Drawing.Size(83, 22)
        Me.btnUnloaded.Text = "Получено"
        '
        'btnReturn
        '
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(71, 22)
        Me.btnReturn.Text = "Вернуть"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnDiscard2
        '
        Me.btnDiscard2.Image = CType(resources.GetObject("btnDiscard2.Image"), System.Drawing.Image)
        Me.btnDiscard2.Name = "btnDiscard2"
        Me.btnDiscard2.Size = New System.Drawing.Size(146, 22)
        Me.btnDiscard2.Text = "Аннулировать задачи"
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSplit, Me.btnPrintlabel, Me.ToolStripSeparator3, Me.btnShowPlaces, Me.btnMovings, Me.ToolStripSeparator1, Me.btnShowDoc, Me.btnPrintDoc, Me.mnuFlag})
        Me.ctxItems.Name = "ctxItems"
        Me.ctxItems.Size = New System.Drawing.Size(261, 170)
        '
        'btnSplit
        '
        Me.btnSplit.Image = CType(resources.GetObject("btnSplit.Image"), System.Drawing.Image)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(260, 22)
        Me.btnSplit.Text = "Разделить"
        '
        'btnPrintlabel
        '
        Me.btnPrintlabel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOnePerGood, Me.btnCountPerGood})
        Me.btnPrintlabel.Name = "btnPrintlabel"
        Me.btnPrintlabel.Size = New System.Drawing.Size(260, 22)
        Me.btnPrintlabel.Text = "Печать этикеток"
        '
        'btnOnePerGood
        '
        Me.btnOnePerGood.Name = "btnOnePerGood"
        Me.btnOnePerGood.Size = New System.Drawing.Size(260, 22)
        Me.btnOnePerGood.Text = "По одной каждого наименования"
        '
        'btnCountPerGood
        '
        Me.btnCountPerGood.Name = "btnCountPerGood"
        Me.btnCountPerGood.Size = New System.Drawing.Size(260, 22)
        Me.btnCountPerGood.Text = "По количеству"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(257, 6)
        '
        'btnShowPlaces
        '
        Me.btnShowPlaces.Name = "btnShowPlaces"
        Me.btnShowPlaces.Size = New System.Drawing.Size(260, 22)
        Me.btnShowPlaces.Text = "Показать места хранения"
        '
        'btnMovings
        '
        Me.btnMovings.Name = "btnMovings"
        Me.btnMovings.Size = New System.Drawing.Size(260, 22)
        Me.btnMovings.Text = "Движения по сети"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(257, 6)
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(260, 22)
        Me.btnShowDoc.Text = "Показать документ перемещения"
        '
        'btnPrintDoc
        '
        Me.btnPrintDoc.Name = "btnPrintDoc"
        Me.btnPrintDoc.Size = New System.Drawing.Size(260, 22)
        Me.btnPrintDoc.Text = "Печать документов"
        '
        'mnuFlag
        '
        Me.mnuFlag.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNormal, Me.btnDelay, Me.btnPause})
        Me.mnuFlag.Name = "mnuFlag"
        Me.mnuFlag.Size = New System.Drawing.Size(260, 22)
        Me.mnuFlag.Text = "Оценка обработки"
        '
        'btnNormal
        '
        Me.btnNormal.Name = "btnNormal"
        Me.btnNormal.Size = New System.Drawing.Size(167, 22)
        Me.btnNormal.Tag = "0"
        Me.btnNormal.Text = "Норма"
        '
        'btnDelay
        '
        Me.btnDelay.Name = "btnDelay"
        Me.btnDelay.Size = New System.Drawing.Size(167, 22)
        Me.btnDelay.Tag = "1"
        Me.btnDelay.Text = "Задержка"
        '
        'btnPause
        '
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(167, 22)
        Me.btnPause.Tag = "2"
        Me.btnPause.Text = "Приостановлена"
        '
        'catImages
        '
        Me.catImages.AutoScroll = True
        Me.catImages.BackColor = System.Drawing.Color.White
        Me.catImages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.catImages.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.catImages.Link = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.catImages.Location = New System.Drawing.Point(0, 520)
        Me.catImages.Name = "catImages"
        Me.catImages.ObjectID = 0
        Me.catImages.ReadOnly = False
        Me.catImages.Scope = 0
        Me.catImages.SelectionMode = False
        Me.catImages.Size = New System.Drawing.Size(1186, 102)
        Me.catImages.TabIndex = 4
        '
        'ctrlQueueEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.toolInbound)
        Me.Controls.Add(Me.toolOutbound)
        Me.Controls.Add(Me.catImages)
        Me.Name = "ctrlQueueEntry"
        Me.Size = New System.Drawing.Size(1186, 622)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolOutbound.ResumeLayout(False)
        Me.toolOutbound.PerformLayout()
        Me.toolInbound.ResumeLayout(False)
        Me.toolInbound.PerformLayout()
        Me.ctxItems.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
