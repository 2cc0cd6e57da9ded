Partial Class frmContracts
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContracts))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintreestrGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReestBalances = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOborots = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmContragent = New Xceed.Grid.Column()
        Me.itmTill = New Xceed.Grid.Column()
        Me.itmOutputed = New Xceed.Grid.Column()
        Me.itmSigned = New Xceed.Grid.Column()
        Me.itmINN = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmCurrent = New Xceed.Grid.Column()
        Me.itmOrg = New Xceed.Grid.Column()
        Me.getName = New Xceed.Grid.Column()
        Me.contTitle = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmAssign = New Xceed.Grid.Column()
        Me.itmReal = New Xceed.Grid.Column()
        Me.intInNum = New Xceed.Grid.Column()
        Me.itmLimit = New Xceed.Grid.Column()
        Me.itmFirstOute = New Xceed.Grid.Column()
        Me.itmPlus = New Xceed.Grid.Column()
        Me.itmMinus = New Xceed.Grid.Column()
        Me.itmPayMode = New Xceed.Grid.Column()
        Me.itmCollect = New Xceed.Grid.Column()
        Me.itmPayDays = New Xceed.Grid.Column()
        Me.contManager = New Xceed.Grid.Column()
        Me.itmAtt = New Xceed.Grid.Column()
        Me.itmClosed = New Xceed.Grid.Column()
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
        Me.celldataRowTemplate1Column119 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column120 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column121 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column122 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column123 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column124 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column125 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column126 = New Xceed.Grid.DataCell()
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
        Me.cellColumnManagerRow1Column119 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column120 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column121 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column122 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column123 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column124 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column125 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column126 = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calBalancesPer = New System.Windows.Forms.DateTimePicker()
        Me.treeModes = New System.Windows.Forms.TreeView()
        Me.chkActiveOnly = New System.Windows.Forms.CheckBox()
        Me.btnOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeType = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLinked = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRealisations = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReturnsPerCont = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBuhBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClientCompareActs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnReLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuState = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCloseContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOpenContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBalanceMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAssign = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMoveTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUnassign = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAssignManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxContract = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCreateRealisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxContract.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnDelete, Me.ToolStripSeparator5, Me.btnRefresh, Me.mnuPrint, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1437, 25)
        Me.toolPrimary.TabIndex = 1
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
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintreestrGraph, Me.btnReestBalances, Me.btnOborots})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnPrintreestrGraph
        '
        Me.btnPrintreestrGraph.Name = "btnPrintreestrGraph"
        Me.btnPrintreestrGraph.Size = New System.Drawing.Size(289, 22)
        Me.btnPrintreestrGraph.Text = "Реестр договоров с условиями оплаты"
        '
        'btnReestBalances
        '
        Me.btnReestBalances.Name = "btnReestBalances"
        Me.btnReestBalances.Size = New System.Drawing.Size(289, 22)
        Me.btnReestBalances.Text = "Реестр балансов на дату"
        '
        'btnOborots
        '
        Me.btnOborots.Name = "btnOborots"
        Me.btnOborots.Size = New System.Drawing.Size(289, 22)
        Me.btnOborots.Text = "Обороты по договорам"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        Me.txtSearch.Size = New System.Drawing.Size(200, 25)
        Me.txtSearch.ToolTipText = "Если число поиск по номеру договора, иначе наименование, ИНН, Клиент"
        '
        'btnSearch
        '
        Me.btnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmContragent)
        Me.grdItems.Columns.Add(Me.itmTill)
        Me.grdItems.Columns.Add(Me.itmOutputed)
        Me.grdItems.Columns.Add(Me.itmSigned)
        Me.grdItems.Columns.Add(Me.itmINN)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmCurrent)
        Me.grdItems.Columns.Add(Me.itmOrg)
        Me.grdItems.Columns.Add(Me.getName)
        Me.grdItems.Columns.Add(Me.contTitle)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmAssign)
        Me.grdItems.Columns.Add(Me.itmReal)
        Me.grdItems.Columns.Add(Me.intInNum)
        Me.grdItems.Columns.Add(Me.itmLimit)
        Me.grdItems.Columns.Add(Me.itmFirstOute)
        Me.grdItems.Columns.Add(Me.itmPlus)
        Me.grdItems.Columns.Add(Me.itmMinus)
        Me.grdItems.Columns.Add(Me.itmPayMode)
        Me.grdItems.Columns.Add(Me.itmCollect)
        Me.grdItems.Columns.Add(Me.itmPayDays)
        Me.grdItems.Columns.Add(Me.contManager)
        Me.grdItems.Columns.Add(Me.itmAtt)
        Me.grdItems.Columns.Add(Me.itmClosed)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1244, 641)
        Me.grdItems.TabIndex = 0
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Номер"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 42
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDate
        '
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 7
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmType
        '
        Me.itmType.Title = "Тип договора"
        Me.itmType.VisibleIndex = 12
        Me.itmType.Width = 181
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmContragent
        '
        Me.itmContragent.Title = "Контрагент"
        Me.itmContragent.VisibleIndex = 23
        Me.itmContragent.Width = 274
        Me.itmContragent.Initialize("itmContragent", GetType(String))
        '
        'itmTill
        '
        Me.itmTill.FormatSpecifier = "d"
        Me.itmTill.Title = "Срок договора"
        Me.itmTill.VisibleIndex = 8
        Me.itmTill.Width = 88
        Me.itmTill.Initialize("itmTill", GetType(Date))
        '
        'itmOutputed
        '
        Me.itmOutputed.Title = "Выдан"
        Me.itmOutputed.VisibleIndex = 10
        Me.itmOutputed.Width = 28
        Me.itmOutputed.Initialize("itmOutputed", GetType(Boolean))
        '
        'itmSigned
        '
        Me.itmSigned.Title = "Подписан"
        Me.itmSigned.VisibleIndex = 11
        Me.itmSigned.Width = 31
        Me.itmSigned.Initialize("itmSigned", GetType(Boolean))
        '
        'itmINN
        '
        Me.itmINN.Title = "ИНН"
        Me.itmINN.VisibleIndex = 25
        Me.itmINN.Width = 115
        Me.itmINN.Initialize("itmINN", GetType(String))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 14
        Me.itmBalance.Width = 88
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmCurrent
        '
        Me.itmCurrent.FormatSpecifier = "n"
        Me.itmCurrent.Title = "Просрочка"
        Me.itmCurrent.VisibleIndex = 15
        Me.itmCurrent.Width = 89
        Me.itmCurrent.Initialize("itmCurrent", GetType(Double))
        '
        'itmOrg
        '
        Me.itmOrg.Title = "Организация"
        Me.itmOrg.VisibleIndex = 4
        Me.itmOrg.Width = 128
        Me.itmOrg.Initialize("itmOrg", GetType(String))
        '
        'getName
        '
        Me.getName.NullText = "Тот же"
        Me.getName.Title = "Получатель"
        Me.getName.VisibleIndex = 24
        Me.getName.Initialize("getName", GetType(String))
        '
        'contTitle
        '
        Me.contTitle.Title = "Наименование"
        Me.contTitle.VisibleIndex = 3
        Me.contTitle.Width = 105
        Me.contTitle.Initialize("contTitle", GetType(String))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 26
        Me.itmAuthor.Width = 117
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmAssign
        '
        Me.itmAssign.Title = "Использование"
        Me.itmAssign.VisibleIndex = 6
        Me.itmAssign.Width = 87
        Me.itmAssign.Initialize("itmAssign", GetType(String))
        '
        'itmReal
        '
        Me.itmReal.FormatSpecifier = "n"
        Me.itmReal.Title = "Управленческий"
        Me.itmReal.VisibleIndex = 17
        Me.itmReal.Width = 89
        Me.itmReal.Initialize("itmReal", GetType(Double))
        '
        'intInNum
        '
        Me.intInNum.Title = "Вх. номер"
        Me.intInNum.VisibleIndex = 2
        Me.intInNum.Initialize("intInNum", GetType(String))
        '
        'itmLimit
        '
        Me.itmLimit.FormatSpecifier = "n"
        Me.itmLimit.Title = "Лимит долга"
        Me.itmLimit.VisibleIndex = 22
        Me.itmLimit.Width = 87
        Me.itmLimit.Initialize("itmLimit", GetType(Double))
        '
        'itmFirstOute
        '
        Me.itmFirstOute.Title = "Не отписано, дн."
        Me.itmFirstOute.VisibleIndex = 19
        Me.itmFirstOute.Width = 81
        Me.itmFirstOute.Initialize("itmFirstOute", GetType(Integer))
        '
        'itmPlus
        '
        Me.itmPlus.Title = "Оплата, дн."
        Me.itmPlus.VisibleIndex = 16
        Me.itmPlus.Width = 45
        Me.itmPlus.Initialize("itmPlus", GetType(Integer))
        '
        'itmMinus
        '
        Me.itmMinus.Title = "Отгрузка"
        Me.itmMinus.VisibleIndex = 18
        Me.itmMinus.Width = 38
        Me.itmMinus.Initialize("itmMinus", GetType(Integer))
        '
        'itmPayMode
        '
        Me.itmPayMode.Title = "Режим оплаты"
        Me.itmPayMode.VisibleIndex = 13
        Me.itmPayMode.Initialize("itmPayMode", GetType(String))
        '
        'itmCollect
        '
        Me.itmCollect.Title = "Отсрочка оформления, дн."
        Me.itmCollect.VisibleIndex = 20
        Me.itmCollect.Width = 51
        Me.itmCollect.Initialize("itmCollect", GetType(Integer))
        '
        'itmPayDays
        '
        Me.itmPayDays.Title = "Отсрочка оплаты, р. дн."
        Me.itmPayDays.VisibleIndex = 21
        Me.itmPayDays.Width = 51
        Me.itmPayDays.Initialize("itmPayDays", GetType(Integer))
        '
        'contManager
        '
        Me.contManager.Title = "Ответственный"
        Me.contManager.VisibleIndex = 5
        Me.contManager.Initialize("contManager", GetType(String))
        '
        'itmAtt
        '
        Me.itmAtt.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmAtt.Title = "Вложения"
        Me.itmAtt.VisibleIndex = 1
        Me.itmAtt.Width = 21
        Me.itmAtt.Initialize("itmAtt", GetType(System.Drawing.Image))
        '
        'itmClosed
        '
        Me.itmClosed.Title = "Закрыт"
        Me.itmClosed.Visible = False
        Me.itmClosed.VisibleIndex = 9
        Me.itmClosed.Initialize("itmClosed", GetType(Date))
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
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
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
        Me.celldataRowTemplate1Column13.Initialize("itmContragent")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmTill")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmOutputed")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmSigned")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmINN")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmCurrent")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmOrg")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("getName")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("contTitle")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmAssign")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmReal")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("intInNum")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmLimit")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmFirstOute")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("itmPlus")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmMinus")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmPayMode")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmCollect")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmPayDays")
        '
        'celldataRowTemplate1Column124
        '
        Me.celldataRowTemplate1Column124.Initialize("contManager")
        '
        'celldataRowTemplate1Column125
        '
        Me.celldataRowTemplate1Column125.Initialize("itmAtt")
        '
        'celldataRowTemplate1Column126
        '
        Me.celldataRowTemplate1Column126.Initialize("itmClosed")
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
        Me.cellColumnManagerRow1Column13.Initialize("itmContragent")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmTill")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmOutputed")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmSigned")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmINN")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmCurrent")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmOrg")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("getName")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("contTitle")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmAssign")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmReal")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("intInNum")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmLimit")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmFirstOute")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmPlus")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmMinus")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmPayMode")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmCollect")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmPayDays")
        '
        'cellColumnManagerRow1Column124
        '
        Me.cellColumnManagerRow1Column124.Initialize("contManager")
        '
        'cellColumnManagerRow1Column125
        '
        Me.cellColumnManagerRow1Column125.Initialize("itmAtt")
        '
        'cellColumnManagerRow1Column126
        '
        Me.cellColumnManagerRow1Column126.Initialize("itmClosed")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Баланс на:"
        '
        'calBalancesPer
        '
        Me.calBalancesPer.Checked = False
        Me.calBalancesPer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBalancesPer.Location = New System.Drawing.Point(69, 7)
        Me.calBalancesPer.Name = "calBalancesPer"
        Me.calBalancesPer.ShowCheckBox = True
        Me.calBalancesPer.Size = New System.Drawing.Size(100, 21)
        Me.calBalancesPer.TabIndex = 15
        '
        'treeModes
        '
        Me.treeModes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.treeModes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeModes.Location = New System.Drawing.Point(4, 60)
        Me.treeModes.Name = "treeModes"
        Me.treeModes.Size = New System.Drawing.Size(178, 578)
        Me.treeModes.TabIndex = 4
        '
        'chkActiveOnly
        '
        Me.chkActiveOnly.AutoSize = True
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.Location = New System.Drawing.Point(9, 35)
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.Size = New System.Drawing.Size(137, 17)
        Me.chkActiveOnly.TabIndex = 1
        Me.chkActiveOnly.Text = "Только действующие"
        Me.chkActiveOnly.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(224, 22)
        Me.btnOpen.Text = "Открыть"
        '
        'mnuChangeType
        '
        Me.mnuChangeType.Name = "mnuChangeType"
        Me.mnuChangeType.Size = New System.Drawing.Size(224, 22)
        Me.mnuChangeType.Text = "Сменить тип..."
        '
        'btnPrintForm
        '
        Me.btnPrintForm.Image = CType(resources.GetObject("btnPrintForm.Image"), System.Drawing.Image)
        Me.btnPrintForm.Name = "btnPrintForm"
        Me.btnPrintForm.Size = New System.Drawing.Size(224, 22)
        Me.btnPrintForm.Text = "Печатная форма..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(221, 6)
        '
        'mnuLinked
        '
        Me.mnuLinked.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRealisations, Me.btnReturnsPerCont, Me.btnDocuments, Me.btnBuhBalance, Me.btn, Me.btnClientCompareActs, Me.ToolStripSeparator7, Me.btnReLink})
        Me.mnuLinked.Image = CType(resources.GetObject("mnuLinked.Image"), System.Drawing.Image)
        Me.mnuLinked.Name = "mnuLinked"
        Me.mnuLinked.Size = New System.Drawing.Size(224, 22)
        Me.mnuLinked.Text = "Связанные..."
        '
        'btnRealisations
        '
        Me.btnRealisations.Image = My.Resources.Resources.book
        Me.btnRealisations.Name = "btnRealisations"
        Me.btnRealisations.Size = New System.Drawing.Size(208, 22)
        Me.btnRealisations.Text = "Реализации"
        '
        'btnReturnsPerCont
        '
        Me.btnReturnsPerCont.Name = "btnReturnsPerCont"
        Me.btnReturnsPerCont.Size = New System.Drawing.Size(208, 22)
        Me.btnReturnsPerCont.Text = "Возвраты"
        '
        'btnDocuments
        '
        Me.btnDocuments.Name = "btnDocuments"
        Me.btnDocuments.Size = New System.Drawing.Size(208, 22)
        Me.btnDocuments.Text = "Первичные документы"
        '
        'btnBuhBalance
        '
        Me.btnBuhBalance.Name = "btnBuhBalance"
        Me.btnBuhBalance.Size = New System.Drawing.Size(208, 22)
        Me.btnBuhBalance.Text = "Бухгалтерский баланс"
        '
        'btn
        '
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(208, 22)
        Me.btn.Text = "Управленческий баланс"
        '
        'btnClientCompareActs
        '
        Me.btnClientCompareActs.Name = "btnClientCompareActs"
        Me.btnClientCompareActs.Size = New System.Drawing.Size(208, 22)
        Me.btnClientCompareActs.Text = "Акты сверки"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(205, 6)
        '
        'btnReLink
        '
        Me.btnReLink.Image = CType(resources.GetObject("btnReLink.Image"), System.Drawing.Image)
        Me.btnReLink.Name = "btnReLink"
        Me.btnReLink.Size = New System.Drawing.Size(208, 22)
        Me.btnReLink.Text = "Перенести движения"
        '
        'mnuState
        '
        Me.mnuState.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCloseContract, Me.btnOpenContract})
        Me.mnuState.Name = "mnuState"
        Me.mnuState.Size = New System.Drawing.Size(224, 22)
        Me.mnuState.Text = "Статус"
        '
        'btnCloseContract
        '
        Me.btnCloseContract.Image = CType(resources.GetObject("btnCloseContract.Image"), System.Drawing.Image)
        Me.btnCloseContract.Name = "btnCloseContract"
        Me.btnCloseContract.Size = New System.Drawing.Size(169, 22)
        Me.btnCloseContract.Text = "Закрыть договор"
        '
        'btnOpenContract
        '
        Me.btnOpenContract.Name = "btnOpenContract"
        Me.btnOpenContract.Size = New System.Drawing.Size(169, 22)
        Me.btnOpenContract.Text = "Открыть договор"
        '
        'btnBalanceMove
        '
        Me.btnBalanceMove.Name = "btnBalanceMove"
        Me.btnBalanceMove.Size = New System.Drawing.Size(224, 22)
        Me.btnBalanceMove.Text = "Взаимозачет по договору..."
        '
        'mnuAssign
        '
        Me.mnuAssign.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMoveTo, Me.btnAssignManager})
        Me.mnuAssign.Name = "mnuAssign"
        Me.mnuAssign.Size = New System.Drawing.Size(224, 22)
        Me.mnuAssign.Text = "Ответственность"
        '
        'mnuMoveTo
        '
        Me.mnuMoveTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUnassign})
        Me.mnuMoveTo.Name = "mnuMoveTo"
        Me.mnuMoveTo.Size = New System.Drawing.Size(220, 22)
        Me.mnuMoveTo.Text = "Приявзать к..."
        '
        'btnUnassign
        '
        Me.btnUnassign.Name = "btnUnassign"
        Me.btnUnassign.Size = New System.Drawing.Size(162, 22)
        Me.btnUnassign.Text = "Сделать общим"
        '
        'btnAssignManager
        '
        Me.btnAssignManager.Image = CType(resources.GetObject("btnAssignManager.Image"), System.Drawing.Image)
        Me.btnAssignManager.Name = "btnAssignManager"
        Me.btnAssignManager.Size = New System.Drawing.Size(220, 22)
        Me.btnAssignManager.Text = "Назначить ответственного"
        '
        'ctxContract
        '
        Me.ctxContract.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnPrintForm, Me.btnBalanceMove, Me.btnCreateRealisation, Me.ToolStripSeparator3, Me.mnuLinked, Me.mnuState, Me.mnuAssign, Me.ToolStripSeparator4, Me.mnuChangeType})
        Me.ctxContract.Name = "ctxContract"
        Me.ctxContract.Size = New System.Drawing.Size(225, 192)
        '
        'btnCreateRealisation
        '
        Me.btnCreateRealisation.Name = "btnCreateRealisation"
        Me.btnCreateRealisation.Size = New System.Drawing.Size(224, 22)
        Me.btnCreateRealisation.Text = "Создать реализацию..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(221, 6)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.calBalancesPer)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chkActiveOnly)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.treeModes)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1437, 641)
        Me.SplitContainerControl1.SplitterPosition = 181
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmContracts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1443, 672)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmContracts"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал договоров"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxContract.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
