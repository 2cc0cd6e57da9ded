' Adds an autoservice module to the host application: it builds a ribbon page of buttons, defines
' the rights that gate them, and opens the matching windows when they are clicked. OnConnect wires
' everything once. It registers the "NZ" barcode command, creates one button per WorkNaryadType,
' fills the ribbon groups, and subscribes to the login and device-initialised events. On each
' login the page is inserted or removed according to "wrk_access", and RefreshRights then enables
' each button from the right keys declared in GetRightsDefinition, so a key renamed in one place
' must be renamed in the other. Most windows are kept in fields so that a second click reuses the
' open window instead of creating another.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports soldaro.store
Imports soldaro.tasks.ext
Imports System.Data.SqlClient
Imports taa.ui

Public Class Connector
    Inherits soldaro.pos.classEmptyJournal

    ''' <summary>
    ''' Has the same signature as OpenNaryad so that Control.Invoke can call OpenNaryad again on the
    ''' UI thread.
    ''' </summary>
    Private Delegate Sub OpenNaryadCall(nz As WorkNaryad)

    ''' <summary>
    ''' Only one page object exists for the whole session; the UserIn handler inserts this same
    ''' instance into the ribbon or removes it, and its groups are added once in OnConnect.
    ''' </summary>
    Private pageAutoservice As New DevExpress.XtraBars.Ribbon.RibbonPage("Автосервис")
    Private grpTO As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Справочники", .ShowCaptionButton = False}
    ''' <summary>
    ''' These buttons are declared WithEvents so that the Handles clauses on the click handlers
    ''' below can attach to them; the per-type creation buttons are built at run time instead and
    ''' use AddHandler.
    ''' </summary>
    Private WithEvents btnFixedPrice As New BarButtonItem() With {.Caption = "Прайс-лист", .Hint = "Прайс-лист на краткосрочные работы", .LargeGlyph = My.Resources.report, .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    Private WithEvents btnToReglaments As New BarButtonItem() With {.Caption = "Трудоемкости", .Hint = "Управление справочниками трудоемкостей"}
    Private WithEvents btnWorkTimeCost As New BarButtonItem() With {.Caption = "Стоимость нормо-часа", .Hint = "Управление стоимостью нормо-часов"}
    Private WithEvents btnWorkFixedCost As New BarButtonItem() With {.Caption = "Фиксированные работы", .Hint = "Управление справочником фиксированных работ"}
    Private WithEvents btnReglaments As New BarButtonItem() With {.Caption = "Регламенты ТО", .Hint = "Управление регламентами ТО"}
    Private WithEvents btnWorkGroups As New BarButtonItem() With {.Caption = "Группы работ", .Hint = "Управление группами работ"}
    Private grpWorkPosts As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Рабочие посты", .ShowCaptionButton = False}
    Private WithEvents btnPostDic As New BarButtonItem() With {.Caption = "Управление постами", .Hint = "Управление рабочими постами подразделений", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    Private WithEvents btnPostControllers As New BarButtonItem() With {.Caption = "Контроллеры", .Hint = "Управление контроллерами рабочих постов", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    Private grpNaryad As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Наряд-заказы", .ShowCaptionButton = False}
    Private WithEvents btnJournal As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал заказов", .Hint = "Журнал наряд-заказов", .Glyph = My.Resources.book}
    Private WithEvents btnMasterIO As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "График приема-выдачи", .Hint = "График приема и выдачи автомобилей", .Glyph = My.Resources.outlook_calendar_work_week}
    Private grpMonitor As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Монитор выработки", .ShowCaptionButton = False}
    Private WithEvents btnMonitor As New BarButtonItem() With {.Caption = "Монитор выработки", .Hint = "Монитор выработки сотрудников", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .LargeGlyph = My.Resources.account_functions}
    Private grpInter As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Интерактивная приемка", .ShowCaptionButton = False}
    Private WithEvents btnInterRegs As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Регламенты приемки", .Hint = "Регламенты для интерактивной приемки", .Glyph = My.Resources.book}
    Private WithEvents btnInterZones As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Зоны приемки", .Hint = "Зоны контроля для интерактивной приемки", .Glyph = My.Resources.tree_list}
    Private grpCallbacks As New DevExpress.XtraBars.Ribbon.RibbonPageGroup With {.Text = "Отзывные компании", .ShowCaptionButton = False}
    Private WithEvents btnCallbackNew As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Новое предписание", .Hint = "Регистрация нового предписания автопроизводителя", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .LargeGlyph = My.Resources.error_checking}
    Private WithEvents btnCallbackJournal As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал", .Hint = "Журнал регистрации предписаний автопроизводителей", .Glyph = My.Resources.book}
    Private WithEvents btnActions As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Специальные предложения", .Hint = "Спецпредложения по сервисному обслуживанию", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .LargeGlyph = My.Resources.award_star_bronze_blue}
    Private grpWareout As New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Сервис", .ShowCaptionButton = False}
    Private WithEvents btnWareout As New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Выдача материалов", .Hint = "Журнал выдачи материалов в сервис", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Glyph = My.Resources.baggage_cart_box}


    ''' <summary>
    ''' Built from ID, which returns a constant, so calling the overridable property from this field
    ''' initializer yields "autoservice"; GetRightsDefinition fills this object and returns it.
    ''' </summary>
    Private c_rights As New soldaro.pos.RightsDefinitions(ID)
    ''' <summary>
    ''' Holds the run-time buttons made in OnConnect, one per WorkNaryadType, so that RefreshRights
    ''' can enable each one from its own "nar_new_" right.
    ''' </summary>
    Private c_nartypes As New List(Of BarButtonItem)

    ''' <summary>
    ''' Each button keeps its own window.
    ''' </summary>
    Private c_interRegs As frmInteractives
    ''' <summary>
    ''' Handlers that share the same reuse pattern: when the field is Nothing or the form was closed
    ''' (IsDisposed), a new MDI child is made and stored here.
    ''' </summary>
    Private c_interZones As frmInteractiveZones
    Private c_masterio As frmMasterPlaner
    Private c_call_Journal As frmCarCallbacks
    Private c_fixPrice As frmFixedPriceList
    Private c_actions As frmServiceActions
    Private c_controllers As frmPostControllers
    Private f_wareout As frmMaterialOutputs
    Private f_groups As frmWorkGroups

    ''' <summary>
    ''' Passed to the RightsDefinitions constructor in c_rights; the value is fixed.
    ''' </summary>
    Public Overrides ReadOnly Property ID As String
        Get
            Return "autoservice"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Автосервис"
        End Get
    End Property

    ''' <summary>
    ''' The module reports itself as enabled unconditionally; access to its page is controlled by
    ''' the "wrk_access" right in the UserIn handler.
    ''' </summary>
    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Runs after each login, from the UserIn handler. Most rights are boolean strings and must
    ''' equal "True" exactly, so a missing or differently cased value leaves the button disabled.
    ''' </summary>
    Private Sub RefreshRights()
        btnToReglaments.Enabled = (Rights.GetRight("wrk_dic_norm_view") = "True")
        btnWorkTimeCost.Enabled = (Rights.GetRight("wrk_dic_norm_cost") = "True")
        btnWorkFixedCost.Enabled = (Rights.GetRight("wrk_dic_fixed") = "True")
        btnPostDic.Enabled = (Rights.GetRight("wrk_dic_posts") = "True")
        btnPostControllers.Enabled = (Rights.GetRight("wrk_postscontrollers") = "True")
        ' The journal right is multi-valued (no/dev/shop/all), so any level other than "no"
        ' enables the button; the level itself is not checked here.
        btnJournal.Enabled = (Rights.GetRight("wrk_nar_journal") <> "no")
        btnReglaments.Enabled = (Rights.GetRight("work_to_manage") = "True")
        ' "work_groups" is also multi-valued (no/my/full), and any value except "no" enables the
        ' button.
        btnWorkGroups.Enabled = (Rights.GetRight("work_groups") <> "no")
        ' Each button's Tag holds the WorkNaryadType it was built for in OnConnect. The key is
        ' built the same way as in GetRightsDefinition: a type whose ID is 3 is checked against
        ' "nar_new_3".
        For Each ntb In c_nartypes
            Dim nt = DirectCast(ntb.Tag, WorkNaryadType)
            ntb.Enabled = (Rights.GetRight($"nar_new_{nt.ID}") = "True")

        Next

        btnCallbackNew.Enabled = (Rights.GetRight("callb_create") = "True")
        btnCallbackJournal.Enabled = (Rights.GetRight("callb_journal") = "True")
        btnFixedPrice.Enabled = (Rights.GetRight("wrk_dic_fixed_price") = "True")
        ' This button does not depend on a right; it is enabled only when the current login name
        ' equals "sa".
        btnActions.Enabled = (PublicData.Session.CurrentLogin.Login = "sa")
        btnWareout.Enabled = (Rights.GetRight("naryad_wareout") = "True")
        ' The whole monitor group is enabled or disabled here, not just btnMonitor.
        grpMonitor.Enabled = (Rights.GetRight("wrk_monitor") = "True")
        btnMasterIO.Enabled = (Rights.GetRight("wrk_shed_access") = "True")

    End Sub

    ''' <summary>
    ''' Declares the rights tree for this module: nested groups of rights, each with a key, a
    ''' caption and a default value. The keys must match those read in RefreshRights and in the rest
    ''' of the module. Some groups are built from the type collections, so their keys depend on the
    ''' IDs present in those collections when this runs.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        With c_rights
            With .AddGroup("wrk_general", "Общее")
                .AddRight("wrk_access", "Доступ к автосервису", "False")
            End With

            With .AddGroup("wrk_dics", "Справочники")
                ' A three-valued right with the default "no". RefreshRights only tests it against
                ' "no", so "my" and "full" both enable the work groups button.
                With .AddRight("work_groups", "Управление группами работ", "no")
                    .AddValue("no", "Нет")
                    .AddValue("my", "Свои")
                    .AddValue("full", "Все")
                End With

                With .AddGroup("wrk_dics_normed", "Нормированные справочники трудоемкости")
                    .AddRight("wrk_dic_norm_import", "Импорт справочников из Excel", "False")
                    .AddRight("wrk_dic_norm_view", "Доступ к справочнику трудоемкостей", "False")
                    .AddRight("wrk_dic_norm_cost", "Управление стоимостью нормо-часа", "False")
                    .AddRight("wrk_contr_norm_cost", "Управление стоимостью нормо-часа для договора", "False")
                    .AddRight("wrk_dic_norm_filters", "Управление группами-фильтрами", "False")
                End With
                With .AddGroup("wrk_dics_fixed", "Фиксированные работы")
                    .AddRight("wrk_dic_fixed_price", "Доступ к прайс-листу фиксированных работ", "False")
                    .AddRight("wrk_dic_fixed", "Доступ к справочнику фиксированных работ", "False")
                    ' Declares a scope level rather than a boolean, with the default "shop"; it is
                    ' declared here but not read in this module.
                    With .AddRight("wrk_dic_fixed_level", "Уровень доступа к справочнику", "shop")
                        .AddValue("shop", "Подразделение", Nothing)
                        .AddValue("all", "Все подразделения", Nothing)
                    End With
                End With

                With .AddGroup("wrk_dics_posts", "Посты")
                    .AddRight("wrk_dic_posts", "Управление постами", "False")
                    .AddRight("wrk_postscontrollers", "Управление контроллерами постов", "False")
                End With

                With .AddGroup("work_tos", "Регламенты обслуживания")
                    .AddRight("work_to_manage", "Доступ к регламентам ТО", "False")
                    .AddRight("work_to_mngpacks", "Управление пакетами ТО", "False")
                    .AddRight("work_to_edit", "Управление регламентами ТО", "False")
                    .AddRight("work_to_showstat", "Статистика по регламентам в журнале", "False")
                End With
            End With

            With .AddGroup("wrk_shed", "Планирование и время")
                .AddRight("wrk_monitor", "Монитор выработки сотрудников", "False")
                With .AddGroup("wrk_sheduler", "Планировщик")
                    .AddRight("wrk_shed_access", "Доступ к планированию", "False")
                    ' The scheduler level defaults to "dev"; RefreshRights only uses
                    ' "wrk_shed_access" for the button, so the level is read elsewhere.
                    With .AddRight("wrk_shed_level", "Уровень доступа к планировщику", "dev")
                        .AddValue("dev", "Отдел")
                        .AddValue("shop", "Подразделение")
                        .AddValue("all", "Все")
                    End With
                End With
            End With

            With .AddGroup("wrk_tasks", "Задачи")
                .AddRight("task_discard_call", "Разрешить отменять задачу на прозвон", "False")
            End With

            With .AddGroup("wrk_jornal", "Журнал заказ-нарядов")
                .AddRight("wrk_jrn_sums", "Суммы в журнале заказ-нарядов", "False")
                .AddRight("wrk_jrn_changemaster", "Смена мастера-приемщика из журнала", "False")
            End With

            With .AddGroup("wrk_callback", "Отзывные компании")
                ' AllowRequest is set on the right object returned by AddRight; it is set on this
                ' right and on "naryad_open" and on no other right in this module.
                .AddRight("callb_close_anystate", "Закрытие предприсаний в закрытых заказ-нарядах", "False").AllowRequest = True
                .AddRight("callb_create", "Создание отзывной компании", "False")
                .AddRight("callb_unact", "Деактивация отзывной компании", "False")
                .AddRight("callb_journal", "Журнал отзывных компаний", "False")
                With .AddGroup("callb_close", "Закрытие предписаний")
                    .AddRight("callb_close0", "Как не обнаружено", "False")
                    .AddRight("callb_close1", "В текущий заказ-наряд (гарантийный)", "False")
                    .AddRight("callb_close2", "Как устранено другим дилером", "False")
                End With
            End With

            With .AddGroup("wrk_naryad", "Заказ-наряд")
                With .AddGroup("wrk_workstate", "Этапы работы")
                    .AddRight("naryad_manualstate", "Ручное управление началом и звершением работ", "False")
                    .AddRight("naryad_manualstatereset", "Сброс пометок о начале и завершении работы", "False")
                End With

                With .AddGroup("nar_disc", "Скидки")
                    ' One right per discount type, listed in order of type name, with keys of the
                    ' form "nar_disc_" followed by the type ID.
                    For Each dti As NaryadDiscountType In From d As NaryadDiscountType In NaryadDiscountType.Types Order By d.Name
                        .AddRight($"nar_disc_{dti.ID}", dti.Name, "False")
                    Next
                End With

                With .AddGroup("nar_new", "Создание заказ-наряда")
                    ' Keys here are formed exactly like those RefreshRights checks for the
                    ' creation buttons, so each type in WorkNaryadType.Types gets both a right and
                    ' a button.
                    For Each nt As WorkNaryadType In WorkNaryadType.Types
                        .AddRight($"nar_new_{nt.ID}", nt.Name, "False")
                    Next

                End With
                .AddRight("naryad_changemaster", "Смена мастера-консультанта в рабочем наряде", "False")
                .AddRight("naryad_editmatprices", "Разрешить произвольное изменение цен на материалы", "False")
                .AddRight("naryad_wareout", "Выдача материалов со склада", "False")
                .AddRight("naryad_editrecomends", "Произвольная правка рекомендаций", "False")
                .AddRight("naryad_run", "Запуск заказ-наряда в работу", "False")
                .AddRight("naryad_close", "Закрытие заказ-наряда", "False")
                .AddRight("naryad_open", "Открытие заказ-наряда", "False").AllowRequest = True
                .AddRight("naryad_apply", "Проведение заказ-наряда", "False")
                .AddRight("naryad_unapply", "Снятие с проведения заказ-наряда", "False")
                .AddRight("naryad_annual", "Аннулирование заказ-наряда", "False")
                .AddRight("naryad_delete", "Полное удаление заказ-наряда", "False")
                .AddRight("naryad_manualin", "Ручная приемка", "False")

                With .AddGroup("naryad_browse", "Подбор работ")
                    ' One right per WorkBrowser in WorkBrowser.WrokBrowsers, with keys of the form
                    ' "workbrowse_" followed by its ID; material browsers below follow the same
                    ' pattern with "matbrowse_".
                    For Each wb As WorkBrowser In WorkBrowser.WrokBrowsers
                        .AddRight($"workbrowse_{wb.ID}", wb.Name, "False")
                    Next
                End With

                With .AddGroup("naryad_matuse", "Подбор материалов")
                    For Each mb As MaterialType In MaterialType.MaterialBrowsers
                        .AddRight($"matbrowse_{mb.ID}", mb.Name, "False")
                    Next
                End With

                .AddRight("naryad_etaps", "Управление этапами работ", "False")

                ' Four-level scope right. RefreshRights treats every level except "no" as enough
                ' to open the journal.
                With .AddRight("wrk_nar_journal", "Журнал заказ-нарядов по исполнителю", "no")
                    .AddValue("no", "Нет доступа", Nothing)
                    .AddValue("dev", "Отдел", Nothing)
                    .AddValue("shop", "Подразделение", Nothing)
                    .AddValue("all", "Все", Nothing)
                End With

                With .AddRight("wrk_nar_journal_src", "Журнал заказ-нарядов по автору", "no")
                    .AddValue("no", "Нет доступа", Nothing)
                    .AddValue("dev", "Отдел", Nothing)
                    .AddValue("shop", "Подразделение", Nothing)
                    .AddValue("all", "Все", Nothing)
                End With
            End With
        End With

        ' Because the groups are added to the c_rights field, the same object is returned and also
        ' holds whatever earlier calls added.
        Return c_rights
    End Function
    ''' <summary>
    ''' Handler for the "NZ" barcode command registered in OnConnect. It pulls a hexadecimal number
    ''' out of the barcode and opens the WorkNaryad with that number.
    ''' </summary>
    Private Sub OpenNarayad(e As GlobalBarcode.BarcodeDataEventArgs)
        ' Marked handled before any parsing, so a barcode of the wrong shape is still consumed by
        ' this command and simply does nothing.
        e.Handled = True
        ' Both ':' and '/' act as separators, so for example "A:B:1A/C" splits into four parts and
        ' the third part is "1A".
        Dim cps() As String = e.Barcode.Split(":"c, "/"c)
        If cps.Length = 4 Then
            ' The third part is parsed as hexadecimal: "1A" gives 26. A third part that is not
            ' valid hexadecimal makes Integer.Parse throw.
            Dim num As Integer = Integer.Parse(cps(2), Globalization.NumberStyles.AllowHexSpecifier)
            ' Zero is skipped, so a number must be positive before anything is opened.
            If num > 0 Then
                Dim nz As New WorkNaryad(num, Nothing)

                OpenNaryad(nz)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Barcode events may arrive off the UI thread. In that case the call is marshalled with Invoke
    ''' to the primary window's thread, where this method runs again, finds InvokeRequired False and
    ''' opens the item. Invoke waits until that call returns.
    ''' </summary>
    Private Sub OpenNaryad(nz As WorkNaryad)
        If Program.PrimaryWindow.InvokeRequired Then
            Dim del As New OpenNaryadCall(AddressOf OpenNaryad)
            Program.PrimaryWindow.Invoke(del, nz)
        Else
            nz.OpenMe()
        End If
    End Sub


    ''' <summary>
    ''' Must run before any login. The UserIn handler calls RefreshRights, which enables the buttons
    ''' in c_nartypes, so those buttons have to exist first, and the event subscriptions here are
    ''' what later show, hide and select the page.
    ''' </summary>
    Public Overrides Sub OnConnect()
        GlobalBarcode.AddBarcodeCommand("NZ", New GlobalBarcode.OnBarcodeCommandEventHandler(AddressOf OpenNarayad))
        For Each nt As WorkNaryadType In WorkNaryadType.Types
            ' The type object is stored in Tag; btnNewNaryad_ItemClick and RefreshRights both cast
            ' Tag back to WorkNaryadType, so Tag must not be reused for anything else.
            Dim btn As New BarButtonItem() With {.Caption = nt.Name, .Tag = nt, .Hint = $"Создать {nt.Name}", .Glyph = nt.LargeIcon, .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
            c_nartypes.Add(btn)
            With grpNaryad.ItemLinks.Add(btn)
                ' BeginGroup draws a separator before this button, so types marked IsGrouped start
                ' a new visual section in the group.
                If nt.IsGrouped Then
                    .BeginGroup = True
                End If
            End With
            ' These buttons are created at run time and cannot use Handles, so the shared click
            ' handler is attached here.
            AddHandler btn.ItemClick, AddressOf btnNewNaryad_ItemClick
        Next

        AddHandler GlobalAutentification.UserIn, Sub()
                                                     If Rights.GetRight("wrk_access") = "True" Then
                                                         ' The page goes in at index 1, second in the ribbon.
                                                         ' The Contains checks make repeated logins neither
                                                         ' add a duplicate page nor fail on removing a page
                                                         ' that is absent.
                                                         If Not Program.PrimaryWindow.Ribbon.Pages.Contains(pageAutoservice) Then Program.PrimaryWindow.Ribbon.Pages.Insert(1, pageAutoservice)
                                                     Else
                                                         If Program.PrimaryWindow.Ribbon.Pages.Contains(pageAutoservice) Then Program.PrimaryWindow.Ribbon.Pages.Remove(pageAutoservice)
                                                     End If

                                                     ' Runs whether the page was shown or hidden, so
                                                     ' button states always follow the user who just
                                                     ' logged in.
                                                     RefreshRights()
                                                 End Sub

        ' When the current device is initialised, the three type collections are passed to
        ' DumpDynamicCollection. The autoservice page is then selected if the current division is
        ' of the Autoservice type.
        AddHandler GlobalEvents.CurrentDeviceInitialised, Sub()
                                                              DatabaseServices.DumpDynamicCollection(DeviceDatabaseClasses.naryadTypes, WorkNaryadType.Types)
                                                              DatabaseServices.DumpDynamicCollection(DeviceDatabaseClasses.worksTypes, WorkType.WorkTypes)
                                                              DatabaseServices.DumpDynamicCollection(DeviceDatabaseClasses.materialsBrowsers, MaterialType.MaterialBrowsers)

                                                              If DevisionServices.CurrentDevision.Type = ShopDevisionTypes.Autoservice Then
                                                                  Program.PrimaryWindow.Ribbon.SelectedPage = pageAutoservice
                                                              End If
                                                          End Sub

        ' The creation buttons were added to grpNaryad in the loop above, so they appear before
        ' the journal and scheduler buttons that are added here.
        pageAutoservice.Groups.Add(grpNaryad)

        grpNaryad.ItemLinks.Add(btnJournal)
        grpNaryad.ItemLinks.Add(btnMasterIO)

        pageAutoservice.Groups.Add(grpMonitor)
        grpMonitor.ItemLinks.Add(btnMonitor)

        pageAutoservice.Groups.Add(grpTO)
        grpTO.ItemLinks.Add(btnFixedPrice)
        ' Adding the link returns it, so BeginGroup separates the catalog buttons from the
        ' price-list button that comes before them.
        grpTO.ItemLinks.Add(btnToReglaments).BeginGroup = True
        grpTO.ItemLinks.Add(btnWorkTimeCost)
        grpTO.ItemLinks.Add(btnWorkFixedCost)
        grpTO.ItemLinks.Add(btnReglaments)
        grpTO.ItemLinks.Add(btnWorkGroups)

        pageAutoservice.Groups.Add(grpWorkPosts)
        grpWorkPosts.ItemLinks.Add(btnPostDic)
        grpWorkPosts.ItemLinks.Add(btnPostControllers)

        pageAutoservice.Groups.Add(grpInter)
        grpInter.ItemLinks.Add(btnInterRegs)
        grpInter.ItemLinks.Add(btnInterZones)

        pageAutoservice.Groups.Add(grpCallbacks)
        grpCallbacks.ItemLinks.Add(btnCallbackNew)
        grpCallbacks.ItemLinks.Add(btnCallbackJournal)
        ' The special-offers button is separated from the two callback buttons in the same group.
        grpCallbacks.ItemLinks.Add(btnActions).BeginGroup = True

        ' This group goes on the warehouse page of the primary window, not on pageAutoservice, so
        ' removing the autoservice page at login does not remove it; btnWareout is gated only by
        ' "naryad_wareout".
        Program.PrimaryWindow.ripWarehouse.Groups.Add(grpWareout)
        grpWareout.ItemLinks.Add(btnWareout)
    End Sub

    ''' <summary>
    ''' Creates a new window on every click and shows it as an owned top-level form, not an MDI
    ''' child.
    ''' </summary>
    Private Sub btnPostDic_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPostDic.ItemClick
        Dim frm As New frmWorkPosts()
        frm.Show(Program.PrimaryWindow)
    End Sub

    ''' <summary>
    ''' Creates a new MDI child on every click, so repeated clicks open several copies; the handlers
    ''' for work time cost, journal, fixed works and reglaments do the same.
    ''' </summary>
    Private Sub btnToReglaments_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnToReglaments.ItemClick
        With New frmWorksCatalogsDic()
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnWorkTimeCost_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnWorkTimeCost.ItemClick
        With New frmNormoChasi()
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnJournal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnJournal.ItemClick
        With New frmJournal
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Shared by every run-time creation button: the type comes from the clicked item's Tag, and
    ''' creating the record is left to that type's CreateNaryad.
    ''' </summary>
    Private Sub btnNewNaryad_ItemClick(sender As Object, e As ItemClickEventArgs)
        Dim nt = DirectCast(e.Item.Tag, WorkNaryadType)
        nt.CreateNaryad()
    End Sub

    Private Sub btnWorkFixedCost_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnWorkFixedCost.ItemClick
        With New frmFixedWorksDict()
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnReglaments_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnReglaments.ItemClick
        With New frmReglaments()
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' If the window is still open, only Activate runs and brings it to the front; a closed form is
    ''' disposed, so IsDisposed causes a new one to be made.
    ''' </summary>
    Private Sub btnInterRegs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnInterRegs.ItemClick
        If c_interRegs Is Nothing OrElse c_interRegs.IsDisposed Then
            c_interRegs = New frmInteractives()
            With c_interRegs
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_interRegs.Activate()
    End Sub

    Private Sub btnInterZones_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnInterZones.ItemClick
        If c_interZones Is Nothing OrElse c_interZones.IsDisposed Then
            c_interZones = New frmInteractiveZones()
            With c_interZones
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_interZones.Activate()
    End Sub

    Private Sub btnMasterIO_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMasterIO.ItemClick
        If c_masterio Is Nothing OrElse c_masterio.IsDisposed Then
            c_masterio = New frmMasterPlaner()
            With c_masterio
                .MdiParent = Program.PrimaryWindow
                .Show()
                ' StartSheduler is called only when the form is first created and after Show, so
                ' reactivating an open scheduler window does not start it again.
                .StartSheduler()
            End With
        End If

        c_masterio.Activate()
    End Sub

    Private Sub btnCallbackJournal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCallbackJournal.ItemClick
        If c_call_Journal Is Nothing OrElse c_call_Journal.IsDisposed Then
            c_call_Journal = New frmCarCallbacks()
            With c_call_Journal
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_call_Journal.Activate()
    End Sub

    ''' <summary>
    ''' The new callback record is saved first and the editor opens only if Save succeeds. Otherwise
    ''' the error stored in PublicData.Session.LastException is shown and no form opens.
    ''' </summary>
    Private Sub btnCallbackNew_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCallbackNew.ItemClick
        Dim cbq As New CarCallbacks(0, Nothing)
        If cbq.Save(Nothing) Then
            Dim cbf As New frmCarCallback()
            cbf.Open(cbq)
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
            Return
        End If

    End Sub

    Private Sub btnFixedPrice_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnFixedPrice.ItemClick
        If c_fixPrice Is Nothing OrElse c_fixPrice.IsDisposed Then
            c_fixPrice = New frmFixedPriceList()
            With c_fixPrice
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_fixPrice.Activate()

    End Sub

    Private Sub btnActions_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnActions.ItemClick
        If c_actions Is Nothing OrElse c_actions.IsDisposed Then
            c_actions = New frmServiceActions()
            With c_actions
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_actions.Activate()
    End Sub

    Private Sub btnPostControllers_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPostControllers.ItemClick
        If c_controllers Is Nothing OrElse c_controllers.IsDisposed Then
            c_controllers = New frmPostControllers()
            With c_controllers
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        End If

        c_controllers.Activate()

    End Sub

    ''' <summary>
    ''' Unlike the other reused windows, Activate runs only in the Else branch, when an existing
    ''' open form is reused; a newly created form relies on Show alone. The work groups handler
    ''' below works the same way.
    ''' </summary>
    Private Sub btnWareout_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnWareout.ItemClick
        If f_wareout Is Nothing OrElse f_wareout.IsDisposed Then
            f_wareout = New frmMaterialOutputs()
            With f_wareout
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        Else
            f_wareout.Activate()
        End If
    End Sub

    Private Sub btnWorkGroups_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnWorkGroups.ItemClick
        If f_groups Is Nothing OrElse f_groups.IsDisposed Then
            f_groups = New frmWorkGroups()
            With f_groups
                .MdiParent = Program.PrimaryWindow
                .Show()
            End With
        Else
            f_groups.Activate()
        End If

    End Sub

    ''' <summary>
    ''' The monitor opens modally each time as a new form, so the main window is blocked until it is
    ''' closed.
    ''' </summary>
    Private Sub btnMonitor_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMonitor.ItemClick
        Dim wm As New frmWorkMonitor()
        wm.ShowDialog(Program.PrimaryWindow)
    End Sub
End Class
