Partial Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New Global.System.ComponentModel.Container()
        Dim resources As Global.System.ComponentModel.ComponentResourceManager = New Global.System.ComponentModel.ComponentResourceManager(GetType(frmOrder))
        Me.toolPrimary = New Global.System.Windows.Forms.ToolStrip()
        Me.btnClose = New Global.System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.mnuPay = New Global.System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPayCheck = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnPays = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnComplete = New Global.System.Windows.Forms.ToolStripButton()
        Me.btnUncomplete = New Global.System.Windows.Forms.ToolStripButton()
        Me.btnReserve = New Global.System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New Global.System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRemoteSales = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.sepDocumentts = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnDocuments = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnCheckCopy = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnCopySlip = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnInclude = New Global.System.Windows.Forms.ToolStripButton()
        Me.lblIncluded = New Global.System.Windows.Forms.ToolStripLabel()
        Me.btnIncludeTo = New Global.System.Windows.Forms.ToolStripButton()
        Me.btnRemoveFromInclude = New Global.System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnProtect = New Global.System.Windows.Forms.ToolStripButton()
        Me.btnUnProtect = New Global.System.Windows.Forms.ToolStripButton()
        Me.txtComment = New Global.System.Windows.Forms.TextBox()
        Me.lblCardBalance = New Global.DevExpress.XtraEditors.LabelControl()
        Me.lnkCard = New Global.System.Windows.Forms.LinkLabel()
        Me.Label4 = New Global.System.Windows.Forms.Label()
        Me.lnkCar = New Global.System.Windows.Forms.LinkLabel()
        Me.lnkCarSelect = New Global.System.Windows.Forms.LinkLabel()
        Me.Label1 = New Global.System.Windows.Forms.Label()
        Me.CtrlClientCheckStatus2 = New Global.soldaro.shop.ctrlClientCheckStatus()
        Me.CtrlClientCheckStatus1 = New Global.soldaro.shop.ctrlClientCheckStatus()
        Me.lnkChangeContract = New Global.System.Windows.Forms.LinkLabel()
        Me.lblContractEx = New Global.DevExpress.XtraEditors.LabelControl()
        Me.lnkPayer = New Global.System.Windows.Forms.LinkLabel()
        Me.lnkGetter = New Global.System.Windows.Forms.LinkLabel()
        Me.lnkDogovor = New Global.System.Windows.Forms.LinkLabel()
        Me.lnkChangeGetter = New Global.System.Windows.Forms.LinkLabel()
        Me.lnkChangePayer = New Global.System.Windows.Forms.LinkLabel()
        Me.calApplyTo = New Global.System.Windows.Forms.DateTimePicker()
        Me.calDate = New Global.System.Windows.Forms.DateTimePicker()
        Me.lblCreated = New Global.System.Windows.Forms.Label()
        Me.lblCreatedLabel = New Global.System.Windows.Forms.Label()
        Me.Label2 = New Global.System.Windows.Forms.Label()
        Me.lblNumber = New Global.System.Windows.Forms.Label()
        Me.grdItems = New Global.Xceed.Grid.GridControl()
        Me.itmCode = New Global.Xceed.Grid.Column()
        Me.itmArt = New Global.Xceed.Grid.Column()
        Me.itmName = New Global.Xceed.Grid.Column()
        Me.itmPrice = New Global.Xceed.Grid.Column()
        Me.itmCount = New Global.Xceed.Grid.Column()
        Me.itmSumm = New Global.Xceed.Grid.Column()
        Me.itmPayPrice = New Global.Xceed.Grid.Column()
        Me.itmComment = New Global.Xceed.Grid.Column()
        Me.itmSerial = New Global.Xceed.Grid.Column()
        Me.itmNalog = New Global.Xceed.Grid.Column()
        Me.itmDisc = New Global.Xceed.Grid.Column()
        Me.itmSummLow = New Global.Xceed.Grid.Column()
        Me.itmSummAdd = New Global.Xceed.Grid.Column()
        Me.itmEd = New Global.Xceed.Grid.Column()
        Me.itmReserved = New Global.Xceed.Grid.Column()
        Me.itmEnds = New Global.Xceed.Grid.Column()
        Me.itmTransit = New Global.Xceed.Grid.Column()
        Me.itmType = New Global.Xceed.Grid.Column()
        Me.itmDiscount = New Global.Xceed.Grid.Column()
        Me.itmLowPrice = New Global.Xceed.Grid.Column()
        Me.itmBonus = New Global.Xceed.Grid.Column()
        Me.itmIsMarked = New Global.Xceed.Grid.Column()
        Me.tvBrand = New Global.Xceed.Grid.Column()
        Me.dataRow = New Global.Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column11 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn1 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn11 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn12 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn13 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn14 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn15 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn16 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn17 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn18 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn19 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn110 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn111 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn112 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn113 = New Global.Xceed.Grid.DataCell()
        Me.celldataRowColumn114 = New Global.Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Global.Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmCode = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmArt = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmName = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmPrice = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCount = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column16 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column17 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column18 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column19 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column110 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column111 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column112 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column113 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column114 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column115 = New Global.Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column116 = New Global.Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Global.Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Global.Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column11 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column1 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column119 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column120 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column121 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column122 = New Global.Xceed.Grid.ColumnManagerCell()
        Me.errProv = New Global.System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctxDogovor = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnPrintContract = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnUploadSigned = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowPerRealisation = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowMovings = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnCreatePKO = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnDefCont = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ctxItems = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnReturn = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnReclamationCreate = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnCopyText = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCarSwitch = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCarClear = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnChangeCar = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCar = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCarOpen = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.tabBottom = New Global.DevExpress.XtraTab.XtraTabControl()
        Me.tapEntry = New Global.DevExpress.XtraTab.XtraTabPage()
        Me.barDockControlLeft = New Global.DevExpress.XtraBars.BarDockControl()
        Me.barOrderEntry = New Global.DevExpress.XtraBars.BarManager(Me.components)
        Me.toolOrderEntry = New Global.DevExpress.XtraBars.Bar()
        Me.mnuAdd = New Global.DevExpress.XtraBars.BarSubItem()
        Me.btnDelete = New Global.DevExpress.XtraBars.BarButtonItem()
        Me.btnRefresh = New Global.DevExpress.XtraBars.BarButtonItem()
        Me.mnuAddDiscounts = New Global.DevExpress.XtraBars.BarButtonItem()
        Me.mnuDiscounts = New Global.DevExpress.XtraBars.PopupMenu(Me.components)
        Me.chkShowInvisivle = New Global.DevExpress.XtraBars.BarCheckItem()
        Me.btnActualizePrices = New Global.DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New Global.DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New Global.DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New Global.DevExpress.XtraBars.BarDockControl()
        Me.tapExtra = New Global.DevExpress.XtraTab.XtraTabPage()
        Me.tapQuickService = New Global.DevExpress.XtraTab.XtraTabPage()
        Me.CtrlRealisationQuickService1 = New Global.soldaro.shop.ctrlRealisationQuickService()
        Me.tapHistory = New Global.DevExpress.XtraTab.XtraTabPage()
        Me.ctxCard = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCashBack = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnActiveOrders = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnDropCard = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New Global.System.Windows.Forms.ToolStripSeparator()
        Me.btnHistory = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCarSelect = New Global.System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSelectAllCar = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.btnSelectTradeinCar = New Global.System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRow, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProv, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxDogovor.SuspendLayout()
        Me.ctxItems.SuspendLayout()
        Me.ctxCarSwitch.SuspendLayout()
        Me.ctxCar.SuspendLayout()
        CType(Me.tabBottom, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBottom.SuspendLayout()
        Me.tapEntry.SuspendLayout()
        CType(Me.barOrderEntry, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuDiscounts, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapExtra.SuspendLayout()
        Me.tapQuickService.SuspendLayout()
        Me.ctxCard.SuspendLayout()
        Me.ctxCarSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator11, Me.mnuPay, Me.ToolStripSeparator1, Me.btnComplete, Me.btnUncomplete, Me.btnReserve, Me.ToolStripSeparator3, Me.mnuPrint, Me.ToolStripSeparator6, Me.btnInclude, Me.lblIncluded, Me.btnIncludeTo, Me.btnRemoveFromInclude, Me.ToolStripSeparator10, Me.btnProtect, Me.btnUnProtect})
        Me.toolPrimary.Location = New Global.System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New Global.System.Drawing.Size(1307, 25)
        Me.toolPrimary.TabIndex = 0
        Me.toolPrimary.Text = "ToolStrip1"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New Global.System.Drawing.Size(57, 22)
        Me.btnClose.Text = "Закрыть"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New Global.System.Drawing.Size(6, 25)
        '
        'mnuPay
        '
        Me.mnuPay.DropDownItems.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnPayCheck, Me.btnPays, Me.ToolStripSeparator15})
        Me.mnuPay.Image = CType(resources.GetObject("mnuPay.Image"), Global.System.Drawing.Image)
        Me.mnuPay.Name = "mnuPay"
        Me.mnuPay.Size = New Global.System.Drawing.Size(76, 22)
        Me.mnuPay.Text = "Оплата"
        '
        'btnPayCheck
        '
        Me.btnPayCheck.Name = "btnPayCheck"
        Me.btnPayCheck.Size = New Global.System.Drawing.Size(160, 22)
        Me.btnPayCheck.Text = "Чек для оплаты"
        '
        'btnPays
        '
        Me.btnPays.Name = "btnPays"
        Me.btnPays.Size = New Global.System.Drawing.Size(160, 22)
        Me.btnPays.Text = "Платежи"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New Global.System.Drawing.Size(157, 6)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New Global.System.Drawing.Size(6, 25)
        '
        'btnComplete
        '
        Me.btnComplete.Image = CType(resources.GetObject("btnComplete.Image"), Global.System.Drawing.Image)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New Global.System.Drawing.Size(80, 22)
        Me.btnComplete.Text = "Провести"
        '
        'btnUncomplete
        '
        Me.btnUncomplete.Image = CType(resources.GetObject("btnUncomplete.Image"), Global.System.Drawing.Image)
        Me.btnUncomplete.Name = "btnUncomplete"
        Me.btnUncomplete.Size = New Global.System.Drawing.Size(136, 22)
        Me.btnUncomplete.Text = "Снять с проведения"
        '
        'btnReserve
        '
        Me.btnReserve.Image = CType(resources.GetObject("btnReserve.Image"), Global.System.Drawing.Image)
        Me.btnReserve.Name = "btnReserve"
        Me.btnReserve.Size = New Global.System.Drawing.Size(117, 22)
        Me.btnReserve.Text = "Резервирование"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New Global.System.Drawing.Size(6, 25)
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnRemoteSales, Me.sepDocumentts, Me.btnDocuments, Me.ToolStripSeparator12, Me.btnCheckCopy, Me.btnCopySlip})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), Global.System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New Global.System.Drawing.Size(99, 22)
        Me.mnuPrint.Text = "Документы"
        '
        'btnRemoteSales
        '
        Me.btnRemoteSales.Image = CType(resources.GetObject("btnRemoteSales.Image"), Global.System.Drawing.Image)
        Me.btnRemoteSales.Name = "btnRemoteSales"
        Me.btnRemoteSales.Size = New Global.System.Drawing.Size(340, 22)
        Me.btnRemoteSales.Text = "Накладная для выдачи в других подразделениях"
        '
        'sepDocumentts
        '
        Me.sepDocumentts.Name = "sepDocumentts"
        Me.sepDocumentts.Size = New Global.System.Drawing.Size(337, 6)
        '
        'btnDocuments
        '
        Me.btnDocuments.Image = CType(resources.GetObject("btnDocuments.Image"), Global.System.Drawing.Image)
        Me.btnDocuments.Name = "btnDocuments"
        Me.btnDocuments.Size = New Global.System.Drawing.Size(340, 22)
        Me.btnDocuments.Text = "Документы..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New Global.System.Drawing.Size(337, 6)
        '
        'btnCheckCopy
        '
        Me.btnCheckCopy.Name = "btnCheckCopy"
        Me.btnCheckCopy.Size = New Global.System.Drawing.Size(340, 22)
        Me.btnCheckCopy.Text = "Копия чека"
        '
        'btnCopySlip
        '
        Me.btnCopySlip.Name = "btnCopySlip"
        Me.btnCopySlip.Size = New Global.System.Drawing.Size(340, 22)
        Me.btnCopySlip.Text = "Копия чека эквайринга"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New Global.System.Drawing.Size(6, 25)
        '
        'btnInclude
        '
        Me.btnInclude.DisplayStyle = Global.System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnInclude.Image = CType(resources.GetObject("btnInclude.Image"), Global.System.Drawing.Image)
        Me.btnInclude.Name = "btnInclude"
        Me.btnInclude.Size = New Global.System.Drawing.Size(23, 22)
        Me.btnInclude.Text = "Вложить реализации"
        '
        'lblIncluded
        '
        Me.lblIncluded.Name = "lblIncluded"
        Me.lblIncluded.Size = New Global.System.Drawing.Size(0, 22)
        '
        'btnIncludeTo
        '
        Me.btnIncludeTo.DisplayStyle = Global.System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIncludeTo.Image = CType(resources.GetObject("btnIncludeTo.Image"), Global.System.Drawing.Image)
        Me.btnIncludeTo.Name = "btnIncludeTo"
        Me.btnIncludeTo.Size = New Global.System.Drawing.Size(23, 22)
        Me.btnIncludeTo.Text = "Включить в..."
        '
        'btnRemoveFromInclude
        '
        Me.btnRemoveFromInclude.DisplayStyle = Global.System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRemoveFromInclude.Image = CType(resources.GetObject("btnRemoveFromInclude.Image"), Global.System.Drawing.Image)
        Me.btnRemoveFromInclude.Name = "btnRemoveFromInclude"
        Me.btnRemoveFromInclude.Size = New Global.System.Drawing.Size(23, 22)
        Me.btnRemoveFromInclude.Text = "Убрать из вложений"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New Global.System.Drawing.Size(6, 25)
        '
        'btnProtect
        '
        Me.btnProtect.DisplayStyle = Global.System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnProtect.Image = CType(resources.GetObject("btnProtect.Image"), Global.System.Drawing.Image)
        Me.btnProtect.ImageTransparentColor = Global.System.Drawing.Color.Magenta
        Me.btnProtect.Name = "btnProtect"
        Me.btnProtect.Size = New Global.System.Drawing.Size(23, 22)
        Me.btnProtect.Text = "Блокировать реализацию"
        '
        'btnUnProtect
        '
        Me.btnUnProtect.DisplayStyle = Global.System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUnProtect.Image = CType(resources.GetObject("btnUnProtect.Image"), Global.System.Drawing.Image)
        Me.btnUnProtect.ImageTransparentColor = Global.System.Drawing.Color.Magenta
        Me.btnUnProtect.Name = "btnUnProtect"
        Me.btnUnProtect.Size = New Global.System.Drawing.Size(23, 22)
        Me.btnUnProtect.Text = "Разблокировать реализацию"
        '
        'txtComment
        '
        Me.txtComment.Location = New Global.System.Drawing.Point(126, 254)
        Me.txtComment.MaxLength = 150
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New Global.System.Drawing.Size(787, 21)
        Me.txtComment.TabIndex = 5
        '
        'lblCardBalance
        '
        Me.lblCardBalance.AllowHtmlString = True
        Me.lblCardBalance.Location = New Global.System.Drawing.Point(189, 199)
        Me.lblCardBalance.Name = "lblCardBalance"
        Me.lblCardBalance.Size = New Global.System.Drawing.Size(136, 13)
        Me.lblCardBalance.TabIndex = 17
        Me.lblCardBalance.Text = "Сводка по бонусной карте"
        '
        'lnkCard
        '
        Me.lnkCard.AutoSize = True
        Me.lnkCard.Location = New Global.System.Drawing.Point(121, 199)
        Me.lnkCard.Name = "lnkCard"
        Me.lnkCard.Size = New Global.System.Drawing.Size(59, 13)
        Me.lnkCard.TabIndex = 16
        Me.lnkCard.TabStop = True
        Me.lnkCard.Text = "без карты"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Global.System.Drawing.Point(76, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Global.System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Карта:"
        '
        'lnkCar
        '
        Me.lnkCar.AutoSize = True
        Me.lnkCar.Enabled = False
        Me.lnkCar.Location = New Global.System.Drawing.Point(123, 225)
        Me.lnkCar.Name = "lnkCar"
        Me.lnkCar.Size = New Global.System.Drawing.Size(57, 13)
        Me.lnkCar.TabIndex = 10
        Me.lnkCar.TabStop = True
        Me.lnkCar.Text = "не указан"
        '
        'lnkCarSelect
        '
        Me.lnkCarSelect.AutoSize = True
        Me.lnkCarSelect.Location = New Global.System.Drawing.Point(48, 225)
        Me.lnkCarSelect.Name = "lnkCarSelect"
        Me.lnkCarSelect.Size = New Global.System.Drawing.Size(72, 13)
        Me.lnkCarSelect.TabIndex = 9
        Me.lnkCarSelect.TabStop = True
        Me.lnkCarSelect.Text = "Автомобиль:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Global.System.Drawing.Point(42, 257)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Global.System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Комментарий:"
        '
        'CtrlClientCheckStatus2
        '
        Me.CtrlClientCheckStatus2.Anchor = CType(((Global.System.Windows.Forms.AnchorStyles.Top Or Global.System.Windows.Forms.AnchorStyles.Left) _
            Or Global.System.Windows.Forms.AnchorStyles.Right), Global.System.Windows.Forms.AnchorStyles)
        Me.CtrlClientCheckStatus2.AutoSize = True
        Me.CtrlClientCheckStatus2.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlClientCheckStatus2.Location = New Global.System.Drawing.Point(21, 158)
        Me.CtrlClientCheckStatus2.Name = "CtrlClientCheckStatus2"
        Me.CtrlClientCheckStatus2.Size = New Global.System.Drawing.Size(1196, 24)
        Me.CtrlClientCheckStatus2.TabIndex = 13
        '
        'CtrlClientCheckStatus1
        '
        Me.CtrlClientCheckStatus1.Anchor = CType(((Global.System.Windows.Forms.AnchorStyles.Top Or Global.System.Windows.Forms.AnchorStyles.Left) _
            Or Global.System.Windows.Forms.AnchorStyles.Right), Global.System.Windows.Forms.AnchorStyles)
        Me.CtrlClientCheckStatus1.AutoSize = True
        Me.CtrlClientCheckStatus1.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CtrlClientCheckStatus1.Location = New Global.System.Drawing.Point(22, 111)
        Me.CtrlClientCheckStatus1.Name = "CtrlClientCheckStatus1"
        Me.CtrlClientCheckStatus1.Size = New Global.System.Drawing.Size(1196, 24)
        Me.CtrlClientCheckStatus1.TabIndex = 13
        '
        'lnkChangeContract
        '
        Me.lnkChangeContract.AutoSize = True
        Me.lnkChangeContract.Location = New Global.System.Drawing.Point(62, 73)
        Me.lnkChangeContract.Name = "lnkChangeContract"
        Me.lnkChangeContract.Size = New Global.System.Drawing.Size(54, 13)
        Me.lnkChangeContract.TabIndex = 12
        Me.lnkChangeContract.TabStop = True
        Me.lnkChangeContract.Text = "Договор:"
        '
        'lblContractEx
        '
        Me.lblContractEx.AllowHtmlString = True
        Me.lblContractEx.Anchor = CType(((Global.System.Windows.Forms.AnchorStyles.Top Or Global.System.Windows.Forms.AnchorStyles.Left) _
            Or Global.System.Windows.Forms.AnchorStyles.Right), Global.System.Windows.Forms.AnchorStyles)
        Me.lblContractEx.AutoSizeMode = Global.DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblContractEx.Location = New Global.System.Drawing.Point(227, 73)
        Me.lblContractEx.Name = "lblContractEx"
        Me.lblContractEx.Size = New Global.System.Drawing.Size(1058, 13)
        Me.lblContractEx.TabIndex = 11
        Me.lblContractEx.Text = "LabelControl1"
        '
        'lnkPayer
        '
        Me.lnkPayer.AutoSize = True
        Me.lnkPayer.Location = New Global.System.Drawing.Point(120, 97)
        Me.lnkPayer.MaximumSize = New Global.System.Drawing.Size(450, 15)
        Me.lnkPayer.Name = "lnkPayer"
        Me.lnkPayer.Size = New Global.System.Drawing.Size(123, 13)
        Me.lnkPayer.TabIndex = 2
        Me.lnkPayer.TabStop = True
        Me.lnkPayer.Text = "покупатель не выбран"
        '
        'lnkGetter
        '
        Me.lnkGetter.AutoSize = True
        Me.lnkGetter.Location = New Global.System.Drawing.Point(121, 144)
        Me.lnkGetter.Name = "lnkGetter"
        Me.lnkGetter.Size = New Global.System.Drawing.Size(151, 13)
        Me.lnkGetter.TabIndex = 2
        Me.lnkGetter.TabStop = True
        Me.lnkGetter.Text = "грузополучатель не выбран"
        '
        'lnkDogovor
        '
        Me.lnkDogovor.AutoSize = True
        Me.lnkDogovor.Location = New Global.System.Drawing.Point(120, 73)
        Me.lnkDogovor.Name = "lnkDogovor"
        Me.lnkDogovor.Size = New Global.System.Drawing.Size(102, 13)
        Me.lnkDogovor.TabIndex = 4
        Me.lnkDogovor.TabStop = True
        Me.lnkDogovor.Text = "договор не указан"
        '
        'lnkChangeGetter
        '
        Me.lnkChangeGetter.Location = New Global.System.Drawing.Point(18, 144)
        Me.lnkChangeGetter.Name = "lnkChangeGetter"
        Me.lnkChangeGetter.Size = New Global.System.Drawing.Size(100, 13)
        Me.lnkChangeGetter.TabIndex = 2
        Me.lnkChangeGetter.TabStop = True
        Me.lnkChangeGetter.Text = "Грузополучатель:"
        Me.lnkChangeGetter.TextAlign = Global.System.Drawing.ContentAlignment.TopRight
        '
        'lnkChangePayer
        '
        Me.lnkChangePayer.Location = New Global.System.Drawing.Point(21, 97)
        Me.lnkChangePayer.Name = "lnkChangePayer"
        Me.lnkChangePayer.Size = New Global.System.Drawing.Size(96, 13)
        Me.lnkChangePayer.TabIndex = 2
        Me.lnkChangePayer.TabStop = True
        Me.lnkChangePayer.Text = "Покупатель:"
        Me.lnkChangePayer.TextAlign = Global.System.Drawing.ContentAlignment.TopRight
        '
        'calApplyTo
        '
        Me.calApplyTo.Enabled = False
        Me.calApplyTo.Format = Global.System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calApplyTo.Location = New Global.System.Drawing.Point(307, 15)
        Me.calApplyTo.Name = "calApplyTo"
        Me.calApplyTo.ShowCheckBox = True
        Me.calApplyTo.Size = New Global.System.Drawing.Size(116, 21)
        Me.calApplyTo.TabIndex = 7
        '
        'calDate
        '
        Me.calDate.Format = Global.System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calDate.Location = New Global.System.Drawing.Point(123, 15)
        Me.calDate.Name = "calDate"
        Me.calDate.Size = New Global.System.Drawing.Size(95, 21)
        Me.calDate.TabIndex = 1
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New Global.System.Drawing.Point(120, 46)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New Global.System.Drawing.Size(24, 13)
        Me.lblCreated.TabIndex = 0
        Me.lblCreated.Text = "н/д"
        '
        'lblCreatedLabel
        '
        Me.lblCreatedLabel.AutoSize = True
        Me.lblCreatedLabel.Location = New Global.System.Drawing.Point(30, 46)
        Me.lblCreatedLabel.Name = "lblCreatedLabel"
        Me.lblCreatedLabel.Size = New Global.System.Drawing.Size(87, 13)
        Me.lblCreatedLabel.TabIndex = 0
        Me.lblCreatedLabel.Text = "Дата создания:"
        Me.lblCreatedLabel.TextAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New Global.System.Drawing.Point(226, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Global.System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "провести на:"
        Me.Label2.TextAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumber
        '
        Me.lblNumber.Location = New Global.System.Drawing.Point(17, 18)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New Global.System.Drawing.Size(100, 13)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "1 от "
        Me.lblNumber.TextAlign = Global.System.Drawing.ContentAlignment.MiddleRight
        '
        'grdItems
        '
        Me.grdItems.AllowDrop = True
        Me.grdItems.BorderStyle = Global.System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmCode)
        Me.grdItems.Columns.Add(Me.itmArt)
        Me.grdItems.Columns.Add(Me.itmName)
        Me.grdItems.Columns.Add(Me.itmPrice)
        Me.grdItems.Columns.Add(Me.itmCount)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmPayPrice)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmSerial)
        Me.grdItems.Columns.Add(Me.itmNalog)
        Me.grdItems.Columns.Add(Me.itmDisc)
        Me.grdItems.Columns.Add(Me.itmSummLow)
        Me.grdItems.Columns.Add(Me.itmSummAdd)
        Me.grdItems.Columns.Add(Me.itmEd)
        Me.grdItems.Columns.Add(Me.itmReserved)
        Me.grdItems.Columns.Add(Me.itmEnds)
        Me.grdItems.Columns.Add(Me.itmTransit)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmDiscount)
        Me.grdItems.Columns.Add(Me.itmLowPrice)
        Me.grdItems.Columns.Add(Me.itmBonus)
        Me.grdItems.Columns.Add(Me.itmIsMarked)
        Me.grdItems.Columns.Add(Me.tvBrand)
        Me.grdItems.DataRowTemplate = Me.dataRow
        Me.grdItems.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBackColor = Global.System.Drawing.Color.Khaki
        Me.grdItems.ErrorBehaviors = CType(384, Global.Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = Global.System.Drawing.Color.LightGray
        Me.grdItems.Location = New Global.System.Drawing.Point(3, 27)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New Global.System.Drawing.Size(1299, 595)
        Me.grdItems.TabIndex = 3
        Me.grdItems.Trimming = Global.System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmCode
        '
        Me.itmCode.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmCode.Title = "Код"
        Me.itmCode.VisibleIndex = 1
        Me.itmCode.Width = 59
        Me.itmCode.Initialize("itmCode", GetType(Integer))
        '
        'itmArt
        '
        Me.itmArt.ReadOnly = False
        Me.itmArt.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmArt.Title = "Артикул"
        Me.itmArt.VisibleIndex = 3
        Me.itmArt.Width = 107
        Me.itmArt.Initialize("itmArt", GetType(String))
        '
        'itmName
        '
        Me.itmName.MinWidth = 400
        Me.itmName.ReadOnly = False
        Me.itmName.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmName.Title = "Наименование"
        Me.itmName.VisibleIndex = 5
        Me.itmName.Width = 400
        Me.itmName.Initialize("itmName", GetType(String))
        '
        'itmPrice
        '
        Me.itmPrice.FormatSpecifier = "n"
        Me.itmPrice.NullText = "Нет"
        Me.itmPrice.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmPrice.Title = "Розничная цена"
        Me.itmPrice.VisibleIndex = 11
        Me.itmPrice.Width = 80
        Me.itmPrice.Initialize("itmPrice", GetType(Double))
        '
        'itmCount
        '
        Me.itmCount.Fixed = False
        Me.itmCount.FormatSpecifier = "n"
        Me.itmCount.ReadOnly = False
        Me.itmCount.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmCount.Title = "Кол-во"
        Me.itmCount.VisibleIndex = 6
        Me.itmCount.Width = 62
        Me.itmCount.Initialize("itmCount", GetType(Double))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 17
        Me.itmSumm.Width = 83
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmPayPrice
        '
        Me.itmPayPrice.FormatSpecifier = "n"
        Me.itmPayPrice.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmPayPrice.Title = "Цена продажи"
        Me.itmPayPrice.VisibleIndex = 14
        Me.itmPayPrice.Width = 80
        Me.itmPayPrice.Initialize("itmPayPrice", GetType(Double))
        '
        'itmComment
        '
        Me.itmComment.ReadOnly = False
        Me.itmComment.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 22
        Me.itmComment.Width = 124
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmSerial
        '
        Me.itmSerial.ReadOnly = False
        Me.itmSerial.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmSerial.Title = "Серийный номер"
        Me.itmSerial.VisibleIndex = 21
        Me.itmSerial.Width = 101
        Me.itmSerial.Initialize("itmSerial", GetType(String))
        '
        'itmNalog
        '
        Me.itmNalog.FormatSpecifier = "n"
        Me.itmNalog.NullText = "Нет"
        Me.itmNalog.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmNalog.Title = "Налог"
        Me.itmNalog.VisibleIndex = 20
        Me.itmNalog.Width = 100
        Me.itmNalog.Initialize("itmNalog", GetType(Double))
        '
        'itmDisc
        '
        Me.itmDisc.FormatSpecifier = "n"
        Me.itmDisc.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmDisc.Title = "Цена договора"
        Me.itmDisc.VisibleIndex = 12
        Me.itmDisc.Width = 80
        Me.itmDisc.Initialize("itmDisc", GetType(Double))
        '
        'itmSummLow
        '
        Me.itmSummLow.FormatSpecifier = "n"
        Me.itmSummLow.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmSummLow.Title = "Сумма, закупочная"
        Me.itmSummLow.VisibleIndex = 19
        Me.itmSummLow.Width = 81
        Me.itmSummLow.Initialize("itmSummLow", GetType(Double))
        '
        'itmSummAdd
        '
        Me.itmSummAdd.FormatSpecifier = "n"
        Me.itmSummAdd.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmSummAdd.Title = "Сумма скидки"
        Me.itmSummAdd.VisibleIndex = 18
        Me.itmSummAdd.Width = 76
        Me.itmSummAdd.Initialize("itmSummAdd", GetType(Double))
        '
        'itmEd
        '
        Me.itmEd.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmEd.Title = "Ед."
        Me.itmEd.VisibleIndex = 15
        Me.itmEd.Width = 45
        Me.itmEd.Initialize("itmEd", GetType(String))
        '
        'itmReserved
        '
        Me.itmReserved.FormatSpecifier = "n"
        Me.itmReserved.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmReserved.Title = "Резерв"
        Me.itmReserved.VisibleIndex = 8
        Me.itmReserved.Width = 50
        Me.itmReserved.Initialize("itmReserved", GetType(Double))
        '
        'itmEnds
        '
        Me.itmEnds.FormatSpecifier = "n"
        Me.itmEnds.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmEnds.Title = "Остаток"
        Me.itmEnds.VisibleIndex = 7
        Me.itmEnds.Width = 50
        Me.itmEnds.Initialize("itmEnds", GetType(Double))
        '
        'itmTransit
        '
        Me.itmTransit.FormatSpecifier = "n"
        Me.itmTransit.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmTransit.Title = "Транзит"
        Me.itmTransit.VisibleIndex = 9
        Me.itmTransit.Width = 50
        Me.itmTransit.Initialize("itmTransit", GetType(Double))
        '
        'itmType
        '
        Me.itmType.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 0
        Me.itmType.Width = 55
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmDiscount
        '
        Me.itmDiscount.FormatSpecifier = "n"
        Me.itmDiscount.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmDiscount.Title = "Скидка"
        Me.itmDiscount.VisibleIndex = 13
        Me.itmDiscount.Width = 73
        Me.itmDiscount.Initialize("itmDiscount", GetType(Double))
        '
        'itmLowPrice
        '
        Me.itmLowPrice.FormatSpecifier = "n"
        Me.itmLowPrice.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmLowPrice.Title = "Закупочная цена"
        Me.itmLowPrice.VisibleIndex = 10
        Me.itmLowPrice.Width = 80
        Me.itmLowPrice.Initialize("itmLowPrice", GetType(Double))
        '
        'itmBonus
        '
        Me.itmBonus.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmBonus.Title = "Бонусы"
        Me.itmBonus.VisibleIndex = 16
        Me.itmBonus.Width = 59
        Me.itmBonus.Initialize("itmBonus", GetType(Integer))
        '
        'itmIsMarked
        '
        Me.itmIsMarked.HorizontalAlignment = CType(1, Global.Xceed.Grid.HorizontalAlignment)
        Me.itmIsMarked.SortDirection = Global.Xceed.Grid.SortDirection.None
        Me.itmIsMarked.Title = "Маркирован"
        Me.itmIsMarked.VisibleIndex = 4
        Me.itmIsMarked.Width = 24
        Me.itmIsMarked.WordWrap = False
        Me.itmIsMarked.Initialize("itmIsMarked", GetType(Global.System.Drawing.Image))
        '
        'tvBrand
        '
        Me.tvBrand.Title = "Бренд"
        Me.tvBrand.VisibleIndex = 2
        Me.tvBrand.Initialize("tvBrand", GetType(String))
        '
        'dataRow
        '
        Me.dataRow.AutoHeightMode = CType(2, Global.Xceed.Grid.AutoHeightMode)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRow.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRow.Cells.Add(Me.celldataRowColumn1)
        Me.dataRow.Cells.Add(Me.celldataRowColumn11)
        Me.dataRow.Cells.Add(Me.celldataRowColumn12)
        Me.dataRow.Cells.Add(Me.celldataRowColumn13)
        Me.dataRow.Cells.Add(Me.celldataRowColumn14)
        Me.dataRow.Cells.Add(Me.celldataRowColumn15)
        Me.dataRow.Cells.Add(Me.celldataRowColumn16)
        Me.dataRow.Cells.Add(Me.celldataRowColumn17)
        Me.dataRow.Cells.Add(Me.celldataRowColumn18)
        Me.dataRow.Cells.Add(Me.celldataRowColumn19)
        Me.dataRow.Cells.Add(Me.celldataRowColumn110)
        Me.dataRow.Cells.Add(Me.celldataRowColumn111)
        Me.dataRow.Cells.Add(Me.celldataRowColumn112)
        Me.dataRow.Cells.Add(Me.celldataRowColumn113)
        Me.dataRow.Cells.Add(Me.celldataRowColumn114)
        Me.dataRow.MinHeight = 21
        Me.dataRow.VerticalAlignment = CType(1, Global.Xceed.Grid.VerticalAlignment)
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.WordWrap = False
        Me.celldataRowTemplate1Column11.Initialize("itmCode")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Trimming = Global.System.Drawing.StringTrimming.EllipsisCharacter
        Me.celldataRowTemplate1Column12.WordWrap = False
        Me.celldataRowTemplate1Column12.Initialize("itmArt")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmName")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.WordWrap = False
        Me.celldataRowTemplate1Column14.Initialize("itmPrice")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column15.WordWrap = False
        Me.celldataRowTemplate1Column15.Initialize("itmCount")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.WordWrap = False
        Me.celldataRowTemplate1Column16.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.WordWrap = False
        Me.celldataRowTemplate1Column19.Initialize("itmPayPrice")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmComment")
        '
        'celldataRowColumn1
        '
        Me.celldataRowColumn1.Initialize("itmSerial")
        '
        'celldataRowColumn11
        '
        Me.celldataRowColumn11.Initialize("itmNalog")
        '
        'celldataRowColumn12
        '
        Me.celldataRowColumn12.Initialize("itmDisc")
        '
        'celldataRowColumn13
        '
        Me.celldataRowColumn13.Initialize("itmSummLow")
        '
        'celldataRowColumn14
        '
        Me.celldataRowColumn14.Initialize("itmSummAdd")
        '
        'celldataRowColumn15
        '
        Me.celldataRowColumn15.Initialize("itmEd")
        '
        'celldataRowColumn16
        '
        Me.celldataRowColumn16.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!, Global.System.Drawing.FontStyle.Italic, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowColumn16.Initialize("itmReserved")
        '
        'celldataRowColumn17
        '
        Me.celldataRowColumn17.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!, Global.System.Drawing.FontStyle.Italic, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowColumn17.Initialize("itmEnds")
        '
        'celldataRowColumn18
        '
        Me.celldataRowColumn18.Font = New Global.System.Drawing.Font("Segoe UI", 8.25!, Global.System.Drawing.FontStyle.Italic, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowColumn18.Initialize("itmTransit")
        '
        'celldataRowColumn19
        '
        Me.celldataRowColumn19.WordWrap = False
        Me.celldataRowColumn19.Initialize("itmType")
        '
        'celldataRowColumn110
        '
        Me.celldataRowColumn110.Initialize("itmDiscount")
        '
        'celldataRowColumn111
        '
        Me.celldataRowColumn111.Initialize("itmLowPrice")
        '
        'celldataRowColumn112
        '
        Me.celldataRowColumn112.Initialize("itmBonus")
        '
        'celldataRowColumn113
        '
        Me.celldataRowColumn113.Initialize("itmIsMarked")
        '
        'celldataRowColumn114
        '
        Me.celldataRowColumn114.Initialize("tvBrand")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCode)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmArt)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmName)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmPrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmCount)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSumm)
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
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column116)
        Me.SummaryRow1.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = CType(1, Global.Xceed.Grid.VerticalAlignment)
        '
        'cellSummaryRow1itmCode
        '
        Me.cellSummaryRow1itmCode.Initialize("itmCode")
        '
        'cellSummaryRow1itmArt
        '
        Me.cellSummaryRow1itmArt.Initialize("itmArt")
        '
        'cellSummaryRow1itmName
        '
        Me.cellSummaryRow1itmName.StatFunction = CType(3, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmName.Initialize("itmName")
        '
        'cellSummaryRow1itmPrice
        '
        Me.cellSummaryRow1itmPrice.Initialize("itmPrice")
        '
        'cellSummaryRow1itmCount
        '
        Me.cellSummaryRow1itmCount.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmCount.Initialize("itmCount")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.ForeColor = Global.System.Drawing.Color.RoyalBlue
        Me.cellSummaryRow1itmSumm.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmPayPrice")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmComment")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmSerial")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1Column13.Initialize("itmNalog")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmDisc")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1Column15.Initialize("itmSummLow")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1Column16.Initialize("itmSummAdd")
        '
        'cellSummaryRow1Column17
        '
        Me.cellSummaryRow1Column17.Initialize("itmEd")
        '
        'cellSummaryRow1Column18
        '
        Me.cellSummaryRow1Column18.Initialize("itmReserved")
        '
        'cellSummaryRow1Column19
        '
        Me.cellSummaryRow1Column19.Initialize("itmEnds")
        '
        'cellSummaryRow1Column110
        '
        Me.cellSummaryRow1Column110.Initialize("itmTransit")
        '
        'cellSummaryRow1Column111
        '
        Me.cellSummaryRow1Column111.Initialize("itmType")
        '
        'cellSummaryRow1Column112
        '
        Me.cellSummaryRow1Column112.Initialize("itmDiscount")
        '
        'cellSummaryRow1Column113
        '
        Me.cellSummaryRow1Column113.Initialize("itmLowPrice")
        '
        'cellSummaryRow1Column114
        '
        Me.cellSummaryRow1Column114.StatFunction = CType(4, Global.Xceed.Grid.StatFunction)
        Me.cellSummaryRow1Column114.Initialize("itmBonus")
        '
        'cellSummaryRow1Column115
        '
        Me.cellSummaryRow1Column115.Initialize("itmIsMarked")
        '
        'cellSummaryRow1Column116
        '
        Me.cellSummaryRow1Column116.Initialize("tvBrand")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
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
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmCode")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmArt")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmName")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmPrice")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmCount")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmPayPrice")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmSerial")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmNalog")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmDisc")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmSummLow")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmSummAdd")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmEd")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmReserved")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmEnds")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmTransit")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmType")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmDiscount")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmLowPrice")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmBonus")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmIsMarked")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("tvBrand")
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        Me.errProv.Icon = CType(resources.GetObject("errProv.Icon"), Global.System.Drawing.Icon)
        '
        'ctxDogovor
        '
        Me.ctxDogovor.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnPrintContract, Me.ToolStripSeparator4, Me.btnUploadSigned, Me.btnShowPerRealisation, Me.btnShowMovings, Me.ToolStripSeparator9, Me.btnCreatePKO, Me.ToolStripSeparator14, Me.btnDefCont})
        Me.ctxDogovor.Name = "ctxDogovor"
        Me.ctxDogovor.Size = New Global.System.Drawing.Size(248, 154)
        '
        'btnPrintContract
        '
        Me.btnPrintContract.Image = CType(resources.GetObject("btnPrintContract.Image"), Global.System.Drawing.Image)
        Me.btnPrintContract.Name = "btnPrintContract"
        Me.btnPrintContract.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnPrintContract.Text = "Печать договора"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New Global.System.Drawing.Size(244, 6)
        '
        'btnUploadSigned
        '
        Me.btnUploadSigned.Enabled = False
        Me.btnUploadSigned.Name = "btnUploadSigned"
        Me.btnUploadSigned.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnUploadSigned.Text = "Загрузить подписанную копию"
        '
        'btnShowPerRealisation
        '
        Me.btnShowPerRealisation.Name = "btnShowPerRealisation"
        Me.btnShowPerRealisation.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnShowPerRealisation.Text = "Реализации по договору..."
        '
        'btnShowMovings
        '
        Me.btnShowMovings.Name = "btnShowMovings"
        Me.btnShowMovings.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnShowMovings.Text = "Финансовые движения..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New Global.System.Drawing.Size(244, 6)
        '
        'btnCreatePKO
        '
        Me.btnCreatePKO.Image = CType(resources.GetObject("btnCreatePKO.Image"), Global.System.Drawing.Image)
        Me.btnCreatePKO.Name = "btnCreatePKO"
        Me.btnCreatePKO.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnCreatePKO.Text = "Приходный кассовый ордер"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New Global.System.Drawing.Size(244, 6)
        '
        'btnDefCont
        '
        Me.btnDefCont.Name = "btnDefCont"
        Me.btnDefCont.Size = New Global.System.Drawing.Size(247, 22)
        Me.btnDefCont.Text = "Розничный договор"
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnReturn, Me.btnReclamationCreate, Me.ToolStripSeparator8, Me.btnCopyText})
        Me.ctxItems.Name = "ctxItems"
        Me.ctxItems.Size = New Global.System.Drawing.Size(233, 76)
        '
        'btnReturn
        '
        Me.btnReturn.Image = CType(resources.GetObject("btnReturn.Image"), Global.System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New Global.System.Drawing.Size(232, 22)
        Me.btnReturn.Text = "Возврат покупки..."
        '
        'btnReclamationCreate
        '
        Me.btnReclamationCreate.Name = "btnReclamationCreate"
        Me.btnReclamationCreate.Size = New Global.System.Drawing.Size(232, 22)
        Me.btnReclamationCreate.Text = "Сформировать рекламацию"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New Global.System.Drawing.Size(229, 6)
        '
        'btnCopyText
        '
        Me.btnCopyText.Image = CType(resources.GetObject("btnCopyText.Image"), Global.System.Drawing.Image)
        Me.btnCopyText.Name = "btnCopyText"
        Me.btnCopyText.Size = New Global.System.Drawing.Size(232, 22)
        Me.btnCopyText.Text = "Копировать"
        '
        'ctxCarSwitch
        '
        Me.ctxCarSwitch.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnCarClear, Me.btnChangeCar})
        Me.ctxCarSwitch.Name = "ctxCar"
        Me.ctxCarSwitch.Size = New Global.System.Drawing.Size(239, 48)
        '
        'btnCarClear
        '
        Me.btnCarClear.Name = "btnCarClear"
        Me.btnCarClear.Size = New Global.System.Drawing.Size(238, 22)
        Me.btnCarClear.Text = "Удалить связь с автомобилем"
        '
        'btnChangeCar
        '
        Me.btnChangeCar.Name = "btnChangeCar"
        Me.btnChangeCar.Size = New Global.System.Drawing.Size(238, 22)
        Me.btnChangeCar.Text = "Сменить автомобиль"
        '
        'ctxCar
        '
        Me.ctxCar.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnCarOpen})
        Me.ctxCar.Name = "ctxCar"
        Me.ctxCar.Size = New Global.System.Drawing.Size(122, 26)
        '
        'btnCarOpen
        '
        Me.btnCarOpen.Name = "btnCarOpen"
        Me.btnCarOpen.Size = New Global.System.Drawing.Size(121, 22)
        Me.btnCarOpen.Text = "Открыть"
        '
        'tabBottom
        '
        Me.tabBottom.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.tabBottom.Location = New Global.System.Drawing.Point(3, 28)
        Me.tabBottom.Name = "tabBottom"
        Me.tabBottom.SelectedTabPage = Me.tapEntry
        Me.tabBottom.Size = New Global.System.Drawing.Size(1307, 650)
        Me.tabBottom.TabIndex = 12
        Me.tabBottom.TabPages.AddRange(New Global.DevExpress.XtraTab.XtraTabPage() {Me.tapExtra, Me.tapEntry, Me.tapQuickService, Me.tapHistory})
        '
        'tapEntry
        '
        Me.tapEntry.Controls.Add(Me.grdItems)
        Me.tapEntry.Controls.Add(Me.barDockControlLeft)
        Me.tapEntry.Controls.Add(Me.barDockControlRight)
        Me.tapEntry.Controls.Add(Me.barDockControlBottom)
        Me.tapEntry.Controls.Add(Me.barDockControlTop)
        Me.tapEntry.Name = "tapEntry"
        Me.tapEntry.Padding = New Global.System.Windows.Forms.Padding(3)
        Me.tapEntry.Size = New Global.System.Drawing.Size(1305, 625)
        Me.tapEntry.Text = "Содержимое"
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = Global.System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New Global.System.Drawing.Point(3, 27)
        Me.barDockControlLeft.Manager = Me.barOrderEntry
        Me.barDockControlLeft.Size = New Global.System.Drawing.Size(0, 595)
        '
        'barOrderEntry
        '
        Me.barOrderEntry.AllowCustomization = False
        Me.barOrderEntry.Bars.AddRange(New Global.DevExpress.XtraBars.Bar() {Me.toolOrderEntry})
        Me.barOrderEntry.DockControls.Add(Me.barDockControlTop)
        Me.barOrderEntry.DockControls.Add(Me.barDockControlBottom)
        Me.barOrderEntry.DockControls.Add(Me.barDockControlLeft)
        Me.barOrderEntry.DockControls.Add(Me.barDockControlRight)
        Me.barOrderEntry.Form = Me.tapEntry
        Me.barOrderEntry.Items.AddRange(New Global.DevExpress.XtraBars.BarItem() {Me.btnDelete, Me.btnRefresh, Me.mnuAddDiscounts, Me.btnActualizePrices, Me.chkShowInvisivle, Me.mnuAdd})
        Me.barOrderEntry.MaxItemId = 8
        '
        'toolOrderEntry
        '
        Me.toolOrderEntry.BarName = "Custom 5"
        Me.toolOrderEntry.DockCol = 0
        Me.toolOrderEntry.DockRow = 0
        Me.toolOrderEntry.DockStyle = Global.DevExpress.XtraBars.BarDockStyle.Top
        Me.toolOrderEntry.LinksPersistInfo.AddRange(New Global.DevExpress.XtraBars.LinkPersistInfo() {New Global.DevExpress.XtraBars.LinkPersistInfo(Me.mnuAdd, True), New Global.DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete, True), New Global.DevExpress.XtraBars.LinkPersistInfo(Me.btnRefresh), New Global.DevExpress.XtraBars.LinkPersistInfo(Me.mnuAddDiscounts, True), New Global.DevExpress.XtraBars.LinkPersistInfo(Me.chkShowInvisivle), New Global.DevExpress.XtraBars.LinkPersistInfo(Me.btnActualizePrices)})
        Me.toolOrderEntry.OptionsBar.UseWholeRow = True
        Me.toolOrderEntry.Text = "Содержимое заказа"
        '
        'mnuAdd
        '
        Me.mnuAdd.Caption = "Добавить"
        Me.mnuAdd.Id = 7
        Me.mnuAdd.ImageOptions.SvgImage = CType(resources.GetObject("mnuAdd.ImageOptions.SvgImage"), Global.DevExpress.Utils.Svg.SvgImage)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.PaintStyle = Global.DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleName = "btnDelete"
        Me.btnDelete.Alignment = Global.DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.btnDelete.Caption = "Удалить"
        Me.btnDelete.Hint = "Удалить"
        Me.btnDelete.Id = 1
        Me.btnDelete.ImageOptions.SvgImage = CType(resources.GetObject("btnDelete.ImageOptions.SvgImage"), Global.DevExpress.Utils.Svg.SvgImage)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaintStyle = Global.DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleName = "btnRefresh"
        Me.btnRefresh.Alignment = Global.DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.btnRefresh.Caption = "Обновить"
        Me.btnRefresh.Hint = "Обновить"
        Me.btnRefresh.Id = 2
        Me.btnRefresh.ImageOptions.SvgImage = CType(resources.GetObject("btnRefresh.ImageOptions.SvgImage"), Global.DevExpress.Utils.Svg.SvgImage)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.PaintStyle = Global.DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'mnuAddDiscounts
        '
        Me.mnuAddDiscounts.AccessibleName = "mnuAddDiscounts"
        Me.mnuAddDiscounts.Alignment = Global.DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.mnuAddDiscounts.ButtonStyle = Global.DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.mnuAddDiscounts.Caption = "Скидки"
        Me.mnuAddDiscounts.DropDownControl = Me.mnuDiscounts
        Me.mnuAddDiscounts.Hint = "Скидки"
        Me.mnuAddDiscounts.Id = 3
        Me.mnuAddDiscounts.ImageOptions.SvgImage = CType(resources.GetObject("mnuAddDiscounts.ImageOptions.SvgImage"), Global.DevExpress.Utils.Svg.SvgImage)
        Me.mnuAddDiscounts.Name = "mnuAddDiscounts"
        Me.mnuAddDiscounts.PaintStyle = Global.DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuDiscounts
        '
        Me.mnuDiscounts.Manager = Me.barOrderEntry
        Me.mnuDiscounts.Name = "mnuDiscounts"
        '
        'chkShowInvisivle
        '
        Me.chkShowInvisivle.Caption = "Показать скрытые"
        Me.chkShowInvisivle.Id = 6
        Me.chkShowInvisivle.Name = "chkShowInvisivle"
        '
        'btnActualizePrices
        '
        Me.btnActualizePrices.AccessibleName = "btnActualizePrices"
        Me.btnActualizePrices.Alignment = Global.DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.btnActualizePrices.Caption = "Обновить цены"
        Me.btnActualizePrices.Hint = "Обновить цены"
        Me.btnActualizePrices.Id = 4
        Me.btnActualizePrices.ImageOptions.SvgImage = CType(resources.GetObject("btnActualizePrices.ImageOptions.SvgImage"), Global.DevExpress.Utils.Svg.SvgImage)
        Me.btnActualizePrices.Name = "btnActualizePrices"
        Me.btnActualizePrices.PaintStyle = Global.DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = Global.System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New Global.System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.barOrderEntry
        Me.barDockControlTop.Size = New Global.System.Drawing.Size(1299, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = Global.System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New Global.System.Drawing.Point(3, 622)
        Me.barDockControlBottom.Manager = Me.barOrderEntry
        Me.barDockControlBottom.Size = New Global.System.Drawing.Size(1299, 0)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = Global.System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New Global.System.Drawing.Point(1302, 27)
        Me.barDockControlRight.Manager = Me.barOrderEntry
        Me.barDockControlRight.Size = New Global.System.Drawing.Size(0, 595)
        '
        'tapExtra
        '
        Me.tapExtra.Controls.Add(Me.txtComment)
        Me.tapExtra.Controls.Add(Me.Label1)
        Me.tapExtra.Controls.Add(Me.lblCreatedLabel)
        Me.tapExtra.Controls.Add(Me.lnkCar)
        Me.tapExtra.Controls.Add(Me.lnkCarSelect)
        Me.tapExtra.Controls.Add(Me.lblCardBalance)
        Me.tapExtra.Controls.Add(Me.lblCreated)
        Me.tapExtra.Controls.Add(Me.lnkCard)
        Me.tapExtra.Controls.Add(Me.Label4)
        Me.tapExtra.Controls.Add(Me.CtrlClientCheckStatus2)
        Me.tapExtra.Controls.Add(Me.calApplyTo)
        Me.tapExtra.Controls.Add(Me.CtrlClientCheckStatus1)
        Me.tapExtra.Controls.Add(Me.lnkChangeContract)
        Me.tapExtra.Controls.Add(Me.Label2)
        Me.tapExtra.Controls.Add(Me.lblContractEx)
        Me.tapExtra.Controls.Add(Me.calDate)
        Me.tapExtra.Controls.Add(Me.lblNumber)
        Me.tapExtra.Controls.Add(Me.lnkDogovor)
        Me.tapExtra.Controls.Add(Me.lnkPayer)
        Me.tapExtra.Controls.Add(Me.lnkChangePayer)
        Me.tapExtra.Controls.Add(Me.lnkGetter)
        Me.tapExtra.Controls.Add(Me.lnkChangeGetter)
        Me.tapExtra.Name = "tapExtra"
        Me.tapExtra.Size = New Global.System.Drawing.Size(1305, 625)
        Me.tapExtra.Text = "Общее"
        '
        'tapQuickService
        '
        Me.tapQuickService.Controls.Add(Me.CtrlRealisationQuickService1)
        Me.tapQuickService.Name = "tapQuickService"
        Me.tapQuickService.Padding = New Global.System.Windows.Forms.Padding(3)
        Me.tapQuickService.Size = New Global.System.Drawing.Size(1305, 625)
        Me.tapQuickService.Text = "Экспресс-сервис"
        '
        'CtrlRealisationQuickService1
        '
        Me.CtrlRealisationQuickService1.Dock = Global.System.Windows.Forms.DockStyle.Fill
        Me.CtrlRealisationQuickService1.Location = New Global.System.Drawing.Point(3, 3)
        Me.CtrlRealisationQuickService1.Name = "CtrlRealisationQuickService1"
        Me.CtrlRealisationQuickService1.Size = New Global.System.Drawing.Size(1299, 619)
        Me.CtrlRealisationQuickService1.TabIndex = 0
        '
        'tapHistory
        '
        Me.tapHistory.Name = "tapHistory"
        Me.tapHistory.Padding = New Global.System.Windows.Forms.Padding(3)
        Me.tapHistory.Size = New Global.System.Drawing.Size(1305, 625)
        Me.tapHistory.Text = "История"
        '
        'ctxCard
        '
        Me.ctxCard.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnCashBack, Me.ToolStripSeparator16, Me.btnActiveOrders, Me.btnDropCard, Me.ToolStripSeparator13, Me.btnHistory})
        Me.ctxCard.Name = "ctxCard"
        Me.ctxCard.Size = New Global.System.Drawing.Size(314, 104)
        '
        'btnCashBack
        '
        Me.btnCashBack.Name = "btnCashBack"
        Me.btnCashBack.Size = New Global.System.Drawing.Size(313, 22)
        Me.btnCashBack.Text = "Сдачу на счет..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New Global.System.Drawing.Size(310, 6)
        '
        'btnActiveOrders
        '
        Me.btnActiveOrders.Name = "btnActiveOrders"
        Me.btnActiveOrders.Size = New Global.System.Drawing.Size(313, 22)
        Me.btnActiveOrders.Text = "Активные заказы с бонусами по этой карте"
        '
        'btnDropCard
        '
        Me.btnDropCard.Name = "btnDropCard"
        Me.btnDropCard.Size = New Global.System.Drawing.Size(313, 22)
        Me.btnDropCard.Text = "Отвязать бонусную карту"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New Global.System.Drawing.Size(310, 6)
        '
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New Global.System.Drawing.Size(313, 22)
        Me.btnHistory.Text = "Движения по счету..."
        '
        'ctxCarSelect
        '
        Me.ctxCarSelect.Items.AddRange(New Global.System.Windows.Forms.ToolStripItem() {Me.btnSelectAllCar, Me.btnSelectTradeinCar})
        Me.ctxCarSelect.Name = "ContextMenuStrip1"
        Me.ctxCarSelect.Size = New Global.System.Drawing.Size(212, 48)
        '
        'btnSelectAllCar
        '
        Me.btnSelectAllCar.Name = "btnSelectAllCar"
        Me.btnSelectAllCar.Size = New Global.System.Drawing.Size(211, 22)
        Me.btnSelectAllCar.Text = "Клиентский Автомобиль"
        '
        'btnSelectTradeinCar
        '
        Me.btnSelectTradeinCar.Name = "btnSelectTradeinCar"
        Me.btnSelectTradeinCar.Size = New Global.System.Drawing.Size(211, 22)
        Me.btnSelectTradeinCar.Text = "Автомобиль Trade-in"
        '
        'frmOrder
        '
        Me.AllowDrop = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New Global.System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New Global.System.Drawing.Size(1313, 681)
        Me.Controls.Add(Me.tabBottom)
        Me.Controls.Add(Me.toolPrimary)
        Me.DoubleBuffered = True
        Me.Font = New Global.System.Drawing.Font("Tahoma", 8.25!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmOrder"
        Me.Padding = New Global.System.Windows.Forms.Padding(3)
        Me.Text = "Реализация"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRow, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProv, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxDogovor.ResumeLayout(False)
        Me.ctxItems.ResumeLayout(False)
        Me.ctxCarSwitch.ResumeLayout(False)
        Me.ctxCar.ResumeLayout(False)
        CType(Me.tabBottom, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBottom.ResumeLayout(False)
        Me.tapEntry.ResumeLayout(False)
        Me.tapEntry.PerformLayout()
        CType(Me.barOrderEntry, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuDiscounts, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapExtra.ResumeLayout(False)
        Me.tapExtra.PerformLayout()
        Me.tapQuickService.ResumeLayout(False)
        Me.ctxCard.ResumeLayout(False)
        Me.ctxCarSelect.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
