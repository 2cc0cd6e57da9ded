<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickSale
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickSale))
        Me.toolPrimary = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnComplete = New System.Windows.Forms.ToolStripButton()
        Me.btnConvert = New System.Windows.Forms.ToolStripButton()
        Me.sepTop1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblCardBalance = New DevExpress.XtraEditors.LabelControl()
        Me.lnkCard = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDevision = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.grdBasket = New Xceed.Grid.GridControl()
        Me.basName = New Xceed.Grid.Column()
        Me.basCount = New Xceed.Grid.Column()
        Me.basPrice = New Xceed.Grid.Column()
        Me.basSumm = New Xceed.Grid.Column()
        Me.basSerial = New Xceed.Grid.Column()
        Me.basCode = New Xceed.Grid.Column()
        Me.itmBonuses = New Xceed.Grid.Column()
        Me.basIsMarked = New Xceed.Grid.Column()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column13 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column14 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column15 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Column16 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column13 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column14 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column15 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Column16 = New Xceed.Grid.ColumnManagerCell()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.CtrlAdditionalGoods1 = New soldaro.shop.ctrlAdditionalGoods()
        Me.goodBrowser = New soldaro.shop.ctrlBrowserGoods()
        Me.bmPrimary = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.itmDevision = New Xceed.Grid.Column()
        Me.itmDevCount = New Xceed.Grid.Column()
        Me.itmDevReserved = New Xceed.Grid.Column()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column11 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Column12 = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column11 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Column12 = New Xceed.Grid.ColumnManagerCell()
        Me.SummaryRow1 = New Xceed.Grid.SummaryRow()
        Me.cellSummaryRow1itmDevision = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevCount = New Xceed.Grid.SummaryCell()
        Me.cellSummaryRow1itmDevReserved = New Xceed.Grid.SummaryCell()
        Me.tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctxSwitchDevision = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxCard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnCashback = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDropCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActiveOrders = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolPrimary.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdBasket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxCard.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolPrimary
        '
        Me.toolPrimary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.ToolStripSeparator1, Me.btnComplete, Me.btnConvert, Me.sepTop1})
        Me.toolPrimary.Location = New System.Drawing.Point(3, 3)
        Me.toolPrimary.Name = "toolPrimary"
        Me.toolPrimary.Size = New System.Drawing.Size(1524, 25)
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
        'btnComplete
        '
        Me.btnComplete.Image = CType(resources.GetObject("btnComplete.Image"), System.Drawing.Image)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(80, 22)
        Me.btnComplete.Text = "Провести"
        Me.btnComplete.Visible = False
        '
        'btnConvert
        '
        Me.btnConvert.Image = CType(resources.GetObject("btnConvert.Image"), System.Drawing.Image)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(149, 22)
        Me.btnConvert.Text = "В общую реализацию"
        Me.btnConvert.Visible = False
        '
        'sepTop1
        '
        Me.sepTop1.Name = "sepTop1"
        Me.sepTop1.Size = New System.Drawing.Size(6, 25)
        Me.sepTop1.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblCardBalance)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkCard)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAuthor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtDevision)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblPrice)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdBasket)
        Me.SplitContainer1.Panel1MinSize = 400
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CtrlAdditionalGoods1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.goodBrowser)
        Me.SplitContainer1.Size = New System.Drawing.Size(1524, 678)
        Me.SplitContainer1.SplitterDistance = 588
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'lblCardBalance
        '
        Me.lblCardBalance.AllowHtmlString = True
        Me.lblCardBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCardBalance.Location = New System.Drawing.Point(70, 603)
        Me.lblCardBalance.Name = "lblCardBalance"
        Me.lblCardBalance.Size = New System.Drawing.Size(136, 13)
        Me.lblCardBalance.TabIndex = 20
        Me.lblCardBalance.Text = "Сводка по бонусной карте"
        '
        'lnkCard
        '
        Me.lnkCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkCard.AutoSize = True
        Me.lnkCard.Location = New System.Drawing.Point(67, 586)
        Me.lnkCard.Name = "lnkCard"
        Me.lnkCard.Size = New System.Drawing.Size(59, 13)
        Me.lnkCard.TabIndex = 19
        Me.lnkCard.TabStop = True
        Me.lnkCard.Text = "без карты"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 586)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Карта:"
        '
        'lblAuthor
        '
        Me.lblAuthor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Location = New System.Drawing.Point(68, 546)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(58, 13)
        Me.lblAuthor.TabIndex = 3
        Me.lblAuthor.Text = "Не указан"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 546)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Автор:"
        '
        'txtDevision
        '
        Me.txtDevision.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDevision.AutoSize = True
        Me.txtDevision.Location = New System.Drawing.Point(68, 565)
        Me.txtDevision.Name = "txtDevision"
        Me.txtDevision.Size = New System.Drawing.Size(78, 13)
        Me.txtDevision.TabIndex = 3
        Me.txtDevision.Text = "Не определен"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 565)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Отдел:"
        '
        'lblPrice
        '
        Me.lblPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPrice.Location = New System.Drawing.Point(257, 612)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(309, 63)
        Me.lblPrice.TabIndex = 1
        Me.lblPrice.Text = "0,00"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdBasket
        '
        Me.grdBasket.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBasket.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdBasket.Columns.Add(Me.basName)
        Me.grdBasket.Columns.Add(Me.basCount)
        Me.grdBasket.Columns.Add(Me.basPrice)
        Me.grdBasket.Columns.Add(Me.basSumm)
        Me.grdBasket.Columns.Add(Me.basSerial)
        Me.grdBasket.Columns.Add(Me.basCode)
        Me.grdBasket.Columns.Add(Me.itmBonuses)
        Me.grdBasket.Columns.Add(Me.basIsMarked)
        Me.grdBasket.DataRowTemplate = Me.dataRowTemplate2
        Me.grdBasket.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.grdBasket.GridLineColor = System.Drawing.Color.LightGray
        Me.grdBasket.HideSelection = True
        Me.grdBasket.Location = New System.Drawing.Point(0, 3)
        Me.grdBasket.Name = "grdBasket"
        Me.grdBasket.ReadOnly = True
        Me.grdBasket.RowSelectorPane.Visible = False
        Me.grdBasket.ShowFocusRectangle = False
        Me.grdBasket.Size = New System.Drawing.Size(585, 521)
        Me.grdBasket.TabIndex = 0
        Me.grdBasket.Trimming = System.Drawing.StringTrimming.EllipsisCharacter
        '
        'basName
        '
        Me.basName.SortDirection = Xceed.Grid.SortDirection.None
        Me.basName.Title = "Наименование"
        Me.basName.VisibleIndex = 2
        Me.basName.Width = 276
        Me.basName.Initialize("basName", GetType(String))
        '
        'basCount
        '
        Me.basCount.FormatSpecifier = "n"
        Me.basCount.ReadOnly = False
        Me.basCount.SortDirection = Xceed.Grid.SortDirection.None
        Me.basCount.Title = "Кол-во"
        Me.basCount.VisibleIndex = 3
        Me.basCount.Width = 49
        Me.basCount.Initialize("basCount", GetType(Double))
        '
        'basPrice
        '
        Me.basPrice.FormatSpecifier = "n"
        Me.basPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.basPrice.Title = "Цена"
        Me.basPrice.VisibleIndex = 4
        Me.basPrice.Width = 64
        Me.basPrice.Initialize("basPrice", GetType(Double))
        '
        'basSumm
        '
        Me.basSumm.FormatSpecifier = "n"
        Me.basSumm.SortDirection = Xceed.Grid.SortDirection.None
        Me.basSumm.Title = "Сумма"
        Me.basSumm.VisibleIndex = 5
        Me.basSumm.Width = 84
        Me.basSumm.Initialize("basSumm", GetType(Double))
        '
        'basSerial
        '
        Me.basSerial.ReadOnly = False
        Me.basSerial.SortDirection = Xceed.Grid.SortDirection.None
        Me.basSerial.Title = "Серийный номер"
        Me.basSerial.Visible = False
        Me.basSerial.VisibleIndex = 7
        Me.basSerial.Width = 64
        Me.basSerial.Initialize("basSerial", GetType(String))
        '
        'basCode
        '
        Me.basCode.SortDirection = Xceed.Grid.SortDirection.None
        Me.basCode.Title = "Код"
        Me.basCode.VisibleIndex = 0
        Me.basCode.Width = 47
        Me.basCode.Initialize("basCode", GetType(Integer))
        '
        'itmBonuses
        '
        Me.itmBonuses.SortDirection = Xceed.Grid.SortDirection.None
        Me.itmBonuses.Title = "Бонусы"
        Me.itmBonuses.VisibleIndex = 6
        Me.itmBonuses.Width = 45
        Me.itmBonuses.Initialize("itmBonuses", GetType(Integer))
        '
        'basIsMarked
        '
        Me.basIsMarked.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Center
        Me.basIsMarked.SortDirection = Xceed.Grid.SortDirection.None
        Me.basIsMarked.Title = "Маркированный"
        Me.basIsMarked.VisibleIndex = 1
        Me.basIsMarked.Width = 23
        Me.basIsMarked.WordWrap = False
        Me.basIsMarked.Initialize("basIsMarked", GetType(System.Drawing.Image))
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.AutoHeightMode = Xceed.Grid.AutoHeightMode.Automatic
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column12)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column13)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column14)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column11)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column15)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column16)
        Me.dataRowTemplate2.MinHeight = 21
        Me.dataRowTemplate2.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'celldataRowTemplate2Column2
        '
        Me.celldataRowTemplate2Column2.Initialize("basName")
        '
        'celldataRowTemplate2Column12
        '
        Me.celldataRowTemplate2Column12.Initialize("basCount")
        '
        'celldataRowTemplate2Column13
        '
        Me.celldataRowTemplate2Column13.Initialize("basPrice")
        '
        'celldataRowTemplate2Column14
        '
        Me.celldataRowTemplate2Column14.Initialize("basSumm")
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("basSerial")
        '
        'celldataRowTemplate2Column11
        '
        Me.celldataRowTemplate2Column11.Initialize("basCode")
        '
        'celldataRowTemplate2Column15
        '
        Me.celldataRowTemplate2Column15.Initialize("itmBonuses")
        '
        'celldataRowTemplate2Column16
        '
        Me.celldataRowTemplate2Column16.Initialize("basIsMarked")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column12)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column13)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column14)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column11)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column15)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column16)
        '
        'cellColumnManagerRow2Column2
        '
        Me.cellColumnManagerRow2Column2.Initialize("basName")
        '
        'cellColumnManagerRow2Column12
        '
        Me.cellColumnManagerRow2Column12.Initialize("basCount")
        '
        'cellColumnManagerRow2Column13
        '
        Me.cellColumnManagerRow2Column13.Initialize("basPrice")
        '
        'cellColumnManagerRow2Column14
        '
        Me.cellColumnManagerRow2Column14.Initialize("basSumm")
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("basSerial")
        '
        'cellColumnManagerRow2Column11
        '
        Me.cellColumnManagerRow2Column11.Initialize("basCode")
        '
        'cellColumnManagerRow2Column15
        '
        Me.cellColumnManagerRow2Column15.Initialize("itmBonuses")
        '
        'cellColumnManagerRow2Column16
        '
        Me.cellColumnManagerRow2Column16.Initialize("basIsMarked")
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(516, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Splitter1.Size = New System.Drawing.Size(10, 678)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'CtrlAdditionalGoods1
        '
        Me.CtrlAdditionalGoods1.Count = 0
        Me.CtrlAdditionalGoods1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtrlAdditionalGoods1.Location = New System.Drawing.Point(526, 0)
        Me.CtrlAdditionalGoods1.Name = "CtrlAdditionalGoods1"
        Me.CtrlAdditionalGoods1.Size = New System.Drawing.Size(406, 678)
        Me.CtrlAdditionalGoods1.TabIndex = 1
        '
        'goodBrowser
        '
        Me.goodBrowser.AllowDamaged = False
        Me.goodBrowser.AllowRemote = True
        Me.goodBrowser.Contract = Nothing
        Me.goodBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.goodBrowser.Location = New System.Drawing.Point(0, 0)
        Me.goodBrowser.Manager = Me.bmPrimary
        Me.goodBrowser.MonitorAction = ""
        Me.goodBrowser.MonitorParams = ""
        Me.goodBrowser.Name = "goodBrowser"
        Me.goodBrowser.OverrrideDevision = Nothing
        Me.goodBrowser.ShowCatalogs = True
        Me.goodBrowser.ShowNullsInDevision = False
        Me.goodBrowser.Size = New System.Drawing.Size(932, 678)
        Me.goodBrowser.TabIndex = 0
        '
        'bmPrimary
        '
        Me.bmPrimary.DockControls.Add(Me.barDockControlTop)
        Me.bmPrimary.DockControls.Add(Me.barDockControlBottom)
        Me.bmPrimary.DockControls.Add(Me.barDockControlLeft)
        Me.bmPrimary.DockControls.Add(Me.barDockControlRight)
        Me.bmPrimary.Form = Me
        Me.bmPrimary.MaxItemId = 0
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.bmPrimary
        Me.barDockControlTop.Size = New System.Drawing.Size(1524, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 706)
        Me.barDockControlBottom.Manager = Me.bmPrimary
        Me.barDockControlBottom.Size = New System.Drawing.Size(1524, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlLeft.Manager = Me.bmPrimary
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 703)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1527, 3)
        Me.barDockControlRight.Manager = Me.bmPrimary
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 703)
        '
        'itmDevision
        '
        Me.itmDevision.Title = "Отдел"
        Me.itmDevision.VisibleIndex = 0
        Me.itmDevision.Width = 155
        Me.itmDevision.Initialize("itmDevision", GetType(String))
        '
        'itmDevCount
        '
        Me.itmDevCount.Title = "Наличие"
        Me.itmDevCount.VisibleIndex = 1
        Me.itmDevCount.Width = 75
        Me.itmDevCount.Initialize("itmDevCount", GetType(Double))
        '
        'itmDevReserved
        '
        Me.itmDevReserved.Title = "Резерв"
        Me.itmDevReserved.VisibleIndex = 2
        Me.itmDevReserved.Width = 78
        Me.itmDevReserved.Initialize("itmDevReserved", GetType(Double))
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.MinHeight = 21
        Me.dataRowTemplate3.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'SummaryRow1
        '
        Me.SummaryRow1.CanBeCurrent = False
        Me.SummaryRow1.MinHeight = 21
        Me.SummaryRow1.VerticalAlignment = Xceed.Grid.VerticalAlignment.Center
        '
        'cellSummaryRow1itmDevCount
        '
        Me.cellSummaryRow1itmDevCount.StatFunction = Xceed.Grid.StatFunction.Sum
        '
        'cellSummaryRow1itmDevReserved
        '
        Me.cellSummaryRow1itmDevReserved.StatFunction = Xceed.Grid.StatFunction.Sum
        '
        'ctxSwitchDevision
        '
        Me.ctxSwitchDevision.Name = "ctxSwitchDevision"
        Me.ctxSwitchDevision.Size = New System.Drawing.Size(61, 4)
        '
        'ctxCard
        '
        Me.ctxCard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCashback, Me.ToolStripSeparator2, Me.btnDropCard, Me.ToolStripSeparator13, Me.btnHistory, Me.btnActiveOrders})
        Me.ctxCard.Name = "ctxCard"
        Me.ctxCard.Size = New System.Drawing.Size(314, 104)
        '
        'btnCashback
        '
        Me.btnCashback.Name = "btnCashback"
        Me.btnCashback.Size = New System.Drawing.Size(313, 22)
        Me.btnCashback.Text = "Сдачу на счет..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(310, 6)
        '
        'btnDropCard
        '
        Me.btnDropCard.Name = "btnDropCard"
        Me.btnDropCard.Size = New System.Drawing.Size(313, 22)
        Me.btnDropCard.Text = "Отвязать бонусную карту"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(310, 6)
        '
        'btnHistory
        '
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(313, 22)
        Me.btnHistory.Text = "Движения по счету..."
        '
        'btnActiveOrders
        '
        Me.btnActiveOrders.Name = "btnActiveOrders"
        Me.btnActiveOrders.Size = New System.Drawing.Size(313, 22)
        Me.btnActiveOrders.Text = "Активные заказы с бонусами по этой карте"
        '
        'frmQuickSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1530, 709)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.toolPrimary)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KeyPreview = True
        Me.Name = "frmQuickSale"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Быстрая реализация"
        Me.toolPrimary.ResumeLayout(False)
        Me.toolPrimary.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdBasket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxCard.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolPrimary As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdBasket As Xceed.Grid.GridControl
    Friend WithEvents basName As Xceed.Grid.Column
    Friend WithEvents basCount As Xceed.Grid.Column
    Friend WithEvents basPrice As Xceed.Grid.Column
    Friend WithEvents basSumm As Xceed.Grid.Column
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Column2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column13 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Column14 As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column13 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Column14 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents btnComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConvert As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepTop1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents basSerial As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents itmDevision As Xceed.Grid.Column
    Friend WithEvents itmDevCount As Xceed.Grid.Column
    Friend WithEvents itmDevReserved As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column11 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Column12 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Column12 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SummaryRow1 As Xceed.Grid.SummaryRow
    Friend WithEvents cellSummaryRow1itmDevision As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevCount As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1itmDevReserved As Xceed.Grid.SummaryCell
    Friend WithEvents goodBrowser As ctrlBrowserGoods
    Friend WithEvents bmPrimary As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tip As System.Windows.Forms.ToolTip
    Friend WithEvents ctxSwitchDevision As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents basCode As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column11 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column11 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblCardBalance As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkCard As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ctxCard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDropCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnActiveOrders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDevision As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents itmBonuses As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column15 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column15 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents btnCashback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents basIsMarked As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents CtrlAdditionalGoods1 As soldaro.shop.ctrlAdditionalGoods
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
End Class
