Partial Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdersJournal))
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmNumber = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmFirm = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmCompleted = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmComment = New Xceed.Grid.Column()
        Me.itmShop = New Xceed.Grid.Column()
        Me.itmOtd = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmOuted = New Xceed.Grid.Column()
        Me.itmGet = New Xceed.Grid.Column()
        Me.itmInc = New Xceed.Grid.Column()
        Me.itmOrdType = New Xceed.Grid.Column()
        Me.itmIncluded = New Xceed.Grid.Column()
        Me.itmAuto = New Xceed.Grid.Column()
        Me.itmState = New Xceed.Grid.Column()
        Me.itmMark = New Xceed.Grid.Column()
        Me.itmLocked = New Xceed.Grid.Column()
        Me.itmReserve = New Xceed.Grid.Column()
        Me.itmCard = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column115 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column117 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column118 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column116 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column120 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column121 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column122 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column123 = New Xceed.Grid.DataCell()
        Me.documents = New Xceed.Grid.DetailGrid()
        Me.docID = New Xceed.Grid.Column()
        Me.docNumber = New Xceed.Grid.Column()
        Me.docDate = New Xceed.Grid.Column()
        Me.docType = New Xceed.Grid.Column()
        Me.itmOutputed = New Xceed.Grid.Column()
        Me.docAuthor = New Xceed.Grid.Column()
        Me.docCont = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.rowOverflow = New Xceed.Grid.TextRow()
        Me.rowSummary = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmNumber = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCreated = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmFirm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSumm = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmCompleted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmContract = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmComment = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmShop = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOtd = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAuthor = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn1 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn11 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn12 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn14 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn15 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn13 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn16 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn17 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn18 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn19 = New Xceed.Grid.SummaryCell()
        Me.cellrowSummaryColumn110 = New Xceed.Grid.SummaryCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column115 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column117 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column118 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column116 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column120 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column121 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column122 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column123 = New Xceed.Grid.ColumnManagerCell()
        Me.ctxPeriods = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnYesterday = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnThisWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLastWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLastMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkNulled = New System.Windows.Forms.CheckBox()
        Me.chkReserved = New System.Windows.Forms.CheckBox()
        Me.cmbView = New System.Windows.Forms.ComboBox()
        Me.cmbOutMode = New System.Windows.Forms.ComboBox()
        Me.treeObject = New System.Windows.Forms.TreeView()
        Me.cmbOrg = New System.Windows.Forms.ComboBox()
        Me.ctxOrder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxDocuments = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLinkedRealisations = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMakeOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDK = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cmbCompleted = New System.Windows.Forms.ComboBox()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.btnClose = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.documents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rowSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxPeriods.SuspendLayout()
        Me.ctxDocuments.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmNumber)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmFirm)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmCompleted)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmComment)
        Me.grdItems.Columns.Add(Me.itmShop)
        Me.grdItems.Columns.Add(Me.itmOtd)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmOuted)
        Me.grdItems.Columns.Add(Me.itmGet)
        Me.grdItems.Columns.Add(Me.itmInc)
        Me.grdItems.Columns.Add(Me.itmOrdType)
        Me.grdItems.Columns.Add(Me.itmIncluded)
        Me.grdItems.Columns.Add(Me.itmAuto)
        Me.grdItems.Columns.Add(Me.itmState)
        Me.grdItems.Columns.Add(Me.itmMark)
        Me.grdItems.Columns.Add(Me.itmLocked)
        Me.grdItems.Columns.Add(Me.itmReserve)
        Me.grdItems.Columns.Add(Me.itmCard)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.DetailGridTemplates.Add(Me.documents)
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBehaviors = CType(256, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedFooterRows.Add(Me.rowOverflow)
        Me.grdItems.FixedFooterRows.Add(Me.rowSummary)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1129, 657)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmNumber
        '
        Me.itmNumber.FormatSpecifier = "000-00-00"
        Me.itmNumber.Title = "Номер"
        Me.itmNumber.VisibleIndex = 0
        Me.itmNumber.Width = 60
        Me.itmNumber.Initialize("itmNumber", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 5
        Me.itmDate.Width = 96
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmCreated
        '
        Me.itmCreated.FormatSpecifier = "g"
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 17
        Me.itmCreated.Width = 92
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmFirm
        '
        Me.itmFirm.Title = "Фирма"
        Me.itmFirm.Visible = False
        Me.itmFirm.VisibleIndex = 13
        Me.itmFirm.Width = 3
        Me.itmFirm.Initialize("itmFirm", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.Title = "Покупатель"
        Me.itmClient.VisibleIndex = 11
        Me.itmClient.Width = 135
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Сумма"
        Me.itmSumm.VisibleIndex = 14
        Me.itmSumm.Width = 94
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmCompleted
        '
        Me.itmCompleted.FormatSpecifier = "d"
        Me.itmCompleted.NullText = "Нет"
        Me.itmCompleted.Title = "Проведен"
        Me.itmCompleted.VisibleIndex = 18
        Me.itmCompleted.Width = 83
        Me.itmCompleted.Initialize("itmCompleted", GetType(Date))
        '
        'itmType
        '
        Me.itmType.Title = "Вид"
        Me.itmType.VisibleIndex = 7
        Me.itmType.Width = 111
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmContract
        '
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 8
        Me.itmContract.Width = 53
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmComment
        '
        Me.itmComment.Title = "Комментарий"
        Me.itmComment.VisibleIndex = 22
        Me.itmComment.Width = 224
        Me.itmComment.Initialize("itmComment", GetType(String))
        '
        'itmShop
        '
        Me.itmShop.Title = "Магазин"
        Me.itmShop.VisibleIndex = 19
        Me.itmShop.Initialize("itmShop", GetType(String))
        '
        'itmOtd
        '
        Me.itmOtd.Title = "Отдел"
        Me.itmOtd.VisibleIndex = 20
        Me.itmOtd.Initialize("itmOtd", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 21
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmOuted
        '
        Me.itmOuted.Title = "Отписан"
        Me.itmOuted.VisibleIndex = 6
        Me.itmOuted.Width = 52
        Me.itmOuted.Initialize("itmOuted", GetType(String))
        '
        'itmGet
        '
        Me.itmGet.Title = "Получатель"
        Me.itmGet.VisibleIndex = 12
        Me.itmGet.Width = 130
        Me.itmGet.Initialize("itmGet", GetType(String))
        '
        'itmInc
        '
        Me.itmInc.FormatSpecifier = "n"
        Me.itmInc.Title = "Остаток"
        Me.itmInc.VisibleIndex = 16
        Me.itmInc.Initialize("itmInc", GetType(Double))
        '
        'itmOrdType
        '
        Me.itmOrdType.Title = "Тип реализации"
        Me.itmOrdType.VisibleIndex = 23
        Me.itmOrdType.Initialize("itmOrdType", GetType(String))
        '
        'itmIncluded
        '
        Me.itmIncluded.FormatSpecifier = "n"
        Me.itmIncluded.Title = "Вложено"
        Me.itmIncluded.VisibleIndex = 15
        Me.itmIncluded.Initialize("itmIncluded", GetType(Double))
        '
        'itmAuto
        '
        Me.itmAuto.Title = "Автомобиль"
        Me.itmAuto.VisibleIndex = 9
        Me.itmAuto.Initialize("itmAuto", GetType(String))
        '
        'itmState
        '
        Me.itmState.Title = "Статус"
        Me.itmState.VisibleIndex = 2
        Me.itmState.Width = 21
        Me.itmState.Initialize("itmState", GetType(System.Drawing.Image))
        '
        'itmMark
        '
        Me.itmMark.Title = "Марка"
        Me.itmMark.VisibleIndex = 10
        Me.itmMark.Initialize("itmMark", GetType(String))
        '
        'itmLocked
        '
        Me.itmLocked.Title = "Блокировка"
        Me.itmLocked.VisibleIndex = 3
        Me.itmLocked.Width = 21
        Me.itmLocked.Initialize("itmLocked", GetType(System.Drawing.Image))
        '
        'itmReserve
        '
        Me.itmReserve.Title = "Резерв"
        Me.itmReserve.VisibleIndex = 4
        Me.itmReserve.Width = 21
        Me.itmReserve.Initialize("itmReserve", GetType(System.Drawing.Image))
        '
        'itmCard
        '
        Me.itmCard.Title = "Карта"
        Me.itmCard.VisibleIndex = 1
        Me.itmCard.Width = 50
        Me.itmCard.Initialize("itmCard", GetType(Integer))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column115)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column117)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column118)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column116)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column119)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column120)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column121)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column122)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column123)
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
        Me.celldataRowTemplate1Column12.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmFirm")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        Me.celldataRowTemplate1Column14.Initialize("itmClient")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmCompleted")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmType")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmContract")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmComment")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmShop")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmOtd")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmOuted")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmGet")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmInc")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmOrdType")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmIncluded")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmAuto")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("itmState")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmMark")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmLocked")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmReserve")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmCard")
        '
        'documents
        '
        Me.documents.Collapsed = True
        Me.documents.Columns.Add(Me.docID)
        Me.documents.Columns.Add(Me.docNumber)
        Me.documents.Columns.Add(Me.docDate)
        Me.documents.Columns.Add(Me.docType)
        Me.documents.Columns.Add(Me.itmOutputed)
        Me.documents.Columns.Add(Me.docAuthor)
        Me.documents.Columns.Add(Me.docCont)
        Me.documents.DataRowTemplate = Me.dataRowTemplate2
        Me.documents.HeaderRows.Add(Me.ColumnManagerRow2)
        '
        'docID
        '
        Me.docID.SortDirection = Xceed.Grid.SortDirection.None
        Me.docID.Title = "Рег №"
        Me.docID.VisibleIndex = 6
        Me.docID.Width = 49
        Me.docID.Initialize("docID", GetType(Integer))
        '
        'docNumber
        '
        Me.docNumber.Title = "Номер"
        Me.docNumber.VisibleIndex = 0
        Me.docNumber.Width = 59
        Me.docNumber.Initialize("docNumber", GetType(Integer))
        '
        'docDate
        '
        Me.docDate.FormatSpecifier = "d"
        Me.docDate.Title = "Дата"
        Me.docDate.VisibleIndex = 1
        Me.docDate.Initialize("docDate", GetType(Date))
        '
        'docType
        '
        Me.docType.Title = "Тип документа"
        Me.docType.VisibleIndex = 2
        Me.docType.Width = 148
        Me.docType.Initialize("docType", GetType(String))
        '
        'itmOutputed
        '
        Me.itmOutputed.Title = "Выдан"
        Me.itmOutputed.VisibleIndex = 4
        Me.itmOutputed.Width = 111
        Me.itmOutputed.Initialize("itmOutputed", GetType(Date))
        '
        'docAuthor
        '
        Me.docAuthor.Title = "Автор"
        Me.docAuthor.VisibleIndex = 5
        Me.docAuthor.Width = 130
        Me.docAuthor.Initialize("docAuthor", GetType(String))
        '
        'docCont
        '
        Me.docCont.Title = "Договор"
        Me.docCont.VisibleIndex = 3
        Me.docCont.Width = 58
        Me.docCont.Initialize("docCont", GetType(Integer))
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
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("docID")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("docNumber")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("docDate")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("docType")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("itmOutputed")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("docAuthor")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("docCont")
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
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("docID")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("docNumber")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("docDate")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("docType")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("itmOutputed")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("docAuthor")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("docCont")
        '
        'rowOverflow
        '
        Me.rowOverflow.BackColor = System.Drawing.Color.OrangeRed
        Me.rowOverflow.CanBeCurrent = False
        Me.rowOverflow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rowOverflow.ForeColor = System.Drawing.Color.White
        Me.rowOverflow.MinHeight = 21
        Me.rowOverflow.Text = "Возвращенный список слишком велик (3000 записей), ограничте его дополнительными " &
    "условиями."
        Me.rowOverflow.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'rowSummary
        '
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmNumber)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmCreated)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmFirm)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmClient)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmSumm)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmCompleted)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmType)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmContract)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmComment)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmShop)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmOtd)
        Me.rowSummary.Cells.Add(Me.cellSummaryRow1itmAuthor)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn1)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn11)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn12)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn14)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn15)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn13)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn16)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn17)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn18)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn19)
        Me.rowSummary.Cells.Add(Me.cellrowSummaryColumn110)
        Me.rowSummary.MinHeight = 21
        Me.rowSummary.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmNumber
        '
        Me.cellSummaryRow1itmNumber.Initialize("itmNumber")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellSummaryRow1itmCreated
        '
        Me.cellSummaryRow1itmCreated.Initialize("itmCreated")
        '
        'cellSummaryRow1itmFirm
        '
        Me.cellSummaryRow1itmFirm.Initialize("itmFirm")
        '
        'cellSummaryRow1itmClient
        '
        Me.cellSummaryRow1itmClient.Initialize("itmClient")
        '
        'cellSummaryRow1itmSumm
        '
        Me.cellSummaryRow1itmSumm.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellSummaryRow1itmSumm.Initialize("itmSumm")
        '
        'cellSummaryRow1itmCompleted
        '
        Me.cellSummaryRow1itmCompleted.Initialize("itmCompleted")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1itmContract
        '
        Me.cellSummaryRow1itmContract.Initialize("itmContract")
        '
        'cellSummaryRow1itmComment
        '
        Me.cellSummaryRow1itmComment.Initialize("itmComment")
        '
        'cellSummaryRow1itmShop
        '
        Me.cellSummaryRow1itmShop.Initialize("itmShop")
        '
        'cellSummaryRow1itmOtd
        '
        Me.cellSummaryRow1itmOtd.Initialize("itmOtd")
        '
        'cellSummaryRow1itmAuthor
        '
        Me.cellSummaryRow1itmAuthor.Initialize("itmAuthor")
        '
        'cellrowSummaryColumn1
        '
        Me.cellrowSummaryColumn1.Initialize("itmOuted")
        '
        'cellrowSummaryColumn11
        '
        Me.cellrowSummaryColumn11.Initialize("itmGet")
        '
        'cellrowSummaryColumn12
        '
        Me.cellrowSummaryColumn12.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellrowSummaryColumn12.Initialize("itmInc")
        '
        'cellrowSummaryColumn14
        '
        Me.cellrowSummaryColumn14.Initialize("itmOrdType")
        '
        'cellrowSummaryColumn15
        '
        Me.cellrowSummaryColumn15.StatFunction = CType(4, Xceed.Grid.StatFunction)
        Me.cellrowSummaryColumn15.Initialize("itmIncluded")
        '
        'cellrowSummaryColumn13
        '
        Me.cellrowSummaryColumn13.Initialize("itmAuto")
        '
        'cellrowSummaryColumn16
        '
        Me.cellrowSummaryColumn16.Initialize("itmState")
        '
        'cellrowSummaryColumn17
        '
        Me.cellrowSummaryColumn17.Initialize("itmMark")
        '
        'cellrowSummaryColumn18
        '
        Me.cellrowSummaryColumn18.Initialize("itmLocked")
        '
        'cellrowSummaryColumn19
        '
        Me.cellrowSummaryColumn19.Initialize("itmReserve")
        '
        'cellrowSummaryColumn110
        '
        Me.cellrowSummaryColumn110.Initialize("itmCard")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column115)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column117)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column118)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column116)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column119)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column120)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column121)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column122)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column123)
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
        Me.cellColumnManagerRow1Column12.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmFirm")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmCompleted")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmType")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmComment")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmShop")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmOtd")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmOuted")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmGet")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmInc")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmOrdType")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmIncluded")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmAuto")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmState")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmMark")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmLocked")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmReserve")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmCard")
        '
        'ctxPeriods
        '
        Me.ctxPeriods.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnToday, Me.btnYesterday, Me.btnThisWeek, Me.ToolStripSeparator3, Me.btnLastWeek, Me.btnLastMonth})
        Me.ctxPeriods.Name = "ctxPeriods"
        Me.ctxPeriods.Size = New System.Drawing.Size(187, 120)
        '
        'btnToday
        '
        Me.btnToday.Name = "btnToday"
        Me.btnToday.Size = New System.Drawing.Size(186, 22)
        Me.btnToday.Text = "Сегодня"
        '
        'btnYesterday
        '
        Me.btnYesterday.Name = "btnYesterday"
        Me.btnYesterday.Size = New System.Drawing.Size(186, 22)
        Me.btnYesterday.Text = "Вчера"
        '
        'btnThisWeek
        '
        Me.btnThisWeek.Name = "btnThisWeek"
        Me.btnThisWeek.Size = New System.Drawing.Size(186, 22)
        Me.btnThisWeek.Text = "На этой неделе"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(183, 6)
        '
        'btnLastWeek
        '
        Me.btnLastWeek.Name = "btnLastWeek"
        Me.btnLastWeek.Size = New System.Drawing.Size(186, 22)
        Me.btnLastWeek.Text = "На прошлой неделе"
        '
        'btnLastMonth
        '
        Me.btnLastMonth.Name = "btnLastMonth"
        Me.btnLastMonth.Size = New System.Drawing.Size(186, 22)
        Me.btnLastMonth.Text = "В прошлом месяце"
        '
        'chkNulled
        '
        Me.chkNulled.AutoSize = True
        Me.chkNulled.Location = New System.Drawing.Point(5, 168)
        Me.chkNulled.Name = "chkNulled"
        Me.chkNulled.Size = New System.Drawing.Size(177, 17)
        Me.chkNulled.TabIndex = 6
        Me.chkNulled.Text = "Показывать аннулированные"
        Me.chkNulled.UseVisualStyleBackColor = True
        '
        'chkReserved
        '
        Me.chkReserved.AutoSize = True
        Me.chkReserved.Location = New System.Drawing.Point(5, 147)
        Me.chkReserved.Name = "chkReserved"
        Me.chkReserved.Size = New System.Drawing.Size(76, 17)
        Me.chkReserved.TabIndex = 5
        Me.chkReserved.Text = "В резерве"
        Me.chkReserved.UseVisualStyleBackColor = True
        '
        'cmbView
        '
        Me.cmbView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbView.FormattingEnabled = True
        Me.cmbView.Items.AddRange(New Object() {"Все виды реализации"})
        Me.cmbView.Location = New System.Drawing.Point(3, 118)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(228, 21)
        Me.cmbView.TabIndex = 4
        '
        'cmbOutMode
        '
        Me.cmbOutMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOutMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutMode.FormattingEnabled = True
        Me.cmbOutMode.Items.AddRange(New Object() {"Все статусы отписки", "Не отписанные", "Отписанные со свободными средствами", "Отписанные", "Вложенные"})
        Me.cmbOutMode.Location = New System.Drawing.Point(3, 63)
        Me.cmbOutMode.Name = "cmbOutMode"
        Me.cmbOutMode.Size = New System.Drawing.Size(228, 21)
        Me.cmbOutMode.TabIndex = 2
        '
        'treeObject
        '
        Me.treeObject.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeObject.Location = New System.Drawing.Point(4, 192)
        Me.treeObject.Name = "treeObject"
        Me.treeObject.Size = New System.Drawing.Size(227, 462)
        Me.treeObject.TabIndex = 7
        '
        'cmbOrg
        '
        Me.cmbOrg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOrg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrg.FormattingEnabled = True
        Me.cmbOrg.Location = New System.Drawing.Point(3, 3)
        Me.cmbOrg.Name = "cmbOrg"
        Me.cmbOrg.Size = New System.Drawing.Size(228, 21)
        Me.cmbOrg.TabIndex = 0
        '
        'ctxOrder
        '
        Me.ctxOrder.Name = "ctxOrder"
        Me.ctxOrder.Size = New System.Drawing.Size(61, 4)
        '
        'ctxDocuments
        '
        Me.ctxDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrint, Me.ToolStripSeparator6, Me.btnLinkedRealisations, Me.btnEdit, Me.btnDeleteDoc, Me.ToolStripSeparator5, Me.btnMakeOutput, Me.btnDK})
        Me.ctxDocuments.Name = "ctxDocuments"
        Me.ctxDocuments.Size = New System.Drawing.Size(212, 148)
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(211, 22)
        Me.btnPrint.Text = "Печать..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(208, 6)
        '
        'btnLinkedRealisations
        '
        Me.btnLinkedRealisations.Name = "btnLinkedRealisations"
        Me.btnLinkedRealisations.Size = New System.Drawing.Size(211, 22)
        Me.btnLinkedRealisations.Text = "Связанные реализации..."
        '
        'btnEdit
        '
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(211, 22)
        Me.btnEdit.Text = "Атрибуты документа"
        '
        'btnDeleteDoc
        '
        Me.btnDeleteDoc.Image = CType(resources.GetObject("btnDeleteDoc.Image"), System.Drawing.Image)
        Me.btnDeleteDoc.Name = "btnDeleteDoc"
        Me.btnDeleteDoc.Size = New System.Drawing.Size(211, 22)
        Me.btnDeleteDoc.Text = "Удалить"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(208, 6)
        '
        'btnMakeOutput
        '
        Me.btnMakeOutput.Name = "btnMakeOutput"
        Me.btnMakeOutput.Size = New System.Drawing.Size(211, 22)
        Me.btnMakeOutput.Text = "Пометка о выдаче..."
        '
        'btnDK
        '
        Me.btnDK.Name = "btnDK"
        Me.btnDK.Size = New System.Drawing.Size(211, 22)
        Me.btnDK.Text = "Проводки"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 27)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbCompleted)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkNulled)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbOrg)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkReserved)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbView)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbOutMode)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeObject)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1376, 657)
        Me.SplitContainerControl1.SplitterPosition = 237
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'cmbCompleted
        '
        Me.cmbCompleted.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompleted.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompleted.FormattingEnabled = True
        Me.cmbCompleted.Items.AddRange(New Object() {"Проведенные и нет", "Проведенные", "Не проведенные"})
        Me.cmbCompleted.Location = New System.Drawing.Point(3, 36)
        Me.cmbCompleted.Name = "cmbCompleted"
        Me.cmbCompleted.Size = New System.Drawing.Size(228, 21)
        Me.cmbCompleted.TabIndex = 1
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar4})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnClose, Me.btnRefresh, Me.btnDelete})
        Me.BarManager1.MaxItemId = 3
        '
        'Bar4
        '
        Me.Bar4.BarName = "Custom 5"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnClose), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRefresh, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDelete, True)})
        Me.Bar4.Text = "Custom 5"
        '
        'btnClose
        '
        Me.btnClose.AccessibleName = "btnClose"
        Me.btnClose.Alignment = CType(1, DevExpress.XtraBars.BarItemLinkAlignment)
        Me.btnClose.Caption = "Закрыть"
        Me.btnClose.Hint = "Закрыть"
        Me.btnClose.Id = 0
        Me.btnClose.Name = "btnClose"
        Me.btnClose.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleName = "btnRefresh"
        Me.btnRefresh.Alignment = CType(1, DevExpress.XtraBars.BarItemLinkAlignment)
        Me.btnRefresh.Caption = "Обновить"
        Me.btnRefresh.Hint = "Обновить"
        Me.btnRefresh.Id = 1
        Me.btnRefresh.ImageOptions.SvgImage = CType(resources.GetObject("btnRefresh.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleName = "btnDelete"
        Me.btnDelete.Alignment = CType(1, DevExpress.XtraBars.BarItemLinkAlignment)
        Me.btnDelete.Caption = "Аннулировать"
        Me.btnDelete.Hint = "Аннулировать"
        Me.btnDelete.Id = 2
        Me.btnDelete.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1376, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 684)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1376, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 27)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 657)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1379, 27)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 657)
        '
        'frmOrdersJournal
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1382, 687)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmOrdersJournal"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал реализации"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.documents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rowSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxPeriods.ResumeLayout(False)
        Me.ctxDocuments.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        Me.SplitContainerControl1.Panel1.PerformLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
