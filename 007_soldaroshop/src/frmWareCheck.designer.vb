Partial Class frmWareCheck
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareCheck))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAdd = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnManualBrowse = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddAny = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrintLabel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnReady = New System.Windows.Forms.ToolStripButton
        Me.btnUnReady = New System.Windows.Forms.ToolStripButton
        Me.btnClosePacket = New System.Windows.Forms.ToolStripButton
        Me.btnUnClosePacket = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDocuments = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnCheckList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrintReturnLabels = New System.Windows.Forms.ToolStripMenuItem
        Me.btnCompleteResults = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSource = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox
        Me.btnSearch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.chkDiffs = New System.Windows.Forms.ToolStripButton
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmCode = New Xceed.Grid.Column
        Me.itmType = New Xceed.Grid.Column
        Me.itmName = New Xceed.Grid.Column
        Me.itmCount = New Xceed.Grid.Column
        Me.itmCounted = New Xceed.Grid.Column
        Me.itmAdd = New Xceed.Grid.Column
        Me.itmComment = New Xceed.Grid.Column
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmEnd = New Xceed.Grid.Column
        Me.itmArt = New Xceed.Grid.Column
        Me.itmPrice = New Xceed.Grid.Column
        Me.itmToReturn = New Xceed.Grid.Column
        Me.itmBK = New Xceed.Grid.Column
        Me.itmAction = New Xceed.Grid.Column
        Me.itmIsLarge = New Xceed.Grid.Column
        Me.itmIsGlass = New Xceed.Grid.Column
        Me.itmWeight = New Xceed.Grid.Column
        Me.itmVolume = New Xceed.Grid.Column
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
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.btnHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSearchInternet = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.btnBarcodeLink = New System.Windows.Forms.ToolStripMenuItem
        Me.btnWeight = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSizer = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tapList = New System.Windows.Forms.TabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.CtrlCheckWMSLinks1 = New soldaro.shop.ctrlCheckWMSLinks
        Me.tapHistory = New System.Windows.Forms.TabPage
        Me.grdHistory = New Xceed.Grid.GridControl
        Me.hisID = New Xceed.Grid.Column
        Me.hisCode = New Xceed.Grid.Column
        Me.hisName = New Xceed.Grid.Column
        Me.hisMode = New Xceed.Grid.Column
        Me.hisCount = New Xceed.Grid.Column
        Me.hisAuthor = New Xceed.Grid.Column
        Me.hisData = New Xceed.Grid.Column
        Me.hisComputer = New Xceed.Grid.Column
        Me.hisDate = New Xceed.Grid.Column
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column17 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column18 = New Xceed.Grid.DataCell
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column17 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column18 = New Xceed.Grid.ColumnManagerCell
        Me.catImages = New soldaro.images.client.GaleryControl
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxItem.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tapList.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.tapHistory.SuspendLayout()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnAdd, Me.btnPrintLabel, Me.ToolStripSeparator5, Me.btnReady, Me.btnUnReady, Me.btnClosePacket, Me.btnUnClosePacket, Me.ToolStripSeparator4, Me.mnuDocuments, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch, Me.ToolStripSeparator2, Me.chkDiffs})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1120, 25)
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
        'btnAdd
        '
        Me.btnAdd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnManualBrowse, Me.btnAddAny})
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(88, 22)
        Me.btnAdd.Text = "Добавить"
        Me.btnAdd.ToolTipText = "Добавить позицию вручную"
        '
        'btnManualBrowse
        '
        Me.btnManualBrowse.Name = "btnManualBrowse"
        Me.btnManualBrowse.Size = New System.Drawing.Size(211, 22)
        Me.btnManualBrowse.Text = "Из номенклатуры"
        '
        'btnAddAny
        '
        Me.btnAddAny.Name = "btnAddAny"
        Me.btnAddAny.Size = New System.Drawing.Size(211, 22)
        Me.btnAddAny.Text = "Произвольную позицию"
        '
        'btnPrintLabel
        '
        Me.btnPrintLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrintLabel.Image = CType(resources.GetObject("btnPrintLabel.Image"), System.Drawing.Image)
        Me.btnPrintLabel.Name = "btnPrintLabel"
        Me.btnPrintLabel.Size = New System.Drawing.Size(23, 22)
        Me.btnPrintLabel.Text = "Печать этикетки"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnReady
        '
        Me.btnReady.Image = CType(resources.GetObject("btnReady.Image"), System.Drawing.Image)
        Me.btnReady.Name = "btnReady"
        Me.btnReady.Size = New System.Drawing.Size(65, 22)
        Me.btnReady.Text = "Готово"
        Me.btnReady.ToolTipText = "Установить отметку о завершении проверки"
        '
        'btnUnReady
        '
        Me.btnUnReady.Image = CType(resources.GetObject("btnUnReady.Image"), System.Drawing.Image)
        Me.btnUnReady.Name = "btnUnReady"
        Me.btnUnReady.Size = New System.Drawing.Size(71, 22)
        Me.btnUnReady.Text = "Вернуть"
        Me.btnUnReady.ToolTipText = "Вернуть пакет на проверку"
        '
        'btnClosePacket
        '
        Me.btnClosePacket.Image = CType(resources.GetObject("btnClosePacket.Image"), System.Drawing.Image)
        Me.btnClosePacket.Name = "btnClosePacket"
        Me.btnClosePacket.Size = New System.Drawing.Size(106, 22)
        Me.btnClosePacket.Text = "Закрыть пакет"
        '
        'btnUnClosePacket
        '
        Me.btnUnClosePacket.Image = CType(resources.GetObject("btnUnClosePacket.Image"), System.Drawing.Image)
        Me.btnUnClosePacket.Name = "btnUnClosePacket"
        Me.btnUnClosePacket.Size = New System.Drawing.Size(107, 22)
        Me.btnUnClosePacket.Text = "Открыть пакет"
        Me.btnUnClosePacket.ToolTipText = "Отменить результаты проверки"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'mnuDocuments
        '
        Me.mnuDocuments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCheckList, Me.ToolStripSeparator7, Me.btnPrintReturnLabels, Me.btnCompleteResults, Me.ToolStripSeparator8, Me.btnSource})
        Me.mnuDocuments.Image = CType(resources.GetObject("mnuDocuments.Image"), System.Drawing.Image)
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(99, 22)
        Me.mnuDocuments.Text = "Документы"
        '
        'btnCheckList
        '
        Me.btnCheckList.Name = "btnCheckList"
        Me.btnCheckList.Size = New System.Drawing.Size(227, 22)
        Me.btnCheckList.Text = "Лист проверки"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(224, 6)
        '
        'btnPrintReturnLabels
        '
        Me.btnPrintReturnLabels.Name = "btnPrintReturnLabels"
        Me.btnPrintReturnLabels.Size = New System.Drawing.Size(227, 22)
        Me.btnPrintReturnLabels.Text = "Сопроводительные ярлыки"
        '
        'btnCompleteResults
        '
        Me.btnCompleteResults.Name = "btnCompleteResults"
        Me.btnCompleteResults.Size = New System.Drawing.Size(227, 22)
        Me.btnCompleteResults.Text = "Отчет по результатам"
        Me.btnCompleteResults.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(224, 6)
        '
        'btnSource
        '
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(227, 22)
        Me.btnSource.Text = "Исходный документ"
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
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'chkDiffs
        '
        Me.chkDiffs.Checked = True
        Me.chkDiffs.CheckOnClick = True
        Me.chkDiffs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDiffs.Name = "chkDiffs"
        Me.chkDiffs.Size = New System.Drawing.Size(83, 22)
        Me.chkDiffs.Text = "Расхождения"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmCounted)
        Me.grdItems.Columns.Add(Me.itmAdd)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmEnd)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmToReturn)
        Me.grdItems.Columns.Add(Me.itmBK)
        Me.grdItems.Columns.Add(Me.itmAction)
        Me.grdItems.Columns.Add(Me.itmIsLarge)
        Me.grdItems.Columns.Add(Me.itmIsGlass)
        Me.grdItems.Columns.Add(Me.itmWeight)
        Me.grdItems.Columns.Add(Me.itmVolume)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBackColor = System.Drawing.Color.Khaki
        Me.grdItems.ErrorBehaviors = CType(384, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.ErrorForeColor = System.Drawing.Color.Black
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(3, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1106, 471)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        Me.grdItems.ValueMember = "itmCode"
        '
        'itmCode
        '
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 0
        Me.itmCode.Width = 65
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 1
        Me.itmType.Width = 101
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmName
        '
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 5
        Me.itmName.Width = 374
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmCount
        '
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.NullText = "Нет"
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 12
        Me.itmCount.Width = 60
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmCounted
        '
        Me.itmCounted.FormatSpecifier = "n"
        Me.itmCounted.Title = "Необходимо"
        Me.itmCounted.VisibleIndex = 13
        Me.itmCounted.Width = 73
        Me.itmCounted.Initialize("itmCounted", GetType(Double))
        '
        'itmAdd
        '
        Me.itmAdd.FormatSpecifier = "n"
        Me.itmAdd.ReadOnly = False
        Me.itmAdd.Title = "Добавить"
        Me.itmAdd.VisibleIndex = 14
        Me.itmAdd.Width = 54
        Me.itmAdd.Initialize("itmAdd", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.ReadOnly = False
        Me.itmComment.Title = "Комментировать"
        Me.itmComment.VisibleIndex = 16
        Me.itmComment.Width = 234
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 2
        Me.itmDevision.Width = 104
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmEnd
        '
        Me.itmEnd.Title = "Остаток"
        Me.itmEnd.VisibleIndex = 7
        Me.itmEnd.Width = 52
        Me.itmEnd.Initialize("itmEnd", GetType(Double))
        '
        'itmArt
        '
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 4
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.Title = "Цена"
        Me.itmPrice.VisibleIndex = 6
        Me.itmPrice.Width = 77
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmToReturn
        '
        Me.itmToReturn.ReadOnly = False
        Me.itmToReturn.Title = "К возврату"
        Me.itmToReturn.VisibleIndex = 15
        Me.itmToReturn.Width = 65
        Me.itmToReturn.Initialize("itmToReturn", GetType(Double))
        '
        'itmBK
        '
        Me.itmBK.CanBeGrouped = False
        Me.itmBK.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmBK.Title = "Штрих-код"
        Me.itmBK.VisibleIndex = 3
        Me.itmBK.Width = 29
        Me.itmBK.Initialize("itmBK", GetType(System.Drawing.Image))
        '
        'itmAction
        '
        Me.itmAction.Title = "Действие"
        Me.itmAction.VisibleIndex = 17
        Me.itmAction.Width = 144
        Me.itmAction.Initialize("itmAction", GetType(String))
        '
        'itmIsLarge
        '
        Me.itmIsLarge.Title = "Крупногабарит"
        Me.itmIsLarge.VisibleIndex = 8
        Me.itmIsLarge.Width = 21
        Me.itmIsLarge.Initialize("itmIsLarge", GetType(System.Drawing.Image))
        '
        'itmIsGlass
        '
        Me.itmIsGlass.Title = "Хрупкий"
        Me.itmIsGlass.VisibleIndex = 9
        Me.itmIsGlass.Width = 21
        Me.itmIsGlass.Initialize("itmIsGlass", GetType(System.Drawing.Image))
        '
        'itmWeight
        '
        Me.itmWeight.Title = "Вес, кг."
        Me.itmWeight.VisibleIndex = 10
        Me.itmWeight.Width = 58
        Me.itmWeight.Initialize("itmWeight", GetType(Double))
        '
        'itmVolume
        '
        Me.itmVolume.Title = "Объем, м3"
        Me.itmVolume.VisibleIndex = 11
        Me.itmVolume.Width = 60
        Me.itmVolume.Initialize("itmVolume", GetType(Double))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.ReadOnly = True
        Me.dataRowTemplate1.RowSelector.Visible = False
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmCode")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmType")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmName")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmCount")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmCounted")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmAdd")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmComment")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.ForeColor = System.Drawing.Color.Gray
        Me.celldataRowTemplate1Column18.Initialize("itmEnd")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmArt")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmToReturn")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmBK")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.WordWrap = False
        Me.celldataRowTemplate1Column113.Initialize("itmAction")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmIsLarge")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmIsGlass")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmWeight")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmVolume")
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
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmType")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmName")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmCounted")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmAdd")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmEnd")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmToReturn")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmBK")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmAction")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmIsLarge")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmIsGlass")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmWeight")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmVolume")
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDelete, Me.btnHistory, Me.ToolStripSeparator6, Me.btnSearchInternet, Me.ToolStripSeparator9, Me.btnBarcodeLink, Me.btnWeight, Me.btnSizer})
        Me.ctxItem.Name = "ctxManualed"
        Me.ctxItem.Size = New System.Drawing.Size(212, 148)
        '
        'btnDelete
        '
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(211, 22)
        Me.btnDelete.Text = "Удалить из проверки"
        '
        'btnHistory
        '
        Me.btnHistory.Image = CType(resources.GetObject("btnHistory.Image"), System.Drawing.Image)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(211, 22)
        Me.btnHistory.Text = "Показать историю..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(208, 6)
        '
        'btnSearchInternet
        '
        Me.btnSearchInternet.Image = CType(resources.GetObject("btnSearchInternet.Image"), System.Drawing.Image)
        Me.btnSearchInternet.Name = "btnSearchInternet"
        Me.btnSearchInternet.Size = New System.Drawing.Size(211, 22)
        Me.btnSearchInternet.Text = "Поиск в Интернет"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(208, 6)
        '
        'btnBarcodeLink
        '
        Me.btnBarcodeLink.Image = CType(resources.GetObject("btnBarcodeLink.Image"), System.Drawing.Image)
        Me.btnBarcodeLink.Name = "btnBarcodeLink"
        Me.btnBarcodeLink.Size = New System.Drawing.Size(211, 22)
        Me.btnBarcodeLink.Text = "Регистрация штрих-кода"
        '
        'btnWeight
        '
        Me.btnWeight.Image = CType(resources.GetObject("btnWeight.Image"), System.Drawing.Image)
        Me.btnWeight.Name = "btnWeight"
        Me.btnWeight.Size = New System.Drawing.Size(211, 22)
        Me.btnWeight.Text = "Взвешивание"
        '
        'btnSizer
        '
        Me.btnSizer.Image = CType(resources.GetObject("btnSizer.Image"), System.Drawing.Image)
        Me.btnSizer.Name = "btnSizer"
        Me.btnSizer.Size = New System.Drawing.Size(211, 22)
        Me.btnSizer.Text = "Здаать размеры"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tapList)
        Me.TabControl1.Controls.Add(Me.tapHistory)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1120, 640)
        Me.TabControl1.TabIndex = 4
        '
        'tapList
        '
        Me.tapList.Controls.Add(Me.grdItems)
        Me.tapList.Controls.Add(Me.SplitContainerControl1)
        Me.tapList.Location = New System.Drawing.Point(4, 22)
        Me.tapList.Name = "tapList"
        Me.tapList.Padding = New System.Windows.Forms.Padding(3)
        Me.tapList.Size = New System.Drawing.Size(1112, 614)
        Me.tapList.TabIndex = 0
        Me.tapList.Text = "Пакет"
        Me.tapList.UseVisualStyleBackColor = True
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 474)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CtrlCheckWMSLinks1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.catImages)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1106, 137)
        Me.SplitContainerControl1.SplitterPosition = 566
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'CtrlCheckWMSLinks1
        '
        Me.CtrlCheckWMSLinks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlCheckWMSLinks1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlCheckWMSLinks1.Name = "CtrlCheckWMSLinks1"
        Me.CtrlCheckWMSLinks1.Size = New System.Drawing.Size(566, 137)
        Me.CtrlCheckWMSLinks1.TabIndex = 0
        '
        'tapHistory
        '
        Me.tapHistory.Controls.Add(Me.grdHistory)
        Me.tapHistory.Location = New System.Drawing.Point(4, 22)
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tapHistory.Size = New System.Drawing.Size(1112, 614)
        Me.tapHistory.TabIndex = 1
        Me.tapHistory.Text = "Журнал"
        Me.tapHistory.UseVisualStyleBackColor = True
        '
        'grdHistory
        '
        Me.grdHistory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdHistory.Columns.Add(Me.hisID)
        Me.grdHistory.Columns.Add(Me.hisCode)
        Me.grdHistory.Columns.Add(Me.hisName)
        Me.grdHistory.Columns.Add(Me.hisMode)
        Me.grdHistory.Columns.Add(Me.hisCount)
        Me.grdHistory.Columns.Add(Me.hisAuthor)
        Me.grdHistory.Columns.Add(Me.hisData)
        Me.grdHistory.Columns.Add(Me.hisComputer)
        Me.grdHistory.Columns.Add(Me.hisDate)
        Me.grdHistory.DataRowTemplate = Me.dataRowTemplate2
        Me.grdHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdHistory.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdHistory.GridLineColor = System.Drawing.Color.LightGray
        Me.grdHistory.Location = New System.Drawing.Point(3, 3)
        Me.grdHistory.Name = "grdHistory"
        Me.grdHistory.ReadOnly = True
        Me.grdHistory.RowSelectorPane.Visible = False
        Me.grdHistory.Size = New System.Drawing.Size(1106, 608)
        Me.grdHistory.TabIndex = 0
        Me.grdHistory.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'hisID
        '
        Me.hisID.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisID.Title = "Рег. №"
        Me.hisID.VisibleIndex = 0
        Me.hisID.Width = 75
        Me.hisID.Initialize("hisID", GetType(Integer))
        '
        'hisCode
        '
        Me.hisCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisCode.Title = "Код"
        Me.hisCode.VisibleIndex = 1
        Me.hisCode.Width = 78
        Me.hisCode.Initialize("hisCode", GetType(Integer))
        '
        'hisName
        '
        Me.hisName.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisName.Title = "Наименование"
        Me.hisName.VisibleIndex = 3
        Me.hisName.Width = 438
        Me.hisName.Initialize("hisName", GetType(String))
        '
        'hisMode
        '
        Me.hisMode.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisMode.Title = "Вид"
        Me.hisMode.VisibleIndex = 4
        Me.hisMode.Width = 89
        Me.hisMode.Initialize("hisMode", GetType(String))
        '
        'hisCount
        '
        Me.hisCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisCount.Title = "Кол-во"
        Me.hisCount.VisibleIndex = 2
        Me.hisCount.Width = 78
        Me.hisCount.Initialize("hisCount", GetType(Double))
        '
        'hisAuthor
        '
        Me.hisAuthor.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisAuthor.Title = "Автор"
        Me.hisAuthor.VisibleIndex = 6
        Me.hisAuthor.Initialize("hisAuthor", GetType(String))
        '
        'hisData
        '
        Me.hisData.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisData.Title = "Дополнительно"
        Me.hisData.VisibleIndex = 5
        Me.hisData.Initialize("hisData", GetType(String))
        '
        'hisComputer
        '
        Me.hisComputer.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisComputer.Title = "Компьютер"
        Me.hisComputer.VisibleIndex = 7
        Me.hisComputer.Initialize("hisComputer", GetType(String))
        '
        'hisDate
        '
        Me.hisDate.FormatSpecifier = "g"
        Me.hisDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.hisDate.Title = "Дата, время"
        Me.hisDate.VisibleIndex = 8
        Me.hisDate.Initialize("hisDate", GetType(Date))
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
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column18)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("hisID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("hisCode")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("hisName")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("hisMode")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("hisCount")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("hisAuthor")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("hisData")
        '
        'celldataRowTemplate2Column17
        '
        Me.celldataRowTemplate2Column17.Initialize("hisComputer")
        '
        'celldataRowTemplate2Column18
        '
        Me.celldataRowTemplate2Column18.Initialize("hisDate")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("hisID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("hisCode")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("hisName")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("hisMode")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("hisCount")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("hisAuthor")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("hisData")
        '
        'cellColumnManagerRow2Column17
        '
        Me.cellColumnManagerRow2Column17.Initialize("hisComputer")
        '
        'cellColumnManagerRow2Column18
        '
        Me.cellColumnManagerRow2Column18.Initialize("hisDate")
        '
        'catImages
        '
        Me.catImages.AutoScroll = True
        Me.catImages.BackColor = System.Drawing.Color.White
        Me.catImages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.catImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catImages.Link = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.catImages.Location = New System.Drawing.Point(0, 0)
        Me.catImages.Name = "catImages"
        Me.catImages.ObjectID = 0
        Me.catImages.ReadOnly = True
        Me.catImages.Scope = 0
        Me.catImages.SelectionMode = False
        Me.catImages.Size = New System.Drawing.Size(530, 137)
        Me.catImages.TabIndex = 4
        '
        'frmWareCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1126, 671)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmWareCheck"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Проверка"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxItem.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tapList.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.tapHistory.ResumeLayout(False)
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
