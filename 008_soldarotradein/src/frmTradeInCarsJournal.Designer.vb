<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTradeInCarsJournal
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTradeInCarsJournal))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.btnCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTickets = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRevision = New System.Windows.Forms.ToolStripMenuItem
        Me.grdItems = New Xceed.Grid.GridControl
        Me.itmID = New Xceed.Grid.Column
        Me.itmDevision = New Xceed.Grid.Column
        Me.itmMark = New Xceed.Grid.Column
        Me.itmModel = New Xceed.Grid.Column
        Me.itmYear = New Xceed.Grid.Column
        Me.itmVIN = New Xceed.Grid.Column
        Me.itmBuySum = New Xceed.Grid.Column
        Me.itmDrops = New Xceed.Grid.Column
        Me.itmSale = New Xceed.Grid.Column
        Me.itmSaleDate = New Xceed.Grid.Column
        Me.itmBuyDate = New Xceed.Grid.Column
        Me.itmBuyer = New Xceed.Grid.Column
        Me.itmBuyID = New Xceed.Grid.Column
        Me.itmRealiz = New Xceed.Grid.Column
        Me.itmSalePrice = New Xceed.Grid.Column
        Me.itmMarga = New Xceed.Grid.Column
        Me.itmRun = New Xceed.Grid.Column
        Me.itmPhoto = New Xceed.Grid.Column
        Me.itmDays = New Xceed.Grid.Column
        Me.tiaCreditDebt = New Xceed.Grid.Column
        Me.itmSeller = New Xceed.Grid.Column
        Me.itmWhoBuy = New Xceed.Grid.Column
        Me.itmGosNumber = New Xceed.Grid.Column
        Me.itmPerc = New Xceed.Grid.Column
        Me.itmPTSGet = New Xceed.Grid.Column
        Me.itmNoPay = New Xceed.Grid.Column
        Me.itmDev = New Xceed.Grid.Column
        Me.itmWeb = New Xceed.Grid.Column
        Me.tiaReservedPhone = New Xceed.Grid.Column
        Me.tiaReserved = New Xceed.Grid.Column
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
        Me.celldataRowTemplate1Column128 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Column129 = New Xceed.Grid.DataCell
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
        Me.cellColumnManagerRow1Column128 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Column129 = New Xceed.Grid.ColumnManagerCell
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.rbtSaled = New System.Windows.Forms.RadioButton
        Me.rbtWare = New System.Windows.Forms.RadioButton
        Me.rbtAll = New System.Windows.Forms.RadioButton
        Me.GaleryControl1 = New soldaro.images.client.GaleryControl
        Me.components = New System.ComponentModel.Container
        Me.ctxAuto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSummary = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDropReserve = New System.Windows.Forms.ToolStripMenuItem
        Me.toolPrimary.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.ctxAuto.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnRefresh, Me.ToolStripSeparator2, Me.mnuPrint})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1300, 25)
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
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCheck, Me.btnTickets, Me.ToolStripSeparator3, Me.btnRevision})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(75, 22)
        Me.mnuPrint.Text = "Печать"
        '
        'btnCheck
        '
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(228, 22)
        Me.btnCheck.Text = "Лист осмотра"
        '
        'btnTickets
        '
        Me.btnTickets.Name = "btnTickets"
        Me.btnTickets.Size = New System.Drawing.Size(228, 22)
        Me.btnTickets.Text = "Ценники"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'btnRevision
        '
        Me.btnRevision.Name = "btnRevision"
        Me.btnRevision.Size = New System.Drawing.Size(228, 22)
        Me.btnRevision.Text = "Инвентаризационная опись"
        '
        'grdItems
        '
        Me.grdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdItems.Columns.Add(Me.itmID)
        Me.grdItems.Columns.Add(Me.itmDevision)
        Me.grdItems.Columns.Add(Me.itmMark)
        Me.grdItems.Columns.Add(Me.itmModel)
        Me.grdItems.Columns.Add(Me.itmYear)
        Me.grdItems.Columns.Add(Me.itmVIN)
        Me.grdItems.Columns.Add(Me.itmBuySum)
        Me.grdItems.Columns.Add(Me.itmDrops)
        Me.grdItems.Columns.Add(Me.itmSale)
        Me.grdItems.Columns.Add(Me.itmSaleDate)
        Me.grdItems.Columns.Add(Me.itmBuyDate)
        Me.grdItems.Columns.Add(Me.itmBuyer)
        Me.grdItems.Columns.Add(Me.itmBuyID)
        Me.grdItems.Columns.Add(Me.itmRealiz)
        Me.grdItems.Columns.Add(Me.itmSalePrice)
        Me.grdItems.Columns.Add(Me.itmMarga)
        Me.grdItems.Columns.Add(Me.itmRun)
        Me.grdItems.Columns.Add(Me.itmPhoto)
        Me.grdItems.Columns.Add(Me.itmDays)
        Me.grdItems.Columns.Add(Me.tiaCreditDebt)
        Me.grdItems.Columns.Add(Me.itmSeller)
        Me.grdItems.Columns.Add(Me.itmWhoBuy)
        Me.grdItems.Columns.Add(Me.itmGosNumber)
        Me.grdItems.Columns.Add(Me.itmPerc)
        Me.grdItems.Columns.Add(Me.itmPTSGet)
        Me.grdItems.Columns.Add(Me.itmNoPay)
        Me.grdItems.Columns.Add(Me.itmDev)
        Me.grdItems.Columns.Add(Me.itmWeb)
        Me.grdItems.Columns.Add(Me.tiaReservedPhone)
        Me.grdItems.Columns.Add(Me.tiaReserved)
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
        Me.grdItems.Size = New System.Drawing.Size(1160, 452)
        Me.grdItems.TabIndex = 1
        Me.grdItems.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'itmID
        '
        Me.itmID.Title = "Рег. №"
        Me.itmID.VisibleIndex = 0
        Me.itmID.Width = 54
        Me.itmID.Initialize("itmID", GetType(Integer))
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Подразделение"
        Me.itmDevision.VisibleIndex = 1
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmMark
        '
        Me.itmMark.Title = "Марка"
        Me.itmMark.VisibleIndex = 3
        Me.itmMark.Initialize("itmMark", GetType(String))
        '
        'itmModel
        '
        Me.itmModel.Title = "Модель"
        Me.itmModel.VisibleIndex = 4
        Me.itmModel.Initialize("itmModel", GetType(String))
        '
        'itmYear
        '
        Me.itmYear.Title = "Год"
        Me.itmYear.VisibleIndex = 10
        Me.itmYear.Width = 50
        Me.itmYear.Initialize("itmYear", GetType(Integer))
        '
        'itmVIN
        '
        Me.itmVIN.Title = "VIN"
        Me.itmVIN.VisibleIndex = 12
        Me.itmVIN.Width = 122
        Me.itmVIN.Initialize("itmVIN", GetType(String))
        '
        'itmBuySum
        '
        Me.itmBuySum.FormatSpecifier = "n"
        Me.itmBuySum.Title = "Сумма выкупа"
        Me.itmBuySum.VisibleIndex = 15
        Me.itmBuySum.Width = 77
        Me.itmBuySum.Initialize("itmBuySum", GetType(Double))
        '
        'itmDrops
        '
        Me.itmDrops.FormatSpecifier = "n"
        Me.itmDrops.Title = "Расходы"
        Me.itmDrops.VisibleIndex = 23
        Me.itmDrops.Width = 68
        Me.itmDrops.Initialize("itmDrops", GetType(Double))
        '
        'itmSale
        '
        Me.itmSale.FormatSpecifier = "n"
        Me.itmSale.Title = "Продажа"
        Me.itmSale.VisibleIndex = 26
        Me.itmSale.Initialize("itmSale", GetType(Double))
        '
        'itmSaleDate
        '
        Me.itmSaleDate.Title = "Дата продажи"
        Me.itmSaleDate.VisibleIndex = 27
        Me.itmSaleDate.Width = 85
        Me.itmSaleDate.Initialize("itmSaleDate", GetType(System.DateTime))
        '
        'itmBuyDate
        '
        Me.itmBuyDate.FormatSpecifier = "d"
        Me.itmBuyDate.Title = "Дата выкупа"
        Me.itmBuyDate.VisibleIndex = 18
        Me.itmBuyDate.Initialize("itmBuyDate", GetType(System.DateTime))
        '
        'itmBuyer
        '
        Me.itmBuyer.Title = "Оценщик"
        Me.itmBuyer.VisibleIndex = 22
        Me.itmBuyer.Initialize("itmBuyer", GetType(String))
        '
        'itmBuyID
        '
        Me.itmBuyID.Title = "Договор выкупа"
        Me.itmBuyID.VisibleIndex = 14
        Me.itmBuyID.Width = 81
        Me.itmBuyID.Initialize("itmBuyID", GetType(Integer))
        '
        'itmRealiz
        '
        Me.itmRealiz.Title = "Реализация"
        Me.itmRealiz.VisibleIndex = 25
        Me.itmRealiz.Width = 73
        Me.itmRealiz.Initialize("itmRealiz", GetType(Integer))
        '
        'itmSalePrice
        '
        Me.itmSalePrice.FormatSpecifier = "n"
        Me.itmSalePrice.Title = "Розничная цена"
        Me.itmSalePrice.VisibleIndex = 24
        Me.itmSalePrice.Initialize("itmSalePrice", GetType(Double))
        '
        'itmMarga
        '
        Me.itmMarga.FormatSpecifier = "n"
        Me.itmMarga.Title = "Маржинальная прибыль"
        Me.itmMarga.VisibleIndex = 29
        Me.itmMarga.Width = 84
        Me.itmMarga.Initialize("itmMarga", GetType(Double))
        '
        'itmRun
        '
        Me.itmRun.FormatSpecifier = "N0"
        Me.itmRun.Title = "Пробег"
        Me.itmRun.VisibleIndex = 11
        Me.itmRun.Width = 85
        Me.itmRun.Initialize("itmRun", GetType(Integer))
        '
        'itmPhoto
        '
        Me.itmPhoto.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.itmPhoto.Title = "Фото"
        Me.itmPhoto.VisibleIndex = 8
        Me.itmPhoto.Width = 34
        Me.itmPhoto.Initialize("itmPhoto", GetType(Integer))
        '
        'itmDays
        '
        Me.itmDays.Title = "В наличии, дн"
        Me.itmDays.VisibleIndex = 21
        Me.itmDays.Width = 48
        Me.itmDays.Initialize("itmDays", GetType(Integer))
        '
        'tiaCreditDebt
        '
        Me.tiaCreditDebt.FormatSpecifier = "n"
        Me.tiaCreditDebt.Title = "Кредитн. обязательства"
        Me.tiaCreditDebt.VisibleIndex = 17
        Me.tiaCreditDebt.Width = 78
        Me.tiaCreditDebt.Initialize("tiaCreditDebt", GetType(Double))
        '
        'itmSeller
        '
        Me.itmSeller.Title = "Продавец"
        Me.itmSeller.VisibleIndex = 20
        Me.itmSeller.Width = 185
        Me.itmSeller.Initialize("itmSeller", GetType(String))
        '
        'itmWhoBuy
        '
        Me.itmWhoBuy.Title = "Покупатель"
        Me.itmWhoBuy.VisibleIndex = 28
        Me.itmWhoBuy.Width = 185
        Me.itmWhoBuy.Initialize("itmWhoBuy", GetType(String))
        '
        'itmGosNumber
        '
        Me.itmGosNumber.Title = "Гос. номер"
        Me.itmGosNumber.VisibleIndex = 13
        Me.itmGosNumber.Initialize("itmGosNumber", GetType(String))
        '
        'itmPerc
        '
        Me.itmPerc.FormatSpecifier = "p"
        Me.itmPerc.Title = "Характеристики"
        Me.itmPerc.VisibleIndex = 9
        Me.itmPerc.Width = 61
        Me.itmPerc.Initialize("itmPerc", GetType(Double))
        '
        'itmPTSGet
        '
        Me.itmPTSGet.Title = "ПТС получен"
        Me.itmPTSGet.VisibleIndex = 19
        Me.itmPTSGet.Width = 37
        Me.itmPTSGet.Initialize("itmPTSGet", GetType(Boolean))
        '
        'itmNoPay
        '
        Me.itmNoPay.Title = "Без выплаты"
        Me.itmNoPay.VisibleIndex = 16
        Me.itmNoPay.Width = 21
        Me.itmNoPay.Initialize("itmNoPay", GetType(Boolean))
        '
        'itmDev
        '
        Me.itmDev.Title = "Отдел"
        Me.itmDev.VisibleIndex = 2
        Me.itmDev.Initialize("itmDev", GetType(String))
        '
        'itmWeb
        '
        Me.itmWeb.Title = "Опубликовать на сайте"
        Me.itmWeb.VisibleIndex = 7
        Me.itmWeb.Width = 34
        Me.itmWeb.Initialize("itmWeb", GetType(Boolean))
        '
        'tiaReservedPhone
        '
        Me.tiaReservedPhone.Title = "Резерв"
        Me.tiaReservedPhone.VisibleIndex = 5
        Me.tiaReservedPhone.Initialize("tiaReservedPhone", GetType(String))
        '
        'tiaReserved
        '
        Me.tiaReserved.FormatSpecifier = "g"
        Me.tiaReserved.Title = "Дата резерва"
        Me.tiaReserved.VisibleIndex = 6
        Me.tiaReserved.Initialize("tiaReserved", GetType(System.DateTime))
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column129)
        Me.dataRowTemplate1.MinHeight = 21
        Me.dataRowTemplate1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.Initialize("itmID")
        '
        'celldataRowTemplate1Column11
        '
        Me.celldataRowTemplate1Column11.Initialize("itmDevision")
        '
        'celldataRowTemplate1Column12
        '
        Me.celldataRowTemplate1Column12.Initialize("itmMark")
        '
        'celldataRowTemplate1Column13
        '
        Me.celldataRowTemplate1Column13.Initialize("itmModel")
        '
        'celldataRowTemplate1Column14
        '
        Me.celldataRowTemplate1Column14.Initialize("itmYear")
        '
        'celldataRowTemplate1Column15
        '
        Me.celldataRowTemplate1Column15.Initialize("itmVIN")
        '
        'celldataRowTemplate1Column16
        '
        Me.celldataRowTemplate1Column16.Initialize("itmBuySum")
        '
        'celldataRowTemplate1Column17
        '
        Me.celldataRowTemplate1Column17.Initialize("itmDrops")
        '
        'celldataRowTemplate1Column18
        '
        Me.celldataRowTemplate1Column18.Initialize("itmSale")
        '
        'celldataRowTemplate1Column19
        '
        Me.celldataRowTemplate1Column19.Initialize("itmSaleDate")
        '
        'celldataRowTemplate1Column110
        '
        Me.celldataRowTemplate1Column110.Initialize("itmBuyDate")
        '
        'celldataRowTemplate1Column111
        '
        Me.celldataRowTemplate1Column111.Initialize("itmBuyer")
        '
        'celldataRowTemplate1Column112
        '
        Me.celldataRowTemplate1Column112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column112.Initialize("itmBuyID")
        '
        'celldataRowTemplate1Column113
        '
        Me.celldataRowTemplate1Column113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.celldataRowTemplate1Column113.Initialize("itmRealiz")
        '
        'celldataRowTemplate1Column114
        '
        Me.celldataRowTemplate1Column114.Initialize("itmSalePrice")
        '
        'celldataRowTemplate1Column115
        '
        Me.celldataRowTemplate1Column115.Initialize("itmMarga")
        '
        'celldataRowTemplate1Column116
        '
        Me.celldataRowTemplate1Column116.Initialize("itmRun")
        '
        'celldataRowTemplate1Column117
        '
        Me.celldataRowTemplate1Column117.Initialize("itmPhoto")
        '
        'celldataRowTemplate1Column118
        '
        Me.celldataRowTemplate1Column118.Initialize("itmDays")
        '
        'celldataRowTemplate1Column119
        '
        Me.celldataRowTemplate1Column119.Initialize("tiaCreditDebt")
        '
        'celldataRowTemplate1Column120
        '
        Me.celldataRowTemplate1Column120.Initialize("itmSeller")
        '
        'celldataRowTemplate1Column121
        '
        Me.celldataRowTemplate1Column121.Initialize("itmWhoBuy")
        '
        'celldataRowTemplate1Column122
        '
        Me.celldataRowTemplate1Column122.Initialize("itmGosNumber")
        '
        'celldataRowTemplate1Column123
        '
        Me.celldataRowTemplate1Column123.Initialize("itmPerc")
        '
        'celldataRowTemplate1Column124
        '
        Me.celldataRowTemplate1Column124.Initialize("itmPTSGet")
        '
        'celldataRowTemplate1Column125
        '
        Me.celldataRowTemplate1Column125.Initialize("itmNoPay")
        '
        'celldataRowTemplate1Column126
        '
        Me.celldataRowTemplate1Column126.Initialize("itmDev")
        '
        'celldataRowTemplate1Column127
        '
        Me.celldataRowTemplate1Column127.Initialize("itmWeb")
        '
        'celldataRowTemplate1Column128
        '
        Me.celldataRowTemplate1Column128.Initialize("tiaReservedPhone")
        '
        'celldataRowTemplate1Column129
        '
        Me.celldataRowTemplate1Column129.Initialize("tiaReserved")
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column129)
        '
        'cellColumnManagerRow1Column1
        '
        Me.cellColumnManagerRow1Column1.Initialize("itmID")
        '
        'cellColumnManagerRow1Column11
        '
        Me.cellColumnManagerRow1Column11.Initialize("itmDevision")
        '
        'cellColumnManagerRow1Column12
        '
        Me.cellColumnManagerRow1Column12.Initialize("itmMark")
        '
        'cellColumnManagerRow1Column13
        '
        Me.cellColumnManagerRow1Column13.Initialize("itmModel")
        '
        'cellColumnManagerRow1Column14
        '
        Me.cellColumnManagerRow1Column14.Initialize("itmYear")
        '
        'cellColumnManagerRow1Column15
        '
        Me.cellColumnManagerRow1Column15.Initialize("itmVIN")
        '
        'cellColumnManagerRow1Column16
        '
        Me.cellColumnManagerRow1Column16.Initialize("itmBuySum")
        '
        'cellColumnManagerRow1Column17
        '
        Me.cellColumnManagerRow1Column17.Initialize("itmDrops")
        '
        'cellColumnManagerRow1Column18
        '
        Me.cellColumnManagerRow1Column18.Initialize("itmSale")
        '
        'cellColumnManagerRow1Column19
        '
        Me.cellColumnManagerRow1Column19.Initialize("itmSaleDate")
        '
        'cellColumnManagerRow1Column110
        '
        Me.cellColumnManagerRow1Column110.Initialize("itmBuyDate")
        '
        'cellColumnManagerRow1Column111
        '
        Me.cellColumnManagerRow1Column111.Initialize("itmBuyer")
        '
        'cellColumnManagerRow1Column112
        '
        Me.cellColumnManagerRow1Column112.Initialize("itmBuyID")
        '
        'cellColumnManagerRow1Column113
        '
        Me.cellColumnManagerRow1Column113.Initialize("itmRealiz")
        '
        'cellColumnManagerRow1Column114
        '
        Me.cellColumnManagerRow1Column114.Initialize("itmSalePrice")
        '
        'cellColumnManagerRow1Column115
        '
        Me.cellColumnManagerRow1Column115.Initialize("itmMarga")
        '
        'cellColumnManagerRow1Column116
        '
        Me.cellColumnManagerRow1Column116.Initialize("itmRun")
        '
        'cellColumnManagerRow1Column117
        '
        Me.cellColumnManagerRow1Column117.Initialize("itmPhoto")
        '
        'cellColumnManagerRow1Column118
        '
        Me.cellColumnManagerRow1Column118.Initialize("itmDays")
        '
        'cellColumnManagerRow1Column119
        '
        Me.cellColumnManagerRow1Column119.Initialize("tiaCreditDebt")
        '
        'cellColumnManagerRow1Column120
        '
        Me.cellColumnManagerRow1Column120.Initialize("itmSeller")
        '
        'cellColumnManagerRow1Column121
        '
        Me.cellColumnManagerRow1Column121.Initialize("itmWhoBuy")
        '
        'cellColumnManagerRow1Column122
        '
        Me.cellColumnManagerRow1Column122.Initialize("itmGosNumber")
        '
        'cellColumnManagerRow1Column123
        '
        Me.cellColumnManagerRow1Column123.Initialize("itmPerc")
        '
        'cellColumnManagerRow1Column124
        '
        Me.cellColumnManagerRow1Column124.Initialize("itmPTSGet")
        '
        'cellColumnManagerRow1Column125
        '
        Me.cellColumnManagerRow1Column125.Initialize("itmNoPay")
        '
        'cellColumnManagerRow1Column126
        '
        Me.cellColumnManagerRow1Column126.Initialize("itmDev")
        '
        'cellColumnManagerRow1Column127
        '
        Me.cellColumnManagerRow1Column127.Initialize("itmWeb")
        '
        'cellColumnManagerRow1Column128
        '
        Me.cellColumnManagerRow1Column128.Initialize("tiaReservedPhone")
        '
        'cellColumnManagerRow1Column129
        '
        Me.cellColumnManagerRow1Column129.Initialize("tiaReserved")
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtWare)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.rbtAll)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GaleryControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1300, 576)
        Me.SplitContainerControl1.SplitterPosition = 130
        Me.SplitContainerControl1.TabIndex = 3
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'rbtSaled
        '
        Me.rbtSaled.AutoSize = True
        Me.rbtSaled.Location = New System.Drawing.Point(14, 60)
        Me.rbtSaled.Name = "rbtSaled"
        Me.rbtSaled.Size = New System.Drawing.Size(69, 17)
        Me.rbtSaled.TabIndex = 2
        Me.rbtSaled.TabStop = True
        Me.rbtSaled.Text = "Продано"
        Me.rbtSaled.UseVisualStyleBackColor = True
        '
        'rbtWare
        '
        Me.rbtWare.AutoSize = True
        Me.rbtWare.Checked = True
        Me.rbtWare.Location = New System.Drawing.Point(14, 37)
        Me.rbtWare.Name = "rbtWare"
        Me.rbtWare.Size = New System.Drawing.Size(76, 17)
        Me.rbtWare.TabIndex = 1
        Me.rbtWare.TabStop = True
        Me.rbtWare.Text = "В наличии"
        Me.rbtWare.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(14, 15)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(42, 17)
        Me.rbtAll.TabIndex = 0
        Me.rbtAll.Text = "Все"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'GaleryControl1
        '
        Me.GaleryControl1.AutoScroll = True
        Me.GaleryControl1.BackColor = System.Drawing.Color.White
        Me.GaleryControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GaleryControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GaleryControl1.Link = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.GaleryControl1.Location = New System.Drawing.Point(0, 452)
        Me.GaleryControl1.Name = "GaleryControl1"
        Me.GaleryControl1.ObjectID = 0
        Me.GaleryControl1.ReadOnly = False
        Me.GaleryControl1.Scope = 0
        Me.GaleryControl1.SelectionMode = False
        Me.GaleryControl1.Size = New System.Drawing.Size(1160, 124)
        Me.GaleryControl1.TabIndex = 2
        '
        'ctxAuto
        '
        Me.ctxAuto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSummary, Me.btnDropReserve})
        Me.ctxAuto.Name = "ctxAuto"
        Me.ctxAuto.Size = New System.Drawing.Size(202, 48)
        '
        'btnSummary
        '
        Me.btnSummary.Name = "btnSummary"
        Me.btnSummary.Size = New System.Drawing.Size(201, 22)
        Me.btnSummary.Text = "Финансовые движения"
        '
        'btnDropReserve
        '
        Me.btnDropReserve.Name = "btnDropReserve"
        Me.btnDropReserve.Size = New System.Drawing.Size(201, 22)
        Me.btnDropReserve.Text = "Снять резерв"
        '
        'frmTradeInCarsJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1306, 607)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "frmTradeInCarsJournal"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Автомобили Trade-In"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ctxAuto.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents itmID As Xceed.Grid.Column
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmMark As Xceed.Grid.Column
    Friend WithEvents itmModel As Xceed.Grid.Column
    Friend WithEvents itmYear As Xceed.Grid.Column
    Friend WithEvents itmVIN As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column14 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column15 As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmBuySum As Xceed.Grid.Column
    Friend WithEvents itmDrops As Xceed.Grid.Column
    Friend WithEvents itmSale As Xceed.Grid.Column
    Friend WithEvents itmSaleDate As Xceed.Grid.Column
    Friend WithEvents itmBuyDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column16 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column17 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column18 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column19 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column110 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column17 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column18 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column19 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column110 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmBuyer As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column111 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column111 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmBuyID As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column112 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column112 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmRealiz As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column113 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column113 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnTickets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmSalePrice As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column114 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column114 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmMarga As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents rbtWare As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents itmRun As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column116 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPhoto As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column117 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column117 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmDays As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column118 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column118 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents rbtSaled As System.Windows.Forms.RadioButton
    Friend WithEvents tiaCreditDebt As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column119 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column119 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmSeller As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column120 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column120 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWhoBuy As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column121 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column121 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ctxAuto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmGosNumber As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column122 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column122 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPerc As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column123 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column123 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmPTSGet As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column124 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column124 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnRevision As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents itmNoPay As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column125 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column125 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents GaleryControl1 As soldaro.images.client.GaleryControl
    Friend WithEvents itmDev As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column126 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column126 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmWeb As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column127 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column127 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tiaReservedPhone As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column128 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column128 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents tiaReserved As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column129 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Column129 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnDropReserve As System.Windows.Forms.ToolStripMenuItem
End Class
