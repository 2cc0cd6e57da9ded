<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAutoCatalog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutoCatalog))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnPrintCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintReestSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInternalEnds = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTickets = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCards = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.btnSearch = New System.Windows.Forms.ToolStripButton()
        Me.cmbDevision = New System.Windows.Forms.ComboBox()
        Me.grdItems = New Xceed.Grid.GridControl()
        Me.itmMark = New Xceed.Grid.Column()
        Me.itmModel = New Xceed.Grid.Column()
        Me.itmComplectation = New Xceed.Grid.Column()
        Me.itmYear = New Xceed.Grid.Column()
        Me.itmInvoice = New Xceed.Grid.Column()
        Me.itmSaled = New Xceed.Grid.Column()
        Me.itmHoused = New Xceed.Grid.Column()
        Me.itmInvoicePrice = New Xceed.Grid.Column()
        Me.itmSalePrice = New Xceed.Grid.Column()
        Me.itmPayPrice = New Xceed.Grid.Column()
        Me.itmMarga = New Xceed.Grid.Column()
        Me.itmDiscount = New Xceed.Grid.Column()
        Me.itmVendor = New Xceed.Grid.Column()
        Me.itmClient = New Xceed.Grid.Column()
        Me.itmPTS = New Xceed.Grid.Column()
        Me.itmVIN = New Xceed.Grid.Column()
        Me.itmDev = New Xceed.Grid.Column()
        Me.itmPayer = New Xceed.Grid.Column()
        Me.itmRet = New Xceed.Grid.Column()
        Me.itmDrop = New Xceed.Grid.Column()
        Me.itmReserve = New Xceed.Grid.Column()
        Me.itmTest = New Xceed.Grid.Column()
        Me.itmLock = New Xceed.Grid.Column()
        Me.itmSaledAt = New Xceed.Grid.Column()
        Me.itmNac = New Xceed.Grid.Column()
        Me.itmCons = New Xceed.Grid.Column()
        Me.itmCont = New Xceed.Grid.Column()
        Me.dopSum = New Xceed.Grid.Column()
        Me.ordisSum = New Xceed.Grid.Column()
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
        Me.celldataRowTemplate1Column127 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column128 = New Xceed.Grid.DataCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmMark = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmModel = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmComplectation = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmYear = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmInvoice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSaled = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmHoused = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmInvoicePrice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmSalePrice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmPayPrice = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmMarga = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column1 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column11 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column12 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column13 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column14 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column15 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column16 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column17 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column18 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column19 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column110 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column111 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column112 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column113 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column114 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column115 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column116 = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1Column117 = New Xceed.Grid.SummaryCell()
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
        Me.cellColumnManagerRow1Column127 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column128 = New Xceed.Grid.ColumnManagerCell()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.rbtSaled = New System.Windows.Forms.RadioButton()
        Me.rbtNotSaled = New System.Windows.Forms.RadioButton()
        Me.rbtReserve = New System.Windows.Forms.RadioButton()
        Me.rbtUnWared = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.ctxItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.ctxItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.btnPrint, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.txtSearch, Me.btnSearch})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1295, 25)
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
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "Обновить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnPrint
        '
        Me.btnPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintCurrent, Me.btnPrintReestSale, Me.ToolStripSeparator4, Me.btnInternalEnds, Me.btnPrice, Me.ToolStripSeparator5, Me.btnTickets, Me.btnCards})
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 22)
        Me.btnPrint.Text = "Печать"
        '
        'btnPrintCurrent
        '
        Me.btnPrintCurrent.Name = "btnPrintCurrent"
        Me.btnPrintCurrent.Size = New System.Drawing.Size(210, 22)
        Me.btnPrintCurrent.Text = "Текущий список..."
        '
        'btnPrintReestSale
        '
        Me.btnPrintReestSale.Name = "btnPrintReestSale"
        Me.btnPrintReestSale.Size = New System.Drawing.Size(210, 22)
        Me.btnPrintReestSale.Text = "Реестр по продажам..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(207, 6)
        '
        'btnInternalEnds
        '
        Me.btnInternalEnds.Name = "btnInternalEnds"
        Me.btnInternalEnds.Size = New System.Drawing.Size(210, 22)
        Me.btnInternalEnds.Text = "Наличие"
        '
        'btnPrice
        '
        Me.btnPrice.Name = "btnPrice"
        Me.btnPrice.Size = New System.Drawing.Size(210, 22)
        Me.btnPrice.Text = "Прайс-лист по наличию"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(207, 6)
        '
        'btnTickets
        '
        Me.btnTickets.Name = "btnTickets"
        Me.btnTickets.Size = New System.Drawing.Size(210, 22)
        Me.btnTickets.Text = "Ценники на автомобили"
        '
        'btnCards
        '
        Me.btnCards.Name = "btnCards"
        Me.btnCards.Size = New System.Drawing.Size(210, 22)
        Me.btnCards.Text = "Карточки автомобиля"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        Me.btnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(23, 22)
        Me.btnSearch.Text = "Поиск"
        '
        'cmbDevision
        '
        Me.cmbDevision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevision.FormattingEnabled = True
        Me.cmbDevision.Items.AddRange(New Object() {"Все склады"})
        Me.cmbDevision.Location = New System.Drawing.Point(12, 18)
        Me.cmbDevision.Name = "cmbDevision"
        Me.cmbDevision.Size = New System.Drawing.Size(235, 21)
        Me.cmbDevision.TabIndex = 5
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmMark)
        Me.grdItems.Columns.Add(Me.itmModel)
        Me.grdItems.Columns.Add(Me.itmComplectation)
        Me.grdItems.Columns.Add(Me.itmYear)
        Me.grdItems.Columns.Add(Me.itmInvoice)
        Me.grdItems.Columns.Add(Me.itmSaled)
        Me.grdItems.Columns.Add(Me.itmHoused)
        Me.grdItems.Columns.Add(Me.itmInvoicePrice)
        Me.grdItems.Columns.Add(Me.itmSalePrice)
        Me.grdItems.Columns.Add(Me.itmPayPrice)
        Me.grdItems.Columns.Add(Me.itmMarga)
        Me.grdItems.Columns.Add(Me.itmDiscount)
        Me.grdItems.Columns.Add(Me.itmVendor)
        Me.grdItems.Columns.Add(Me.itmClient)
        Me.grdItems.Columns.Add(Me.itmPTS)
        Me.grdItems.Columns.Add(Me.itmVIN)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.Columns.Add(Me.itmPayer)
        Me.grdItems.Columns.Add(Me.itmRet)
        Me.grdItems.Columns.Add(Me.itmDrop)
        Me.grdItems.Columns.Add(Me.itmReserve)
        Me.grdItems.Columns.Add(Me.itmTest)
        Me.grdItems.Columns.Add(Me.itmLock)
        Me.grdItems.Columns.Add(Me.itmSaledAt)
        Me.grdItems.Columns.Add(Me.itmNac)
        Me.grdItems.Columns.Add(Me.itmCons)
        Me.grdItems.Columns.Add(Me.itmCont)
        Me.grdItems.Columns.Add(Me.dopSum)
        Me.grdItems.Columns.Add(Me.ordisSum)
        Me.grdItems.DataRowTemplate = Me.dataRowTemplate1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.FixedFooterRows.Add(Me.SummaryRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.grdItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.grdItems.GridLineColor = System.Drawing.Color.LightGray
        Me.grdItems.HideSelection = True
        Me.grdItems.Location = New System.Drawing.Point(0, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.ReadOnly = True
        Me.grdItems.RowSelectorPane.Visible = False
        Me.grdItems.Size = New System.Drawing.Size(1020, 692)
        Me.grdItems.TabIndex = 5
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmMark
        '
        Me.itmMark.Title = "Марка"
        Me.itmMark.VisibleIndex = 0
        Me.itmMark.Width = 66
        Me.itmMark.Initialize("itmMark", GetType(String))
        '
        'itmModel
        '
        Me.itmModel.Title = "Модель"
        Me.itmModel.VisibleIndex = 1
        Me.itmModel.Width = 65
        Me.itmModel.Initialize("itmModel", GetType(String))
        '
        'itmComplectation
        '
        Me.itmComplectation.Title = "Комплектация"
        Me.itmComplectation.VisibleIndex = 2
        Me.itmComplectation.Width = 86
        Me.itmComplectation.Initialize("itmComplectation", GetType(String))
        '
        'itmYear
        '
        Me.itmYear.Title = "Год"
        Me.itmYear.VisibleIndex = 3
        Me.itmYear.Width = 50
        Me.itmYear.Initialize("itmYear", GetType(Integer))
        '
        'itmInvoice
        '
        Me.itmInvoice.FormatSpecifier = "d"
        Me.itmInvoice.NullText = "Нет"
        Me.itmInvoice.Title = "Поступил"
        Me.itmInvoice.VisibleIndex = 7
        Me.itmInvoice.Width = 90
        Me.itmInvoice.Initialize("itmInvoice", GetType(Date))
        '
        'itmSaled
        '
        Me.itmSaled.FormatSpecifier = "d"
        Me.itmSaled.NullText = "Нет"
        Me.itmSaled.Title = "Продан"
        Me.itmSaled.VisibleIndex = 15
        Me.itmSaled.Width = 90
        Me.itmSaled.Initialize("itmSaled", GetType(Date))
        '
        'itmHoused
        '
        Me.itmHoused.NullText = "Нет"
        Me.itmHoused.Title = "В наличии"
        Me.itmHoused.VisibleIndex = 8
        Me.itmHoused.Width = 53
        Me.itmHoused.Initialize("itmHoused", GetType(Integer))
        '
        'itmInvoicePrice
        '
        Me.itmInvoicePrice.FormatSpecifier = "n"
        Me.itmInvoicePrice.Title = "Цена"
        Me.itmInvoicePrice.VisibleIndex = 11
        Me.itmInvoicePrice.Width = 87
        Me.itmInvoicePrice.Initialize("itmInvoicePrice", GetType(Double))
        '
        'itmSalePrice
        '
        Me.itmSalePrice.FormatSpecifier = "n"
        Me.itmSalePrice.Title = "Цена"
        Me.itmSalePrice.VisibleIndex = 20
        Me.itmSalePrice.Width = 87
        Me.itmSalePrice.Initialize("itmSalePrice", GetType(Double))
        '
        'itmPayPrice
        '
        Me.itmPayPrice.FormatSpecifier = "n"
        Me.itmPayPrice.Title = "Продажа"
        Me.itmPayPrice.VisibleIndex = 21
        Me.itmPayPrice.Width = 90
        Me.itmPayPrice.Initialize("itmPayPrice", GetType(Double))
        '
        'itmMarga
        '
        Me.itmMarga.FormatSpecifier = "n"
        Me.itmMarga.Title = "Маржа"
        Me.itmMarga.VisibleIndex = 27
        Me.itmMarga.Width = 80
        Me.itmMarga.Initialize("itmMarga", GetType(Double))
        '
        'itmDiscount
        '
        Me.itmDiscount.FormatSpecifier = "n"
        Me.itmDiscount.Title = "Скидка"
        Me.itmDiscount.VisibleIndex = 23
        Me.itmDiscount.Width = 86
        Me.itmDiscount.Initialize("itmDiscount", GetType(Double))
        '
        'itmVendor
        '
        Me.itmVendor.Title = "Поставщик"
        Me.itmVendor.VisibleIndex = 10
        Me.itmVendor.Width = 119
        Me.itmVendor.Initialize("itmVendor", GetType(String))
        '
        'itmClient
        '
        Me.itmClient.Title = "Клиент"
        Me.itmClient.VisibleIndex = 19
        Me.itmClient.Width = 183
        Me.itmClient.Initialize("itmClient", GetType(String))
        '
        'itmPTS
        '
        Me.itmPTS.Title = "ПТС"
        Me.itmPTS.VisibleIndex = 13
        Me.itmPTS.Initialize("itmPTS", GetType(String))
        '
        'itmVIN
        '
        Me.itmVIN.Title = "VIN"
        Me.itmVIN.VisibleIndex = 4
        Me.itmVIN.Width = 142
        Me.itmVIN.Initialize("itmVIN", GetType(String))
        '
        'itmDev
        '
        Me.itmDev.Title = "Склад"
        Me.itmDev.VisibleIndex = 12
        Me.itmDev.Width = 101
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmPayer
        '
        Me.itmPayer.Title = "Плательщик"
        Me.itmPayer.VisibleIndex = 18
        Me.itmPayer.Width = 185
        Me.itmPayer.Initialize("itmPayer", GetType(String))
        '
        'itmRet
        '
        Me.itmRet.FormatSpecifier = "n"
        Me.itmRet.Title = "Возмещение"
        Me.itmRet.VisibleIndex = 26
        Me.itmRet.Width = 86
        Me.itmRet.Initialize("itmRet", GetType(Double))
        '
        'itmDrop
        '
        Me.itmDrop.FormatSpecifier = "n"
        Me.itmDrop.Title = "Потеря"
        Me.itmDrop.VisibleIndex = 28
        Me.itmDrop.Initialize("itmDrop", GetType(Double))
        '
        'itmReserve
        '
        Me.itmReserve.FormatSpecifier = "000-000"
        Me.itmReserve.Title = "Резерв"
        Me.itmReserve.VisibleIndex = 9
        Me.itmReserve.Width = 64
        Me.itmReserve.Initialize("itmReserve", GetType(Integer))
        '
        'itmTest
        '
        Me.itmTest.Title = "Тест-драйв"
        Me.itmTest.VisibleIndex = 5
        Me.itmTest.Width = 64
        Me.itmTest.Initialize("itmTest", GetType(Boolean))
        '
        'itmLock
        '
        Me.itmLock.Title = "Запрет продажи"
        Me.itmLock.VisibleIndex = 6
        Me.itmLock.Width = 66
        Me.itmLock.Initialize("itmLock", GetType(Boolean))
        '
        'itmSaledAt
        '
        Me.itmSaledAt.Title = "Место продажи"
        Me.itmSaledAt.VisibleIndex = 16
        Me.itmSaledAt.Initialize("itmSaledAt", GetType(String))
        '
        'itmNac
        '
        Me.itmNac.FormatSpecifier = "n"
        Me.itmNac.Title = "Наценка"
        Me.itmNac.VisibleIndex = 22
        Me.itmNac.Initialize("itmNac", GetType(Double))
        '
        'itmCons
        '
        Me.itmCons.Title = "Консультант"
        Me.itmCons.VisibleIndex = 17
        Me.itmCons.Initialize("itmCons", GetType(String))
        '
        'itmCont
        '
        Me.itmCont.Title = "Договор"
        Me.itmCont.VisibleIndex = 14
        Me.itmCont.Width = 64
        Me.itmCont.Initialize("itmCont", GetType(Integer))
        '
        'dopSum
        '
        Me.dopSum.FormatSpecifier = "n"
        Me.dopSum.Title = "Допов"
        Me.dopSum.VisibleIndex = 25
        Me.dopSum.Initialize("dopSum", GetType(Double))
        '
        'ordisSum
        '
        Me.ordisSum.FormatSpecifier = "n"
        Me.ordisSum.Title = "Перс. скидка"
        Me.ordisSum.VisibleIndex = 24
        Me.ordisSum.Initialize("ordisSum", GetType(Double))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column128)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmMark")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmModel")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmComplectation")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmYear")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmInvoice")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmSaled")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmHoused")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmInvoicePrice")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmSalePrice")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmPayPrice")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmMarga")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmDiscount")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Initialize("itmVendor")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Initialize("itmClient")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmPTS")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmVIN")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmDev")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmPayer")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmRet")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("itmDrop")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmReserve")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmTest")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmLock")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmSaledAt")
        '
        'celldataRowTemplate1Column124
        '
        Me.celldataRowTemplate1Column124.Initialize("itmNac")
        '
        'celldataRowTemplate1Column125
        '
        Me.celldataRowTemplate1Column125.Initialize("itmCons")
        '
        'celldataRowTemplate1Column126
        '
        Me.celldataRowTemplate1Column126.Initialize("itmCont")
        '
        'celldataRowTemplate1Column127
        '
        Me.celldataRowTemplate1Column127.Initialize("dopSum")
        '
        'celldataRowTemplate1Column128
        '
        Me.celldataRowTemplate1Column128.Initialize("ordisSum")
        '
        'SummaryRow1
        '
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMark)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmModel)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmComplectation)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmYear)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmInvoice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSaled)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmHoused)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmInvoicePrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmSalePrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmPayPrice)
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1itmMarga)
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
        Me.SummaryRow1.Cells.Add(Me.cellSummaryRow1Column117)
        Me.SummaryRow1.Height = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmMark
        '
        Me.cellSummaryRow1itmMark.Initialize("itmMark")
        '
        'cellSummaryRow1itmModel
        '
        Me.cellSummaryRow1itmModel.Initialize("itmModel")
        '
        'cellSummaryRow1itmComplectation
        '
        Me.cellSummaryRow1itmComplectation.Initialize("itmComplectation")
        '
        'cellSummaryRow1itmYear
        '
        Me.cellSummaryRow1itmYear.Initialize("itmYear")
        '
        'cellSummaryRow1itmInvoice
        '
        Me.cellSummaryRow1itmInvoice.Initialize("itmInvoice")
        '
        'cellSummaryRow1itmSaled
        '
        Me.cellSummaryRow1itmSaled.Initialize("itmSaled")
        '
        'cellSummaryRow1itmHoused
        '
        Me.cellSummaryRow1itmHoused.Initialize("itmHoused")
        '
        'cellSummaryRow1itmInvoicePrice
        '
        Me.cellSummaryRow1itmInvoicePrice.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmInvoicePrice.Initialize("itmInvoicePrice")
        '
        'cellSummaryRow1itmSalePrice
        '
        Me.cellSummaryRow1itmSalePrice.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmSalePrice.Initialize("itmSalePrice")
        '
        'cellSummaryRow1itmPayPrice
        '
        Me.cellSummaryRow1itmPayPrice.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmPayPrice.Initialize("itmPayPrice")
        '
        'cellSummaryRow1itmMarga
        '
        Me.cellSummaryRow1itmMarga.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1itmMarga.Initialize("itmMarga")
        '
        'cellSummaryRow1Column1
        '
        Me.cellSummaryRow1Column1.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column1.Initialize("itmDiscount")
        '
        'cellSummaryRow1Column11
        '
        Me.cellSummaryRow1Column11.Initialize("itmVendor")
        '
        'cellSummaryRow1Column12
        '
        Me.cellSummaryRow1Column12.Initialize("itmClient")
        '
        'cellSummaryRow1Column13
        '
        Me.cellSummaryRow1Column13.Initialize("itmPTS")
        '
        'cellSummaryRow1Column14
        '
        Me.cellSummaryRow1Column14.Initialize("itmVIN")
        '
        'cellSummaryRow1Column15
        '
        Me.cellSummaryRow1Column15.Initialize("itmDev")
        '
        'cellSummaryRow1Column16
        '
        Me.cellSummaryRow1Column16.Initialize("itmPayer")
        '
        'cellSummaryRow1Column17
        '
        Me.cellSummaryRow1Column17.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column17.Initialize("itmRet")
        '
        'cellSummaryRow1Column18
        '
        Me.cellSummaryRow1Column18.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column18.Initialize("itmDrop")
        '
        'cellSummaryRow1Column19
        '
        Me.cellSummaryRow1Column19.Initialize("itmReserve")
        '
        'cellSummaryRow1Column110
        '
        Me.cellSummaryRow1Column110.Initialize("itmTest")
        '
        'cellSummaryRow1Column111
        '
        Me.cellSummaryRow1Column111.Initialize("itmLock")
        '
        'cellSummaryRow1Column112
        '
        Me.cellSummaryRow1Column112.Initialize("itmSaledAt")
        '
        'cellSummaryRow1Column113
        '
        Me.cellSummaryRow1Column113.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column113.Initialize("itmNac")
        '
        'cellSummaryRow1Column114
        '
        Me.cellSummaryRow1Column114.Initialize("itmCons")
        '
        'cellSummaryRow1Column115
        '
        Me.cellSummaryRow1Column115.Initialize("itmCont")
        '
        'cellSummaryRow1Column116
        '
        Me.cellSummaryRow1Column116.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column116.Initialize("dopSum")
        '
        'cellSummaryRow1Column117
        '
        Me.cellSummaryRow1Column117.StatFunction = Xceed.Grid.StatFunction.Sum
        Me.cellSummaryRow1Column117.Initialize("ordisSum")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column128)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmMark")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmModel")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmComplectation")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmYear")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmInvoice")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmSaled")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmHoused")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmInvoicePrice")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmSalePrice")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmPayPrice")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmMarga")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmDiscount")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmVendor")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmClient")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmPTS")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmVIN")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmPayer")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmRet")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("itmDrop")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmReserve")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmTest")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmLock")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmSaledAt")
        '
        'cellColumnManagerRow1Column124
        '
        Me.cellColumnManagerRow1Column124.Initialize("itmNac")
        '
        'cellColumnManagerRow1Column125
        '
        Me.cellColumnManagerRow1Column125.Initialize("itmCons")
        '
        'cellColumnManagerRow1Column126
        '
        Me.cellColumnManagerRow1Column126.Initialize("itmCont")
        '
        'cellColumnManagerRow1Column127
        '
        Me.cellColumnManagerRow1Column127.Initialize("dopSum")
        '
        'cellColumnManagerRow1Column128
        '
        Me.cellColumnManagerRow1Column128.Initialize("ordisSum")
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtSaled)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtNotSaled)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtReserve)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtUnWared)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbDevision)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1295, 692)
        Me.SplitContainerControl1.SplitterPosition = 263
        Me.SplitContainerControl1.TabIndex = 6
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtSaled
        '
        Me.rbtSaled.AutoSize = True
        Me.rbtSaled.Location = New System.Drawing.Point(15, 156)
        Me.rbtSaled.Name = "rbtSaled"
        Me.rbtSaled.Size = New System.Drawing.Size(71, 17)
        Me.rbtSaled.TabIndex = 12
        Me.rbtSaled.Text = "Проданы"
        Me.rbtSaled.UseVisualStyleBackColor = True
        '
        'rbtNotSaled
        '
        Me.rbtNotSaled.AutoSize = True
        Me.rbtNotSaled.Checked = True
        Me.rbtNotSaled.Location = New System.Drawing.Point(15, 133)
        Me.rbtNotSaled.Name = "rbtNotSaled"
        Me.rbtNotSaled.Size = New System.Drawing.Size(76, 17)
        Me.rbtNotSaled.TabIndex = 11
        Me.rbtNotSaled.TabStop = True
        Me.rbtNotSaled.Text = "В наличии"
        Me.rbtNotSaled.UseVisualStyleBackColor = True
        '
        'rbtReserve
        '
        Me.rbtReserve.AutoSize = True
        Me.rbtReserve.Location = New System.Drawing.Point(15, 110)
        Me.rbtReserve.Name = "rbtReserve"
        Me.rbtReserve.Size = New System.Drawing.Size(75, 17)
        Me.rbtReserve.TabIndex = 10
        Me.rbtReserve.Text = "В резерве"
        Me.rbtReserve.UseVisualStyleBackColor = True
        '
        'rbtUnWared
        '
        Me.rbtUnWared.AutoSize = True
        Me.rbtUnWared.Location = New System.Drawing.Point(15, 87)
        Me.rbtUnWared.Name = "rbtUnWared"
        Me.rbtUnWared.Size = New System.Drawing.Size(122, 17)
        Me.rbtUnWared.TabIndex = 9
        Me.rbtUnWared.Text = "Не оприходованны"
        Me.rbtUnWared.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(15, 64)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(42, 17)
        Me.rbtAll.TabIndex = 8
        Me.rbtAll.Text = "Все"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'ctxItem
        '
        Me.ctxItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConvert})
        Me.ctxItem.Name = "ctxItem"
        Me.ctxItem.Size = New System.Drawing.Size(249, 26)
        '
        'btnConvert
        '
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(248, 22)
        Me.btnConvert.Text = "Конвертировать в клиентский..."
        '
        'frmAutoCatalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1301, 723)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmAutoCatalog"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Каталог автомобилей"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ctxItem.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents toolPrimary As ToolStrip
    Friend WithEvents btnClose As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmMark As Xceed.Grid.Column
    Friend WithEvents itmModel As Xceed.Grid.Column
    Friend WithEvents itmComplectation As Xceed.Grid.Column
    Friend WithEvents itmYear As Xceed.Grid.Column
    Friend WithEvents itmInvoice As Xceed.Grid.Column
    Friend WithEvents itmSaled As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmHoused As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmInvoicePrice As Xceed.Grid.Column
    Friend WithEvents itmSalePrice As Xceed.Grid.Column
    Friend WithEvents itmPayPrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmMarga As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmMark As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmModel As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmComplectation As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmYear As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmInvoice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSaled As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmHoused As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmInvoicePrice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmSalePrice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmPayPrice As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmMarga As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtSearch As ToolStripTextBox
    Friend WithEvents btnSearch As ToolStripButton
    Friend WithEvents itmDiscount As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmVendor As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column11 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmClient As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPTS As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmVIN As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column15 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cmbDevision As ComboBox
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btnPrint As ToolStripDropDownButton
    Friend WithEvents btnInternalEnds As ToolStripMenuItem
    Friend WithEvents btnPrice As ToolStripMenuItem
    Friend WithEvents itmPayer As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column16 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmRet As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column17 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDrop As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column119 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column18 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column119 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnPrintCurrent As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents itmReserve As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column120 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column19 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column120 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmTest As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column121 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column110 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column121 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmLock As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column122 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column111 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column122 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSaledAt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column123 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column112 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column123 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnPrintReestSale As ToolStripMenuItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents itmNac As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column124 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column113 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column124 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents btnTickets As ToolStripMenuItem
    Friend WithEvents ctxItem As ContextMenuStrip
    Friend WithEvents btnConvert As ToolStripMenuItem
    Friend WithEvents btnCards As ToolStripMenuItem
    Friend WithEvents itmCons As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column125 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column114 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column125 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmCont As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column126 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column115 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column126 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dopSum As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column127 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column116 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column127 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbtSaled As RadioButton
    Friend WithEvents rbtNotSaled As RadioButton
    Friend WithEvents rbtReserve As RadioButton
    Friend WithEvents rbtUnWared As RadioButton
    Friend WithEvents rbtAll As RadioButton
    Friend WithEvents ordisSum As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column128 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column117 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column128 As Xceed.Grid.ColumnManagerCell
End Class
