<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankIOJournal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankIOJournal))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintReestr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmID = New Xceed.Grid.Column()
        Me.itmOrg = New Xceed.Grid.Column()
        Me.itmContract = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmInNumber = New Xceed.Grid.Column()
        Me.itmSumm = New Xceed.Grid.Column()
        Me.itmDescription = New Xceed.Grid.Column()
        Me.itmType = New Xceed.Grid.Column()
        Me.itmAccepted = New Xceed.Grid.Column()
        Me.itmDate = New Xceed.Grid.Column()
        Me.itmOut = New Xceed.Grid.Column()
        Me.itmBalance = New Xceed.Grid.Column()
        Me.itmCreated = New Xceed.Grid.Column()
        Me.itmAuthor = New Xceed.Grid.Column()
        Me.itmAccept = New Xceed.Grid.Column()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column16 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column17 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column18 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column19 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column110 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column111 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column112 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column113 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column114 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmID = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmOrg = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmContract = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmClient = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmInNumber = New Xceed.Grid.SummaryCell()
        Me.cellIN = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDescription = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmType = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmAccepted = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDate = New Xceed.Grid.SummaryCell()
        Me.cellOUT = New Xceed.Grid.SummaryCell()
        Me.cellTotla = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.ValueRow1 = New Xceed.Grid.ValueRow()
        Me.cellValueRow1itmID1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmOrg1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmContract1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmClient1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmInNumber1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmSumm1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmDescription1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmType1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmAccepted1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmDate1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmOut1 = New Xceed.Grid.ValueCell()
        Me.cellTotalBalance = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column1 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column11 = New Xceed.Grid.ValueCell()
        Me.cellValueRow1Column12 = New Xceed.Grid.ValueCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column17 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column18 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column19 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column110 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column111 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column112 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column113 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column114 = New Xceed.Grid.ColumnManagerCell()
        Me.rolSaldo = New Xceed.Grid.ValueRow()
        Me.cellValueRow1itmID = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmOrg = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmContract = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmClient = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmInNumber = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmSumm = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmDescription = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmType = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmAccepted = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmDate = New Xceed.Grid.ValueCell()
        Me.cellValueRow1itmOut = New Xceed.Grid.ValueCell()
        Me.cellSaldo = New Xceed.Grid.ValueCell()
        Me.cellrolSaldoColumn1 = New Xceed.Grid.ValueCell()
        Me.cellrolSaldoColumn11 = New Xceed.Grid.ValueCell()
        Me.cellrolSaldoColumn12 = New Xceed.Grid.ValueCell()
        Me.pnlPrimary = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlNavigator = New Janus.Windows.UI.Dock.UIPanel()
        Me.pnlNavigatorContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.cmbTypes = New System.Windows.Forms.ComboBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkLastMonth = New System.Windows.Forms.LinkLabel()
        Me.cmbRS = New System.Windows.Forms.ComboBox()
        Me.cmbOrgs = New System.Windows.Forms.ComboBox()
        Me.cmbDateMode = New System.Windows.Forms.ComboBox()
        Me.calEnd = New System.Windows.Forms.DateTimePicker()
        Me.calBegin = New System.Windows.Forms.DateTimePicker()
        Me.ctxItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnConvertTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUnAccept = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rolSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNavigator.SuspendLayout()
        Me.pnlNavigatorContainer.SuspendLayout()
        Me.ctxItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.mnuPrint, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1433, 25)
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
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(71, 22)
        Me.btnDelete.Text = "Удалить"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintReestr})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnPrintReestr
        '
        Me.btnPrintReestr.Name = "btnPrintReestr"
        Me.btnPrintReestr.Size = New System.Drawing.Size(168, 22)
        Me.btnPrintReestr.Text = "Печать реестра..."
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripLabel1.Text = "Поиск:"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmOrg)
        Me.grdItems.Columns.Add(Me.itmContract)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmInNumber)
        Me.grdItems.Columns.Add(Me.itmSumm)
        Me.grdItems.Columns.Add(Me.itmDescription)
        Me.grdItems.Columns.Add(Me.itmType)
        Me.grdItems.Columns.Add(Me.itmAccepted)
        Me.grdItems.Columns.Add(Me.itmDate)
        Me.grdItems.Columns.Add(Me.itmOut)
        Me.grdItems.Columns.Add(Me.itmBalance)
        Me.grdItems.Columns.Add(Me.itmCreated)
        Me.grdItems.Columns.Add(Me.itmAuthor)
        Me.grdItems.Columns.Add(Me.itmAccept)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.ErrorBackColor = System.Drawing.Color.OrangeRed
        Me.grdItems.ErrorBehaviors = CType(384, Xceed.Grid.ErrorBehaviors)
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedFooterRows.Add(Me.ValueRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.rolSaldo)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(279, 31)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1154, 663)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Запись"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 59
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmOrg
        '
        Me.itmOrg.Title = "Организация"
        Me.itmOrg.VisibleIndex = 4
        Me.itmOrg.Width = 172
        Me.itmOrg.Initialize("itmOrg", GetType(String))
        '
        'itmContract
        '
        Me.itmContract.NullText = "Нет"
        Me.itmContract.Title = "Договор"
        Me.itmContract.VisibleIndex = 5
        Me.itmContract.Width = 62
        Me.itmContract.Initialize("itmContract", GetType(Integer))
        '
        'itmClient
        '
        Me.itmClient.NullText = "Нет"
        Me.itmClient.Title = "Контрагент"
        Me.itmClient.VisibleIndex = 6
        Me.itmClient.Width = 181
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmInNumber
        '
        Me.itmInNumber.Title = "Входящий номер"
        Me.itmInNumber.VisibleIndex = 7
        Me.itmInNumber.Initialize("itmInNumber", GetType(String))
        '
        'itmSumm
        '
        Me.itmSumm.FormatSpecifier = "n"
        Me.itmSumm.Title = "Приход"
        Me.itmSumm.VisibleIndex = 8
        Me.itmSumm.Width = 97
        Me.itmSumm.Initialize("itmSumm", GetType(Double))
        '
        'itmDescription
        '
        Me.itmDescription.Title = "Описание"
        Me.itmDescription.VisibleIndex = 12
        Me.itmDescription.Width = 407
        Me.itmDescription.Initialize("itmDescription", GetType(String))
        '
        'itmType
        '
        Me.itmType.Title = "Тип"
        Me.itmType.VisibleIndex = 3
        Me.itmType.Width = 147
        Me.itmType.Initialize("itmType", GetType(String))
        '
        'itmAccepted
        '
        Me.itmAccepted.NullText = "Нет"
        Me.itmAccepted.Title = "Проведен"
        Me.itmAccepted.VisibleIndex = 11
        Me.itmAccepted.Width = 98
        Me.itmAccepted.Initialize("itmAccepted", GetType(Date))
        '
        'itmDate
        '
        Me.itmDate.FormatSpecifier = "d"
        Me.itmDate.Title = "Дата"
        Me.itmDate.VisibleIndex = 1
        Me.itmDate.Width = 90
        Me.itmDate.Initialize("itmDate", GetType(Date))
        '
        'itmOut
        '
        Me.itmOut.FormatSpecifier = "n"
        Me.itmOut.Title = "Расход"
        Me.itmOut.VisibleIndex = 9
        Me.itmOut.Initialize("itmOut", GetType(Double))
        '
        'itmBalance
        '
        Me.itmBalance.FormatSpecifier = "n"
        Me.itmBalance.Title = "Баланс"
        Me.itmBalance.VisibleIndex = 10
        Me.itmBalance.Initialize("itmBalance", GetType(Double))
        '
        'itmCreated
        '
        Me.itmCreated.Title = "Создан"
        Me.itmCreated.VisibleIndex = 13
        Me.itmCreated.Initialize("itmCreated", GetType(Date))
        '
        'itmAuthor
        '
        Me.itmAuthor.Title = "Автор"
        Me.itmAuthor.VisibleIndex = 14
        Me.itmAuthor.Initialize("itmAuthor", GetType(String))
        '
        'itmAccept
        '
        Me.itmAccept.Title = "Исполнено"
        Me.itmAccept.VisibleIndex = 2
        Me.itmAccept.Width = 91
        Me.itmAccept.Initialize("itmAccept", GetType(Date))
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column12)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column13)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column14)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column15)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column17)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column18)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column11)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column19)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column110)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column111)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column112)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column113)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column114)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmOrg")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmContract")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmClient")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmInNumber")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmSumm")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDescription")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmType")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmAccepted")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmDate")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmOut")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmBalance")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmCreated")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmAuthor")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmAccept")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmID)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmOrg)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmContract)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmClient)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmInNumber)
        Me.SummaryRow1.Cells.Add(Me.cellIN)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDescription)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmType)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmAccepted)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmDate)
        Me.SummaryRow1.Cells.Add(Me.cellOUT)
        Me.SummaryRow1.Cells.Add(Me.cellTotla)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column1)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column11)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column12)
        Me.SummaryRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmID
        '
        Me.cellSummaryRow1itmID.Initialize("itmID")
        '
        'cellSummaryRow1itmOrg
        '
        Me.cellSummaryRow1itmOrg.Initialize("itmOrg")
        '
        'cellSummaryRow1itmContract
        '
        Me.cellSummaryRow1itmContract.Initialize("itmContract")
        '
        'cellSummaryRow1itmClient
        '
        Me.cellSummaryRow1itmClient.Initialize("itmClient")
        '
        'cellSummaryRow1itmInNumber
        '
        Me.cellSummaryRow1itmInNumber.Initialize("itmInNumber")
        '
        'cellIN
        '
        Me.cellIN.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellIN.Initialize("itmSumm")
        '
        'cellSummaryRow1itmDescription
        '
        Me.cellSummaryRow1itmDescription.Initialize("itmDescription")
        '
        'cellSummaryRow1itmType
        '
        Me.cellSummaryRow1itmType.Initialize("itmType")
        '
        'cellSummaryRow1itmAccepted
        '
        Me.cellSummaryRow1itmAccepted.Initialize("itmAccepted")
        '
        'cellSummaryRow1itmDate
        '
        Me.cellSummaryRow1itmDate.Initialize("itmDate")
        '
        'cellOUT
        '
        Me.cellOUT.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellOUT.Initialize("itmOut")
        '
        'cellTotla
        '
        Me.cellTotla.Initialize("itmBalance")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.Initialize("itmCreated")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmAuthor")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmAccept")
        '
        'ValueRow1
        '
        Me.ValueRow1.CanBeCurrent = False
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmID1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmOrg1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmContract1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmClient1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmInNumber1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmSumm1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmDescription1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmType1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmAccepted1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmDate1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1itmOut1)
        Me.ValueRow1.Cells.Add(Me.cellTotalBalance)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column1)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column11)
        Me.ValueRow1.Cells.Add(Me.cellValueRow1Column12)
        Me.ValueRow1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ValueRow1.Height = 21
        Me.ValueRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellValueRow1itmID1
        '
        Me.cellValueRow1itmID1.Visible = False
        Me.cellValueRow1itmID1.Initialize("itmID")
        '
        'cellValueRow1itmOrg1
        '
        Me.cellValueRow1itmOrg1.Visible = False
        Me.cellValueRow1itmOrg1.Initialize("itmOrg")
        '
        'cellValueRow1itmContract1
        '
        Me.cellValueRow1itmContract1.Visible = False
        Me.cellValueRow1itmContract1.Initialize("itmContract")
        '
        'cellValueRow1itmClient1
        '
        Me.cellValueRow1itmClient1.Visible = False
        Me.cellValueRow1itmClient1.Initialize("itmClient")
        '
        'cellValueRow1itmInNumber1
        '
        Me.cellValueRow1itmInNumber1.Visible = False
        Me.cellValueRow1itmInNumber1.Initialize("itmInNumber")
        '
        'cellValueRow1itmSumm1
        '
        Me.cellValueRow1itmSumm1.Visible = False
        Me.cellValueRow1itmSumm1.Initialize("itmSumm")
        '
        'cellValueRow1itmDescription1
        '
        Me.cellValueRow1itmDescription1.Value = "Конечное сальдо"
        Me.cellValueRow1itmDescription1.Initialize("itmDescription")
        '
        'cellValueRow1itmType1
        '
        Me.cellValueRow1itmType1.Visible = False
        Me.cellValueRow1itmType1.Initialize("itmType")
        '
        'cellValueRow1itmAccepted1
        '
        Me.cellValueRow1itmAccepted1.Visible = False
        Me.cellValueRow1itmAccepted1.Initialize("itmAccepted")
        '
        'cellValueRow1itmDate1
        '
        Me.cellValueRow1itmDate1.Visible = False
        Me.cellValueRow1itmDate1.Initialize("itmDate")
        '
        'cellValueRow1itmOut1
        '
        Me.cellValueRow1itmOut1.Visible = False
        Me.cellValueRow1itmOut1.Initialize("itmOut")
        '
        'cellTotalBalance
        '
        Me.cellTotalBalance.Initialize("itmBalance")
        '
        'cellValueRow1Column1
        '
        Me.cellValueRow1Column1.Initialize("itmCreated")
        '
        'cellValueRow1Column11
        '
        Me.cellValueRow1Column11.Initialize("itmAuthor")
        '
        'cellValueRow1Column12
        '
        Me.cellValueRow1Column12.Initialize("itmAccept")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.NoGroupText = "Перетащите заголовок для группировки по этому полю"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column12)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column13)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column14)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column15)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column17)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column18)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column11)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column19)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column110)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column111)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column112)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column113)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column114)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmOrg")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmContract")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmInNumber")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmSumm")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDescription")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmType")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmAccepted")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmDate")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmOut")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmBalance")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmCreated")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmAuthor")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmAccept")
        '
        'rolSaldo
        '
        Me.rolSaldo.CanBeCurrent = False
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmID)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmOrg)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmContract)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmClient)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmInNumber)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmSumm)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmDescription)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmType)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmAccepted)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmDate)
        Me.rolSaldo.Cells.Add(Me.cellValueRow1itmOut)
        Me.rolSaldo.Cells.Add(Me.cellSaldo)
        Me.rolSaldo.Cells.Add(Me.cellrolSaldoColumn1)
        Me.rolSaldo.Cells.Add(Me.cellrolSaldoColumn11)
        Me.rolSaldo.Cells.Add(Me.cellrolSaldoColumn12)
        Me.rolSaldo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rolSaldo.Height = 21
        Me.rolSaldo.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellValueRow1itmID
        '
        Me.cellValueRow1itmID.Visible = False
        Me.cellValueRow1itmID.Initialize("itmID")
        '
        'cellValueRow1itmOrg
        '
        Me.cellValueRow1itmOrg.Visible = False
        Me.cellValueRow1itmOrg.Initialize("itmOrg")
        '
        'cellValueRow1itmContract
        '
        Me.cellValueRow1itmContract.NullText = ""
        Me.cellValueRow1itmContract.Visible = False
        Me.cellValueRow1itmContract.Initialize("itmContract")
        '
        'cellValueRow1itmClient
        '
        Me.cellValueRow1itmClient.NullText = ""
        Me.cellValueRow1itmClient.Visible = False
        Me.cellValueRow1itmClient.Initialize("itmClient")
        '
        'cellValueRow1itmInNumber
        '
        Me.cellValueRow1itmInNumber.Visible = False
        Me.cellValueRow1itmInNumber.Initialize("itmInNumber")
        '
        'cellValueRow1itmSumm
        '
        Me.cellValueRow1itmSumm.Visible = False
        Me.cellValueRow1itmSumm.Initialize("itmSumm")
        '
        'cellValueRow1itmDescription
        '
        Me.cellValueRow1itmDescription.Value = "Начальное сальдо"
        Me.cellValueRow1itmDescription.Initialize("itmDescription")
        '
        'cellValueRow1itmType
        '
        Me.cellValueRow1itmType.Visible = False
        Me.cellValueRow1itmType.Initialize("itmType")
        '
        'cellValueRow1itmAccepted
        '
        Me.cellValueRow1itmAccepted.NullText = ""
        Me.cellValueRow1itmAccepted.Visible = False
        Me.cellValueRow1itmAccepted.Initialize("itmAccepted")
        '
        'cellValueRow1itmDate
        '
        Me.cellValueRow1itmDate.Visible = False
        Me.cellValueRow1itmDate.Initialize("itmDate")
        '
        'cellValueRow1itmOut
        '
        Me.cellValueRow1itmOut.Visible = False
        Me.cellValueRow1itmOut.Initialize("itmOut")
        '
        'cellSaldo
        '
        Me.cellSaldo.Initialize("itmBalance")
        '
        'cellrolSaldoColumn1
        '
        Me.cellrolSaldoColumn1.Initialize("itmCreated")
        '
        'cellrolSaldoColumn11
        '
        Me.cellrolSaldoColumn11.Initialize("itmAuthor")
        '
        'cellrolSaldoColumn12
        '
        Me.cellrolSaldoColumn12.Initialize("itmAccept")
        '
        'pnlPrimary
        '
        Me.pnlPrimary.ContainerControl = Me
        Me.pnlPrimary.OfficeColorScheme = CType(2, Janus.Windows.UI.OfficeColorScheme)
        Me.pnlPrimary.VisualStyle = CType(6, Janus.Windows.UI.Dock.PanelVisualStyle)
        Me.pnlNavigator.Id = New System.Guid("4176dca6-feaa-4d04-ac77-c15af56277ce")
        Me.pnlPrimary.Panels.Add(Me.pnlNavigator)
        '
        'Design Time Panel Info:
        '
        Me.pnlPrimary.BeginPanelInfo()
        Me.pnlPrimary.AddDockPanelInfo(New System.Guid("4176dca6-feaa-4d04-ac77-c15af56277ce"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(273, 663), True)
        Me.pnlPrimary.AddFloatingPanelInfo(New System.Guid("4176dca6-feaa-4d04-ac77-c15af56277ce"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.pnlPrimary.EndPanelInfo()
        '
        'pnlNavigator
        '
        Me.pnlNavigator.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlNavigator.InnerContainer = Me.pnlNavigatorContainer
        Me.pnlNavigator.Location = New System.Drawing.Point(6, 31)
        Me.pnlNavigator.MinimumSize = New System.Drawing.Size(255, -1)
        Me.pnlNavigator.Name = "pnlNavigator"
        Me.pnlNavigator.Size = New System.Drawing.Size(273, 663)
        Me.pnlNavigator.TabIndex = 4
        Me.pnlNavigator.Text = "Навигатор"
        '
        'pnlNavigatorContainer
        '
        Me.pnlNavigatorContainer.Controls.Add(Me.cmbTypes)
        Me.pnlNavigatorContainer.Controls.Add(Me.LinkLabel2)
        Me.pnlNavigatorContainer.Controls.Add(Me.LinkLabel1)
        Me.pnlNavigatorContainer.Controls.Add(Me.lnkLastMonth)
        Me.pnlNavigatorContainer.Controls.Add(Me.cmbRS)
        Me.pnlNavigatorContainer.Controls.Add(Me.cmbOrgs)
        Me.pnlNavigatorContainer.Controls.Add(Me.cmbDateMode)
        Me.pnlNavigatorContainer.Controls.Add(Me.calEnd)
        Me.pnlNavigatorContainer.Controls.Add(Me.calBegin)
        Me.pnlNavigatorContainer.Location = New System.Drawing.Point(1, 23)
        Me.pnlNavigatorContainer.Name = "pnlNavigatorContainer"
        Me.pnlNavigatorContainer.Size = New System.Drawing.Size(267, 639)
        Me.pnlNavigatorContainer.TabIndex = 0
        '
        'cmbTypes
        '
        Me.cmbTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypes.FormattingEnabled = True
        Me.cmbTypes.Items.AddRange(New Object() {"Все типы движений"})
        Me.cmbTypes.Location = New System.Drawing.Point(12, 176)
        Me.cmbTypes.Name = "cmbTypes"
        Me.cmbTypes.Size = New System.Drawing.Size(242, 21)
        Me.cmbTypes.TabIndex = 6
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(144, 65)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Сегодня"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(101, 65)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(37, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Вчера"
        '
        'lnkLastMonth
        '
        Me.lnkLastMonth.AutoSize = True
        Me.lnkLastMonth.Location = New System.Drawing.Point(9, 65)
        Me.lnkLastMonth.Name = "lnkLastMonth"
        Me.lnkLastMonth.Size = New System.Drawing.Size(86, 13)
        Me.lnkLastMonth.TabIndex = 5
        Me.lnkLastMonth.TabStop = True
        Me.lnkLastMonth.Text = "Прошлый месяц"
        '
        'cmbRS
        '
        Me.cmbRS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRS.Enabled = False
        Me.cmbRS.FormattingEnabled = True
        Me.cmbRS.Items.AddRange(New Object() {"Все расчетные счета"})
        Me.cmbRS.Location = New System.Drawing.Point(12, 134)
        Me.cmbRS.Name = "cmbRS"
        Me.cmbRS.Size = New System.Drawing.Size(242, 21)
        Me.cmbRS.TabIndex = 5
        '
        'cmbOrgs
        '
        Me.cmbOrgs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOrgs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrgs.FormattingEnabled = True
        Me.cmbOrgs.Location = New System.Drawing.Point(12, 107)
        Me.cmbOrgs.Name = "cmbOrgs"
        Me.cmbOrgs.Size = New System.Drawing.Size(242, 21)
        Me.cmbOrgs.TabIndex = 5
        '
        'cmbDateMode
        '
        Me.cmbDateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDateMode.FormattingEnabled = True
        Me.cmbDateMode.Items.AddRange(New Object() {"Дата создания", "Дата документа", "Дата проведения", "Дата исполнения"})
        Me.cmbDateMode.Location = New System.Drawing.Point(12, 14)
        Me.cmbDateMode.Name = "cmbDateMode"
        Me.cmbDateMode.Size = New System.Drawing.Size(242, 21)
        Me.cmbDateMode.TabIndex = 5
        '
        'calEnd
        '
        Me.calEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calEnd.Location = New System.Drawing.Point(141, 41)
        Me.calEnd.Name = "calEnd"
        Me.calEnd.ShowCheckBox = True
        Me.calEnd.Size = New System.Drawing.Size(113, 21)
        Me.calEnd.TabIndex = 5
        '
        'calBegin
        '
        Me.calBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.calBegin.Location = New System.Drawing.Point(12, 41)
        Me.calBegin.Name = "calBegin"
        Me.calBegin.ShowCheckBox = True
        Me.calBegin.Size = New System.Drawing.Size(113, 21)
        Me.calBegin.TabIndex = 5
        '
        'ctxItems
        '
        Me.ctxItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConvertTo, Me.ToolStripSeparator4, Me.btnUnAccept})
        Me.ctxItems.Name = "ctxItems"
        Me.ctxItems.Size = New System.Drawing.Size(184, 54)
        '
        'btnConvertTo
        '
        Me.btnConvertTo.Name = "btnConvertTo"
        Me.btnConvertTo.Size = New System.Drawing.Size(183, 22)
        Me.btnConvertTo.Text = "Преобразовать в..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(180, 6)
        '
        'btnUnAccept
        '
        Me.btnUnAccept.Name = "btnUnAccept"
        Me.btnUnAccept.Size = New System.Drawing.Size(183, 22)
        Me.btnUnAccept.Text = "Снять с проведения"
        '
        'frmBankIOJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1439, 700)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pnlNavigator)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmBankIOJournal"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Журнал финансовых документов"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rolSaldo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNavigator.ResumeLayout(False)
        Me.pnlNavigatorContainer.ResumeLayout(False)
        Me.pnlNavigatorContainer.PerformLayout()
        Me.ctxItems.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmOrg As Xceed.Grid.Column
    Friend WithEvents itmContract As Xceed.Grid.Column
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents itmInNumber As Xceed.Grid.Column
    Friend WithEvents itmSumm As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDescription As Xceed.Grid.Column
    Friend WithEvents itmType As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmAccepted As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmOut As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmOrg As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmContract As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmClient As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmInNumber As Xceed.Grid.SummaryCell
    Friend WithEvents cellIN As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDescription As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmAccepted As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDate As Xceed.Grid.SummaryCell
    Friend WithEvents cellOUT As Xceed.Grid.SummaryCell
    Friend WithEvents pnlPrimary As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents pnlNavigator As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlNavigatorContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents itmBalance As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellTotla As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rolSaldo As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1itmID As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmOrg As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmContract As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmClient As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmInNumber As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmSumm As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmDescription As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmType As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmAccepted As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmDate As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmOut As Xceed.Grid.ValueCell
    Friend WithEvents cellSaldo As Xceed.Grid.ValueCell
    Friend WithEvents cmbDateMode As System.Windows.Forms.ComboBox
    Friend WithEvents calEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents calBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbOrgs As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRS As System.Windows.Forms.ComboBox
    Friend WithEvents ValueRow1 As Xceed.Grid.ValueRow
    Friend WithEvents cellValueRow1itmID1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmOrg1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmContract1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmClient1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmInNumber1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmSumm1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmDescription1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmType1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmAccepted1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmDate1 As Xceed.Grid.ValueCell
    Friend WithEvents cellValueRow1itmOut1 As Xceed.Grid.ValueCell
    Friend WithEvents cellTotalBalance As Xceed.Grid.ValueCell
    Friend WithEvents lnkLastMonth As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents itmCreated As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellValueRow1Column1 As Xceed.Grid.ValueCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrolSaldoColumn1 As Xceed.Grid.ValueCell
    Friend WithEvents itmAuthor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellValueRow1Column11 As Xceed.Grid.ValueCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrolSaldoColumn11 As Xceed.Grid.ValueCell
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearch As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnConvertTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbTypes As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUnAccept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrintReestr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmAccept As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellValueRow1Column12 As Xceed.Grid.ValueCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellrolSaldoColumn12 As Xceed.Grid.ValueCell
End Class
