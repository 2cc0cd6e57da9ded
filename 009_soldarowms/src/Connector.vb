' Plugs a warehouse logistics module into the host application's ribbon, rights system and barcode
' dispatcher. When the host calls OnConnect, a "Логистика" ribbon page with queue, transport and
' management groups is attached, a barcode command is registered, and a handler is subscribed to
' user login. Each login copies the host session into the ext layer and re-evaluates which buttons
' the user's rights allow. GetRightsDefinition builds the rights tree lazily and returns the same
' instance on later calls. Most buttons open MDI child forms held in fields, so a repeated click
' reactivates the open window instead of creating another.
Imports DevExpress.XtraBars
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui
Public Class Connector
    Inherits classEmptyJournal

    ''' <summary>
    ''' Cached rights tree, created on the first GetRightsDefinition call and returned unchanged
    ''' afterwards.
    ''' </summary>
    Private c_rights As RightsDefinitions

    ''' <summary>
    ''' Groups and buttons are created with the connector but only attached to the main window in
    ''' OnConnect; WithEvents lets the Handles clauses below bind each button's ItemClick.
    ''' </summary>
    Private grpIOQueue As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Очередь перемещения") With {.ShowCaptionButton = False}
    Private WithEvents btnQueueOut As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Исходящая очередь", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Очередь на отгрузку", .LargeGlyph = My.Resources.inbox_upload}
    Private WithEvents btnQueueLoading As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Погрузка товара", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Погрузка товара для отправки", .LargeGlyph = My.Resources.lorry_go}
    Private WithEvents btnQueueIn As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Входящая очередь", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Очередь на приемку", .LargeGlyph = My.Resources.inbox_download}
    Private WithEvents btnQueueState As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Состояние", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Состояние очередей", .LargeGlyph = My.Resources.box_search}
    Private pageWMS As New DevExpress.XtraBars.Ribbon.RibbonPage("Логистика")

    Private grpTransport As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Транспорт") With {.ShowCaptionButton = False}
    Private WithEvents btnNewChain As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Новый маршрут", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .Hint = "Новый маршрут доставки", .LargeGlyph = My.Resources.world_add}
    Private WithEvents btnTransportDic As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Транспорт", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Справочник транспорта учавствующего в логистических цепочках", .Glyph = My.Resources.car}
    Private WithEvents btnTransportChains As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Маршруты", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Сценарии движения", .Glyph = My.Resources.arrow_branch}

    Private grpModerate As New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Управление") With {.ShowCaptionButton = False}
    Private WithEvents btnTransportPaths As New BarButtonItem With {.Caption = "Маршрутные задания", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Hint = "Маршрутные задания", .Glyph = My.Resources.arrow_branch}

    Public Overrides ReadOnly Property ID As String
        Get
            Return "wms"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Управление складом"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Scope As pos.classEmptyJournal.JournalScope
        Get
            Return JournalScope.jrnWarehouse
        End Get
    End Property

    ''' <summary>
    ''' Builds the rights tree once; the third AddRight argument is the default value, and the keys
    ''' registered here are the ones RefreshRights reads back by name.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As pos.RightsDefinitions
        If c_rights Is Nothing Then
            c_rights = New RightsDefinitions("wms")
            With c_rights
                With .AddGroup("wms_main", "Очереди")
                    ' Scoped right: "False" denies access and the other values widen the scope
                    ' from department to all subdivisions; RefreshRights treats any value other
                    ' than "False" as access.
                    With .AddRight("wms_queue_in", "Доступ к входящей очереди", "False")
                        .AddValue("False", "Нет")
                        .AddValue("dev", "Отдел")
                        .AddValue("shop", "Подразделение")
                        .AddValue("all", "Все подразделения")
                    End With
                    With .AddRight("wms_queue_out", "Доступ к исходящей очереди", "False")
                        .AddValue("False", "Нет")
                        .AddValue("dev", "Отдел")
                        .AddValue("shop", "Подразделение")
                        .AddValue("all", "Все подразделения")
                    End With
                    ' Rights without AddValue entries that RefreshRights reads are compared
                    ' against the exact string "True", so only that value enables their button.
                    .AddRight("wms_queue_state", "Состояние очередей", "False")
                    .AddRight("wms_queue_collect", "Сборка товара по очереди", "False")
                    .AddRight("wms_directdiscard", "Прямое аннулирование задач", "False")
                    .AddRight("wms_qflags", "Ручные флаги оценки качества обработки очереди", "False")
                    .AddRight("wms_return", "Разрешить возврат отправителю", "False")
                    .AddRight("wms_allowmultiply", "Разрешить массовые выделения позиций", "False")
                End With

                With .AddGroup("wms_transp", "Транспорт")
                    .AddRight("wms_mngtransp", "Управление транспортом", "False")

                    ' Nested group under Транспорт; the journal level right uses "no" as its deny
                    ' value instead of "False", and RefreshRights checks it that way.
                    With .AddGroup("wms_tracks", "Маршруты")
                        .AddRight("wms_track_create", "Формирование маршрута", "False")
                        With .AddRight("wms_track_journallevel", "Журнал маршрутов", "no")
                            .AddValue("no", "Нет доступа")
                            .AddValue("driver", "Как водитель")
                            .AddValue("point", "Как склад")
                            .AddValue("distr", "Как распределитель")
                            .AddValue("all", "Полный")
                        End With
                    End With
                End With
            End With
        End If
        Return c_rights
    End Function

    ''' <summary>
    ''' Enables buttons from the current user's rights; btnQueueLoading and btnTransportPaths are
    ''' not touched here and keep their default state. Example: wms_queue_in = "shop" gives "shop"
    ''' &lt;&gt; "False", so the incoming queue button is enabled.
    ''' </summary>
    Private Sub RefreshRights()
        btnQueueIn.Enabled = Rights.GetRight("wms_queue_in") <> "False"
        btnQueueOut.Enabled = Rights.GetRight("wms_queue_out") <> "False"
        btnQueueState.Enabled = Rights.GetRight("wms_queue_state") = "True"

        btnTransportDic.Enabled = Rights.GetRight("wms_mngtransp") = "True"

        btnNewChain.Enabled = Rights.GetRight("wms_track_create") = "True"
        btnTransportChains.Enabled = Rights.GetRight("wms_track_journallevel") <> "no"
    End Sub

    ''' <summary>
    ''' The login handler is subscribed first so every later login refreshes rights and the ext
    ''' session; until a login fires, buttons keep their default enabled state.
    ''' </summary>
    Public Overrides Sub OnConnect()
        AddHandler pos.GlobalAutentification.UserIn, AddressOf UserInHandler
        ' The cast requires the primary window to be a RibbonForm and throws otherwise; the page
        ' is added to the ribbon first and filled with groups afterwards.
        CType(pos.Program.PrimaryWindow, DevExpress.XtraBars.Ribbon.RibbonForm).Ribbon.Pages.Add(pageWMS)

        pageWMS.Groups.Add(grpIOQueue)
        grpIOQueue.ItemLinks.Add(btnQueueOut)
        grpIOQueue.ItemLinks.Add(btnQueueLoading)
        ' BeginGroup draws a separator before the incoming queue and state buttons, splitting
        ' outgoing, incoming and overview actions visually.
        grpIOQueue.ItemLinks.Add(btnQueueIn).BeginGroup = True
        grpIOQueue.ItemLinks.Add(btnQueueState).BeginGroup = True
        pageWMS.Groups.Add(grpTransport)
        grpTransport.ItemLinks.Add(btnNewChain)
        grpTransport.ItemLinks.Add(btnTransportDic)
        grpTransport.ItemLinks.Add(btnTransportChains)

        pageWMS.Groups.Add(grpModerate)
        grpModerate.ItemLinks.Add(btnTransportPaths)

        InitCommands()
    End Sub

    Private Sub InitCommands()
        'инициализация команд
        GlobalBarcode.AddBarcodeCommand("WA", Sub(bd As GlobalBarcode.BarcodeDataEventArgs)
                                                  ' The barcode must split on ":" into exactly three
                                                  ' parts, the third being the queue item ID; for
                                                  ' example a three-part code ending in ":42" loads
                                                  ' item 42, while any other part count is left
                                                  ' unhandled.
                                                  Dim parts As String() = Split(bd.Barcode, ":")
                                                  If parts.Length = 3 Then
                                                      ' Marked handled before parsing, so a non-numeric
                                                      ' third part makes CInt throw after the code has
                                                      ' already been claimed.
                                                      bd.Handled = True
                                                      Dim qio As New ext.WMSQueueIO(CInt(parts(2)), Nothing)
                                                      ' Only items still in the inserted state can be
                                                      ' toggled; any other state just plays a warning
                                                      ' sound.
                                                      If qio.Status <> ext.ioQueueStates.inserted Then
                                                          GlobalAudio.AudioWarn()
                                                      Else
                                                          ' The tick sounds only when ToggleCollected returns
                                                          ' True; otherwise no sound is played.
                                                          If qio.ToggleCollected Then GlobalAudio.AudioTick()
                                                      End If
                                                  End If
                                              End Sub)
    End Sub

    ''' <summary>
    ''' The transport dictionary opens as a modal dialog and is disposed on close, unlike the MDI
    ''' journals below.
    ''' </summary>
    Private Sub btnTransportDic_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTransportDic.ItemClick
        Using frm As New frmWMSCars
            frm.ShowDialog(pos.Program.PrimaryWindow)
        End Using
    End Sub

    ''' <summary>
    ''' Holds the single open instance; recreated when Nothing or after the user has closed and
    ''' thereby disposed it.
    ''' </summary>
    Dim c_transpchains As frmMoveChains
    Private Sub btnTransportChains_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTransportChains.ItemClick
        If c_transpchains Is Nothing OrElse c_transpchains.IsDisposed Then
            c_transpchains = New frmMoveChains
            With c_transpchains
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
        ' Activate runs on every click so an already open window is brought to the front.
        c_transpchains.Activate()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as the routes journal.
    ''' </summary>
    Dim c_queuestate As frmQueueState
    Private Sub btnQueueState_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQueueState.ItemClick
        If c_queuestate Is Nothing OrElse c_queuestate.IsDisposed Then
            c_queuestate = New frmQueueState
            With c_queuestate
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
        c_queuestate.Activate()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the outgoing queue window.
    ''' </summary>
    Dim c_outputs As frmOutput
    Private Sub btnQueueOut_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQueueOut.ItemClick
        If c_outputs Is Nothing OrElse c_outputs.IsDisposed Then
            c_outputs = New frmOutput
            With c_outputs
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
        c_outputs.Activate()
    End Sub

    Private Sub btnNewChain_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnNewChain.ItemClick
        ' Creates a route with ID 0 and the current manager as driver, saves it first and opens it
        ' only after a successful save; on failure the session's last exception is shown.
        Dim tt As New WMSTracks(0, Nothing) With {.Driver = ManagersService.CurrentManager.ID}
        If tt.Save(Nothing) Then
            tt.Open()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

    Dim c_unload As frmQueueIncoming
    Private Sub btnQueueIn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQueueIn.ItemClick
        If c_unload Is Nothing OrElse c_unload.IsDisposed Then
            c_unload = New frmQueueIncoming
            With c_unload
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
                ' DoCollect runs only when the form is first created; reactivating an existing
                ' window does not call it again.
                .DoCollect()
            End With
        End If
        c_unload.Activate()
    End Sub

    Dim c_directload As frmQueueDirectLoading
    Private Sub btnQueueLoading_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnQueueLoading.ItemClick
        ' Preparing the current division's warehouse queue runs on every click; a failure only
        ' warns, and the loading window still opens.
        If Not ext.QueueServices.PrepareQueueToLoading(shop.DevisionServices.CurrentDevision.Warehouse) Then
            UI.Warning("Не удалось подготовить вашу исходящую очередь к погрузке", Nothing)
        End If
        If c_directload Is Nothing OrElse c_directload.IsDisposed Then
            c_directload = New frmQueueDirectLoading
            With c_directload
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
        c_directload.Activate()
    End Sub

    Private Sub btnTransportPaths_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTransportPaths.ItemClick
        ' No field keeps this form, so each click opens a further window.
        With New frmWMSTransportChains
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub UserInHandler()
        ' The session is handed to the ext layer before rights are refreshed, so ext code works
        ' with the logged-in user's session.
        wms.ext.Program.Session = Program.Session
        RefreshRights()
    End Sub
End Class
