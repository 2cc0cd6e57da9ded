<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.ribPrimary = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.lblConnection = New DevExpress.XtraBars.BarStaticItem()
        Me.lblStatus = New DevExpress.XtraBars.BarStaticItem()
        Me.btnLogout = New DevExpress.XtraBars.BarButtonItem()
        Me.btnService = New DevExpress.XtraBars.BarButtonItem()
        Me.lblBarcode = New DevExpress.XtraBars.BarButtonItem()
        Me.popBarcode = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnBarSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBarConnect = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTime = New DevExpress.XtraBars.BarStaticItem()
        Me.lblAutoUpdate = New DevExpress.XtraBars.BarStaticItem()
        Me.btnPrinter = New DevExpress.XtraBars.BarButtonItem()
        Me.lblUser = New DevExpress.XtraBars.BarButtonItem()
        Me.popupUser = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnSwitchDevision = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.btnSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLastIOrder = New DevExpress.XtraBars.BarButtonItem()
        Me.lblUserName = New DevExpress.XtraBars.BarStaticItem()
        Me.btnCloseDay = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMonitors = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRadios = New DevExpress.XtraBars.BarButtonItem()
        Me.popPBXExts = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnPBXGroups = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPBXExts = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDDSItems = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDDSGroups = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDDSMonitor = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTasks = New DevExpress.XtraBars.BarButtonItem()
        Me.ripSales = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ripDocuments = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ripFinance = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.grpDDS = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ripWarehouse = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ripReports = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.grpCloseDay = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ripDics = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.grpSettings = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.grpMons = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.tmrDate = New System.Windows.Forms.Timer(Me.components)
        Me.wrkLoading = New System.ComponentModel.BackgroundWorker()
        Me.tabManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.docbarController = New DevExpress.XtraBars.DefaultBarAndDockingController(Me.components)
        Me.docPrimary = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.hideContainerBottom = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.docMessages = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.lstlog = New System.Windows.Forms.ListView()
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMessage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.docErrorLog = New DevExpress.XtraBars.Docking.DockPanel()
        Me.ControlContainer1 = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.lstError = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mngPrimary = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tmrAutoUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popPBXExts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.docbarController.Controller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.docPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerBottom.SuspendLayout()
        Me.docMessages.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.docErrorLog.SuspendLayout()
        Me.ControlContainer1.SuspendLayout()
        CType(Me.mngPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'ribPrimary
        '
        Me.ribPrimary.AutoSaveLayoutToXmlPath = "pos_maintoolbar.xml"
        '
        'ribPrimary.ExpandCollapseItem
        '
        Me.ribPrimary.ExpandCollapseItem.Id = 0
        Me.ribPrimary.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribPrimary.ExpandCollapseItem, Me.ribPrimary.SearchEditItem, Me.lblConnection, Me.lblStatus, Me.btnLogout, Me.btnService, Me.lblBarcode, Me.lblTime, Me.lblAutoUpdate, Me.btnBarSettings, Me.btnBarConnect, Me.btnPrinter, Me.lblUser, Me.btnSwitchDevision, Me.BarButtonItem2, Me.BarStaticItem1, Me.BarStaticItem2, Me.btnSettings, Me.btnLastIOrder, Me.lblUserName, Me.btnCloseDay, Me.btnMonitors, Me.btnRadios, Me.btnPBXGroups, Me.btnPBXExts, Me.btnDDSItems, Me.btnDDSGroups, Me.btnDDSMonitor, Me.btnTasks})
        Me.ribPrimary.Location = New System.Drawing.Point(0, 0)
        Me.ribPrimary.MaxItemId = 30
        Me.ribPrimary.Name = "ribPrimary"
        Me.ribPrimary.PageHeaderItemLinks.Add(Me.lblAutoUpdate)
        Me.ribPrimary.PageHeaderItemLinks.Add(Me.lblUserName, True)
        Me.ribPrimary.PageHeaderItemLinks.Add(Me.lblUser)
        Me.ribPrimary.PageHeaderItemLinks.Add(Me.btnService)
        Me.ribPrimary.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ripSales, Me.ripDocuments, Me.ripFinance, Me.ripWarehouse, Me.ripReports, Me.ripDics})
        Me.ribPrimary.QuickToolbarItemLinks.Add(Me.btnLogout)
        Me.ribPrimary.QuickToolbarItemLinks.Add(Me.btnLastIOrder)
        Me.ribPrimary.QuickToolbarItemLinks.Add(Me.btnTasks)
        Me.ribPrimary.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.ribPrimary.ShowToolbarCustomizeItem = False
        Me.ribPrimary.Size = New System.Drawing.Size(1186, 158)
        Me.ribPrimary.StatusBar = Me.RibbonStatusBar
        Me.ribPrimary.Toolbar.ShowCustomizeItem = False
        '
        'lblConnection
        '
        Me.lblConnection.Caption = "Нет подключения..."
        Me.lblConnection.Id = 1
        Me.lblConnection.ImageOptions.SvgImage = CType(resources.GetObject("lblConnection.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'lblStatus
        '
        Me.lblStatus.Caption = "Готово"
        Me.lblStatus.Id = 3
        Me.lblStatus.Name = "lblStatus"
        '
        'btnLogout
        '
        Me.btnLogout.Caption = "Блокировка"
        Me.btnLogout.Description = "Блокировка приложения"
        Me.btnLogout.Hint = "Блокировка приложения"
        Me.btnLogout.Id = 8
        Me.btnLogout.ImageOptions.SvgImage = CType(resources.GetObject("btnLogout.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'btnService
        '
        Me.btnService.Caption = "Настройка"
        Me.btnService.Hint = "Настройка параметров приложения"
        Me.btnService.Id = 9
        Me.btnService.ImageOptions.SvgImage = CType(resources.GetObject("btnService.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnService.Name = "btnService"
        '
        'lblBarcode
        '
        Me.lblBarcode.ActAsDropDown = True
        Me.lblBarcode.Caption = "Не подключен"
        Me.lblBarcode.DropDownControl = Me.popBarcode
        Me.lblBarcode.Id = 11
        Me.lblBarcode.ImageOptions.SvgImage = CType(resources.GetObject("lblBarcode.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblBarcode.Name = "lblBarcode"
        '
        'popBarcode
        '
        Me.popBarcode.ItemLinks.Add(Me.btnBarSettings)
        Me.popBarcode.ItemLinks.Add(Me.btnBarConnect)
        Me.popBarcode.MenuCaption = "Служба штрих-кодов"
        Me.popBarcode.Name = "popBarcode"
        Me.popBarcode.Ribbon = Me.ribPrimary
        Me.popBarcode.ShowCaption = True
        '
        'btnBarSettings
        '
        Me.btnBarSettings.Caption = "Настройка"
        Me.btnBarSettings.Id = 1
        Me.btnBarSettings.Name = "btnBarSettings"
        '
        'btnBarConnect
        '
        Me.btnBarConnect.Caption = "Подключить"
        Me.btnBarConnect.Id = 2
        Me.btnBarConnect.Name = "btnBarConnect"
        '
        'lblTime
        '
        Me.lblTime.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblTime.Caption = "..."
        Me.lblTime.Id = 13
        Me.lblTime.ImageOptions.SvgImage = CType(resources.GetObject("lblTime.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'lblAutoUpdate
        '
        Me.lblAutoUpdate.Caption = "..."
        Me.lblAutoUpdate.Id = 17
        Me.lblAutoUpdate.ImageOptions.SvgImage = CType(resources.GetObject("lblAutoUpdate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblAutoUpdate.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblAutoUpdate.ItemAppearance.Normal.Options.UseFont = True
        Me.lblAutoUpdate.Name = "lblAutoUpdate"
        Me.lblAutoUpdate.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem1.Text = "Программа обновлена"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Доступно обновление приложения. Необходимо перезапустить программу. Если не перез" & _
    "апустить самостоятельно программа будет перезапущена автоматически."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.lblAutoUpdate.SuperTip = SuperToolTip1
        Me.lblAutoUpdate.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnPrinter
        '
        Me.btnPrinter.Hint = "Настройка принтера этикеток"
        Me.btnPrinter.Id = 3
        Me.btnPrinter.ImageOptions.SvgImage = CType(resources.GetObject("btnPrinter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnPrinter.Name = "btnPrinter"
        '
        'lblUser
        '
        Me.lblUser.ActAsDropDown = True
        Me.lblUser.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.lblUser.Caption = "Пользователь"
        Me.lblUser.Description = "Меню пользователя"
        Me.lblUser.DropDownControl = Me.popupUser
        Me.lblUser.Id = 4
        Me.lblUser.ImageOptions.SvgImage = CType(resources.GetObject("lblUser.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'popupUser
        '
        Me.popupUser.ItemLinks.Add(Me.btnSwitchDevision)
        Me.popupUser.ItemLinks.Add(Me.BarButtonItem2)
        Me.popupUser.Name = "popupUser"
        Me.popupUser.Ribbon = Me.ribPrimary
        '
        'btnSwitchDevision
        '
        Me.btnSwitchDevision.Caption = "Сменить положение..."
        Me.btnSwitchDevision.Id = 5
        Me.btnSwitchDevision.Name = "btnSwitchDevision"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Личный кабинет"
        Me.BarButtonItem2.Id = 6
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Сведения о подключении"
        Me.BarStaticItem1.Id = 7
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Сервер:"
        Me.BarStaticItem2.Id = 8
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'btnSettings
        '
        Me.btnSettings.Caption = "Настройка"
        Me.btnSettings.Id = 9
        Me.btnSettings.ImageOptions.SvgImage = CType(resources.GetObject("btnSettings.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnLastIOrder
        '
        Me.btnLastIOrder.Caption = "Последняя реализация"
        Me.btnLastIOrder.Hint = "Открыть последнюю созданную вами реализацию"
        Me.btnLastIOrder.Id = 10
        Me.btnLastIOrder.ImageOptions.SvgImage = CType(resources.GetObject("btnLastIOrder.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnLastIOrder.Name = "btnLastIOrder"
        '
        'lblUserName
        '
        Me.lblUserName.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        Me.lblUserName.Caption = "н/д"
        Me.lblUserName.Id = 12
        Me.lblUserName.ImageOptions.SvgImage = CType(resources.GetObject("lblUserName.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnCloseDay
        '
        Me.btnCloseDay.Caption = "Дневной отчет"
        Me.btnCloseDay.Id = 17
        Me.btnCloseDay.ImageOptions.SvgImage = CType(resources.GetObject("btnCloseDay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnCloseDay.Name = "btnCloseDay"
        '
        'btnMonitors
        '
        Me.btnMonitors.Caption = "Управление мониторами"
        Me.btnMonitors.Hint = "Управление маркетинговыми мониторами"
        Me.btnMonitors.Id = 18
        Me.btnMonitors.ImageOptions.SvgImage = CType(resources.GetObject("btnMonitors.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMonitors.Name = "btnMonitors"
        '
        'btnRadios
        '
        Me.btnRadios.Caption = "Управление радиоточками"
        Me.btnRadios.Hint = "Управление корпоративными радиоточками"
        Me.btnRadios.Id = 19
        Me.btnRadios.ImageOptions.SvgImage = CType(resources.GetObject("btnRadios.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRadios.Name = "btnRadios"
        Me.btnRadios.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'popPBXExts
        '
        Me.popPBXExts.ItemLinks.Add(Me.btnPBXGroups)
        Me.popPBXExts.ItemLinks.Add(Me.btnPBXExts)
        Me.popPBXExts.Name = "popPBXExts"
        Me.popPBXExts.Ribbon = Me.ribPrimary
        '
        'btnPBXGroups
        '
        Me.btnPBXGroups.Caption = "Группы"
        Me.btnPBXGroups.Id = 24
        Me.btnPBXGroups.Name = "btnPBXGroups"
        '
        'btnPBXExts
        '
        Me.btnPBXExts.Caption = "Внутренние номера"
        Me.btnPBXExts.Id = 25
        Me.btnPBXExts.Name = "btnPBXExts"
        '
        'btnDDSItems
        '
        Me.btnDDSItems.Caption = "Виды движений"
        Me.btnDDSItems.Id = 26
        Me.btnDDSItems.Name = "btnDDSItems"
        '
        'btnDDSGroups
        '
        Me.btnDDSGroups.Caption = "Группы"
        Me.btnDDSGroups.Id = 27
        Me.btnDDSGroups.Name = "btnDDSGroups"
        '
        'btnDDSMonitor
        '
        Me.btnDDSMonitor.Caption = "Монитор ДДС"
        Me.btnDDSMonitor.Hint = "Монитор движения денежных средств"
        Me.btnDDSMonitor.Id = 28
        Me.btnDDSMonitor.ImageOptions.SvgImage = CType(resources.GetObject("btnDDSMonitor.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDDSMonitor.Name = "btnDDSMonitor"
        Me.btnDDSMonitor.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTasks
        '
        Me.btnTasks.Caption = "Задачи"
        Me.btnTasks.Hint = "Журнал задач и поручений"
        Me.btnTasks.Id = 29
        Me.btnTasks.ImageOptions.SvgImage = CType(resources.GetObject("btnTasks.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTasks.Name = "btnTasks"
        Me.btnTasks.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'ripSales
        '
        Me.ripSales.Name = "ripSales"
        Me.ripSales.Text = "Продажи"
        '
        'ripDocuments
        '
        Me.ripDocuments.Name = "ripDocuments"
        Me.ripDocuments.Text = "Документы"
        '
        'ripFinance
        '
        Me.ripFinance.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.grpDDS})
        Me.ripFinance.Name = "ripFinance"
        Me.ripFinance.Text = "Финансы"
        '
        'grpDDS
        '
        Me.grpDDS.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.grpDDS.ItemLinks.Add(Me.btnDDSMonitor)
        Me.grpDDS.ItemLinks.Add(Me.btnDDSItems)
        Me.grpDDS.ItemLinks.Add(Me.btnDDSGroups)
        Me.grpDDS.Name = "grpDDS"
        Me.grpDDS.Text = "ДДС"
        '
        'ripWarehouse
        '
        Me.ripWarehouse.Name = "ripWarehouse"
        Me.ripWarehouse.Text = "Склад"
        '
        'ripReports
        '
        Me.ripReports.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.grpCloseDay})
        Me.ripReports.Name = "ripReports"
        Me.ripReports.Text = "Отчетность"
        '
        'grpCloseDay
        '
        Me.grpCloseDay.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.grpCloseDay.ItemLinks.Add(Me.btnCloseDay)
        Me.grpCloseDay.Name = "grpCloseDay"
        Me.grpCloseDay.Text = "Дневные отчеты"
        '
        'ripDics
        '
        Me.ripDics.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.grpSettings, Me.grpMons})
        Me.ripDics.Name = "ripDics"
        Me.ripDics.Text = "Сервисы"
        '
        'grpSettings
        '
        Me.grpSettings.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.grpSettings.ItemLinks.Add(Me.btnSettings)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Text = "Общие настройки"
        '
        'grpMons
        '
        Me.grpMons.CaptionButtonVisible = DevExpress.Utils.DefaultBoolean.[False]
        Me.grpMons.ItemLinks.Add(Me.btnMonitors)
        Me.grpMons.ItemLinks.Add(Me.btnRadios)
        Me.grpMons.Name = "grpMons"
        Me.grpMons.Text = "Мультимедиа"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.lblConnection)
        Me.RibbonStatusBar.ItemLinks.Add(Me.lblBarcode)
        Me.RibbonStatusBar.ItemLinks.Add(Me.btnPrinter)
        Me.RibbonStatusBar.ItemLinks.Add(Me.lblStatus)
        Me.RibbonStatusBar.ItemLinks.Add(Me.lblTime)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 629)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.ribPrimary
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1186, 24)
        '
        'tmrDate
        '
        Me.tmrDate.Enabled = True
        Me.tmrDate.Interval = 1000
        '
        'tabManager
        '
        Me.tabManager.Controller = Me.BarAndDockingController1
        Me.tabManager.FloatOnDrag = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabManager.FloatPageDragMode = DevExpress.XtraTabbedMdi.FloatPageDragMode.Preview
        Me.tabManager.MdiParent = Me
        '
        'docPrimary
        '
        Me.docPrimary.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerBottom})
        Me.docPrimary.Form = Me
        Me.docPrimary.MenuManager = Me.mngPrimary
        Me.docPrimary.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerBottom
        '
        Me.hideContainerBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.hideContainerBottom.Controls.Add(Me.docMessages)
        Me.hideContainerBottom.Controls.Add(Me.docErrorLog)
        Me.hideContainerBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hideContainerBottom.Location = New System.Drawing.Point(0, 608)
        Me.hideContainerBottom.Name = "hideContainerBottom"
        Me.hideContainerBottom.Size = New System.Drawing.Size(1186, 21)
        '
        'docMessages
        '
        Me.docMessages.Controls.Add(Me.DockPanel1_Container)
        Me.docMessages.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.docMessages.ID = New System.Guid("31ea6ecc-ea7b-467f-a46d-580821607a3e")
        Me.docMessages.Location = New System.Drawing.Point(0, 478)
        Me.docMessages.Name = "docMessages"
        Me.docMessages.Options.AllowFloating = False
        Me.docMessages.Options.ShowCloseButton = False
        Me.docMessages.OriginalSize = New System.Drawing.Size(200, 200)
        Me.docMessages.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.docMessages.SavedIndex = 0
        Me.docMessages.Size = New System.Drawing.Size(1558, 200)
        Me.docMessages.Text = "Сообщения"
        Me.docMessages.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.lstlog)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 31)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(1552, 166)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'lstlog
        '
        Me.lstlog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstlog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDate, Me.colMessage})
        Me.lstlog.HideSelection = False
        Me.lstlog.Location = New System.Drawing.Point(3, 0)
        Me.lstlog.Name = "lstlog"
        Me.lstlog.Size = New System.Drawing.Size(1546, 163)
        Me.lstlog.TabIndex = 0
        Me.lstlog.UseCompatibleStateImageBehavior = False
        Me.lstlog.View = System.Windows.Forms.View.Details
        '
        'colDate
        '
        Me.colDate.Text = "Дата"
        Me.colDate.Width = 162
        '
        'colMessage
        '
        Me.colMessage.Text = "Сообщение"
        Me.colMessage.Width = 934
        '
        'docErrorLog
        '
        Me.docErrorLog.Controls.Add(Me.ControlContainer1)
        Me.docErrorLog.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.docErrorLog.ID = New System.Guid("d2a4088c-b3d0-4adb-96cb-c9763c663dfd")
        Me.docErrorLog.Location = New System.Drawing.Point(0, 478)
        Me.docErrorLog.Name = "docErrorLog"
        Me.docErrorLog.OriginalSize = New System.Drawing.Size(200, 200)
        Me.docErrorLog.Padding = New System.Windows.Forms.Padding(3)
        Me.docErrorLog.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.docErrorLog.SavedIndex = 0
        Me.docErrorLog.Size = New System.Drawing.Size(1558, 200)
        Me.docErrorLog.Text = "Журнал ошибок"
        Me.docErrorLog.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'ControlContainer1
        '
        Me.ControlContainer1.Controls.Add(Me.lstError)
        Me.ControlContainer1.Location = New System.Drawing.Point(3, 31)
        Me.ControlContainer1.Name = "ControlContainer1"
        Me.ControlContainer1.Size = New System.Drawing.Size(1552, 166)
        Me.ControlContainer1.TabIndex = 0
        '
        'lstError
        '
        Me.lstError.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstError.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstError.HideSelection = False
        Me.lstError.Location = New System.Drawing.Point(0, 0)
        Me.lstError.Name = "lstError"
        Me.lstError.Size = New System.Drawing.Size(1552, 166)
        Me.lstError.TabIndex = 0
        Me.lstError.UseCompatibleStateImageBehavior = False
        Me.lstError.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Дата"
        Me.ColumnHeader1.Width = 132
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Сообщение"
        Me.ColumnHeader2.Width = 1007
        '
        'mngPrimary
        '
        Me.mngPrimary.DockControls.Add(Me.barDockControlTop)
        Me.mngPrimary.DockControls.Add(Me.barDockControlBottom)
        Me.mngPrimary.DockControls.Add(Me.barDockControlLeft)
        Me.mngPrimary.DockControls.Add(Me.barDockControlRight)
        Me.mngPrimary.DockManager = Me.docPrimary
        Me.mngPrimary.Form = Me
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.mngPrimary
        Me.barDockControlTop.Size = New System.Drawing.Size(1186, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 653)
        Me.barDockControlBottom.Manager = Me.mngPrimary
        Me.barDockControlBottom.Size = New System.Drawing.Size(1186, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.mngPrimary
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 653)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1186, 0)
        Me.barDockControlRight.Manager = Me.mngPrimary
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 653)
        '
        'tmrAutoUpdate
        '
        Me.tmrAutoUpdate.Interval = 500
        '
        'DockManager1
        '
        Me.DockManager1.DockMode = DevExpress.XtraBars.Docking.Helpers.DockMode.Standard
        Me.DockManager1.Form = Me
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1186, 653)
        Me.Controls.Add(Me.hideContainerBottom)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.ribPrimary)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmMain.IconOptions.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Ribbon = Me.ribPrimary
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "POS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popPBXExts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.docbarController.Controller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.docPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerBottom.ResumeLayout(False)
        Me.docMessages.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.docErrorLog.ResumeLayout(False)
        Me.ControlContainer1.ResumeLayout(False)
        CType(Me.mngPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ribPrimary As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents tmrDate As System.Windows.Forms.Timer
    Friend WithEvents wrkLoading As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblConnection As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblStatus As DevExpress.XtraBars.BarStaticItem
    Public WithEvents ripSales As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents tabManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Public WithEvents ripDics As DevExpress.XtraBars.Ribbon.RibbonPage
    Public WithEvents btnService As DevExpress.XtraBars.BarButtonItem
    Public WithEvents ripWarehouse As DevExpress.XtraBars.Ribbon.RibbonPage
    Public WithEvents ripDocuments As DevExpress.XtraBars.Ribbon.RibbonPage
    Public WithEvents ripReports As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents lblBarcode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTime As DevExpress.XtraBars.BarStaticItem
    Public WithEvents ripFinance As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents docbarController As DevExpress.XtraBars.DefaultBarAndDockingController
    Friend WithEvents docMessages As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents docPrimary As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents lstlog As System.Windows.Forms.ListView
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMessage As System.Windows.Forms.ColumnHeader
    Friend WithEvents docErrorLog As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer1 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents lstError As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblAutoUpdate As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrAutoUpdate As System.Windows.Forms.Timer
    Public WithEvents hideContainerBottom As DevExpress.XtraBars.Docking.AutoHideContainer
    Public WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents popBarcode As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnBarSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBarConnect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnPrinter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popupUser As DevExpress.XtraBars.PopupMenu
    Public WithEvents btnSwitchDevision As DevExpress.XtraBars.BarButtonItem
    Public WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Public WithEvents btnSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grpSettings As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Public WithEvents btnLastIOrder As DevExpress.XtraBars.BarButtonItem
    Public WithEvents btnLogout As DevExpress.XtraBars.BarButtonItem
    Public WithEvents mngPrimary As DevExpress.XtraBars.BarManager
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Public WithEvents lblUserName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents grpCloseDay As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnCloseDay As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMonitors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grpMons As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnRadios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popPBXExts As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnPBXGroups As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPBXExts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDDSItems As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDDSGroups As DevExpress.XtraBars.BarButtonItem
    Public WithEvents grpDDS As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnDDSMonitor As DevExpress.XtraBars.BarButtonItem
    Public WithEvents btnTasks As DevExpress.XtraBars.BarButtonItem
End Class
