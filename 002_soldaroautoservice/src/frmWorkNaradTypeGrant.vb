' A work-order form: it shows one repair order, keeps its fields saved as the user edits them, and
' enables or disables actions by the order's lifecycle stage. SetNaryad must be called first. It
' stores the order, passes it to the embedded child controls, fills every label and editor through
' LoadInfo, and only then clears the loading flag that lets edit handlers save. Order events and
' most button handlers end in RefreshLockState, which recomputes every enabled and visible flag.
' Stages run from not started, to in work, to closed, to the linked sales order being posted, and
' closing checks the database before completing.
Imports soldaro.pos

Public Class frmWorkNaradTypeGrant
#Region "Свойства доступные из вне"
    ''' <summary>
    ''' Declared WithEvents so that the order's RunnedInWork, NaryadClosed, NaryadOpen, WorkInserted
    ''' and WorkRemoved events reach the handlers below, each of which recomputes the lock state.
    ''' </summary>
    Private WithEvents c_nar As WorkNaryad
    ''' <summary>
    ''' Yields 0 while no order has been assigned, so callers can query it before SetNaryad.
    ''' </summary>
    Public ReadOnly Property NaryadID As Integer
        Get
            If c_nar IsNot Nothing Then
                Return c_nar.ID
            Else
                Return 0
            End If
        End Get
    End Property
    Private c_cont As soldaro.shop.Contract
#End Region
    ''' <summary>
    ''' Starts True so that the change handlers of the comment, AGO and tow-truck editors do not
    ''' write back and save values while LoadInfo is filling them; SetNaryad clears it as its last
    ''' step.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Order of steps matters: c_nar is assigned before any child control or LoadInfo reads it, and
    ''' c_loading is cleared only after everything is filled, so no editor change event triggers a
    ''' save during loading.
    ''' </summary>
    Public Sub SetNaryad(ByVal n As WorkNaryad)
        c_nar = n
        c_cont = New soldaro.shop.Contract(n.Contract)

        ctrlWorks.SetNarayd(c_nar)
        ctrlWorks.AllowChangePrices = True
        ctrlRequests.SetNaryad(c_nar)
        ctrlInvoice.SetNaryad(c_nar)
        ctrlRecomends.SetNaryad(c_nar)
        CtrlCallbacks1.SetNaryad(c_nar)


        LoadInfo()

        CtrlPrevToInfo1.SetNaryad(c_nar)


        c_loading = False
    End Sub
#Region "Отображение информации"
    ''' <summary>
    ''' Marks the callbacks tab with a red bullet while the callbacks control reports any item, and
    ''' clears the image when the count drops to zero.
    ''' </summary>
    Private Sub CtrlCallbacks1_RecomendCountChanged() Handles CtrlCallbacks1.RecomendCountChanged
        If CtrlCallbacks1.RecomendsCount > 0 Then
            tapCallbacs.Image = My.Resources.bullet_red_7
        Else
            tapCallbacs.Image = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Picks the car caption by priority: a registered car shows its title; otherwise a known
    ''' modification shows as a preliminary entry; otherwise the text for not set.
    ''' </summary>
    Private Sub RefreshCar()
        If c_nar.Car > 0 Then
            Dim c As New soldaro.pos.Cars(c_nar.Car)
            lnkCar.Text = c.Title
        Else
            If c_nar.CarModification > 0 Then
                Dim mm As New soldaro.pos.CarModification(c_nar.CarModification)
                lnkCar.Text = String.Format("Предварительно - {0}", mm.ToString)
            Else
                lnkCar.Text = "не указан"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The customer link shows the client name, with the phone appended in parentheses only when it
    ''' is non-empty; a client id of 0 or less shows the text for not set.
    ''' </summary>
    Private Sub RefreshGetter()
        If c_nar.Client > 0 Then
            Dim c As New soldaro.shop.Client(c_nar.Client)
            lnkZak.Text = c.Name
            If c.Phone <> "" Then
                lnkZak.Text &= String.Format(" (тел.: {0})", c.Phone)
            End If
        Else
            lnkZak.Text = "не указан"
        End If
    End Sub
    ''' <summary>
    ''' Same rule as RefreshGetter, applied to the payer and its own link.
    ''' </summary>
    Private Sub RefreshPayer()
        If c_nar.Payer > 0 Then
            Dim c As New soldaro.shop.Client(c_nar.Payer)
            lnkPayer.Text = c.Name
            If c.Phone <> "" Then
                lnkPayer.Text &= String.Format(" (тел.: {0})", c.Phone)
            End If
        Else
            lnkPayer.Text = "не указан"
        End If
    End Sub
    ''' <summary>
    ''' Resolves the order's division and then that division's warehouse, showing them as warehouse
    ''' / division.
    ''' </summary>
    Private Sub RefreshWorkAt()
        Dim dev As New soldaro.shop.Devision(c_nar.WorkAt)
        Dim ware As New soldaro.pos.Warehouse(dev.Warehouse)
        lblWorkAt.Text = String.Format("{0} / {1}", ware.Name, dev.Name)
    End Sub

    ''' <summary>
    ''' Works in two passes. First it disables or hides every stage-dependent control, then it
    ''' re-enables only what the current stage allows, so each call fully recomputes state from
    ''' c_nar.
    ''' </summary>
    Private Sub RefreshLockState()
        'Автомобиль
        If c_nar.Car > 0 Then
            lnkChangeCar.Enabled = False
        End If
        'Заказчик
        If c_nar.Client <> 100000 Then lnkChangeGetter.Enabled = False
        btnCloseNaryad.Visible = False
        btnRealAccept.Visible = False
        btnRealUnAccept.Visible = False
        btnOpenNaryad.Visible = False
        lnkShedule.Enabled = False
        ToolStripSeparator3.Visible = True

        Me.txtAgoNum.ReadOnly = True
        Me.calAgo.Enabled = False
        chkEvak.Enabled = False
        txtEvak.ReadOnly = True
        Me.calEvak.Enabled = False
        numEvak.Enabled = False

        btnWareList.Enabled = False
        btnWorkPlan.Enabled = False
        btnActOutput.Enabled = False
        For Each mitem As Object In mnuDocuments.DropDownItems
            If TypeOf (mitem.Tag) Is soldaro.shop.DocumentType Then mitem.Enabled = False
        Next
        btnRepInputAct.Enabled = False
        btnRequestList.Enabled = False
        btnInWork.Visible = False
        lnkChangeWorkAt.Enabled = False
        ' With no works on the order, both the car and the customer can be changed again, which
        ' overrides the locks set above.
        If c_nar.Works.Count = 0 Then
            lnkChangeCar.Enabled = True
            lnkChangeGetter.Enabled = True
        End If
        ' Not started yet: the schedule, the start button (gated by the naryad_run right, compared
        ' as the string True), the division link and the AGO and tow-truck editors are enabled.
        If Not c_nar.IsRunned Then
            lnkShedule.Enabled = True
            btnInWork.Visible = True
            btnInWork.Enabled = (pos.Rights.GetRight("naryad_run") = "True")
            lnkChangeWorkAt.Enabled = True

            Me.txtAgoNum.ReadOnly = False
            Me.calAgo.Enabled = True
            chkEvak.Enabled = True
            txtEvak.ReadOnly = False
            Me.calEvak.Enabled = True
            numEvak.Enabled = True

        Else
            btnRequestList.Enabled = True
            btnRepInputAct.Enabled = True


            btnWareList.Enabled = True
            btnWorkPlan.Enabled = True
            For Each mitem As Object In mnuDocuments.DropDownItems
                If TypeOf (mitem.Tag) Is soldaro.shop.DocumentType Then mitem.Enabled = True
            Next
            ' Completed is a date, so comparing it with Nothing checks for the default value,
            ' meaning the order is still open.
            If c_nar.Completed = Nothing Then
                lnkShedule.Enabled = True
                btnCloseNaryad.Visible = True
                btnCloseNaryad.Enabled = (pos.Rights.GetRight("naryad_close") = "True")

                Me.txtAgoNum.ReadOnly = False
                Me.calAgo.Enabled = True
                chkEvak.Enabled = True
                txtEvak.ReadOnly = False
                Me.calEvak.Enabled = True
                numEvak.Enabled = True

            Else
                btnActOutput.Enabled = True
                Dim odr As New soldaro.shop.Order(c_nar.GUID)
                If odr.IsNew Then
                    taa.ui.UI.Error("Удалена реализация содержащая результаты закрытия наряд-заказа. Обратитесь к амдинистратору.")
                Else
                    If odr.Completed Then
                        ToolStripSeparator3.Visible = False
                        btnRealUnAccept.Visible = True
                    Else
                        btnRealAccept.Visible = True
                        btnRealAccept.Enabled = (pos.Rights.GetRight("naryad_apply") = "True")

                        btnOpenNaryad.Visible = True
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub RefreshConrtact()
        If c_nar.Contract > 0 Then
            Dim c As New soldaro.shop.Contract(c_nar.Contract)

            ' Shows the contract's definition name, then the number and the title. With InNumber
            ' A-12 and ID 345 the number reads A-12 (рег. №345); with an empty InNumber only the
            ' ID appears.
            lnkContract.Text = c.GetDefinition.Name & " №" & If(c.InNumber <> "", String.Format("{0} (рег. №{1})", c.InNumber, c.ID), c.ID) & ", " & c.Title
        Else
            lnkContract.Text = "не указан"
        End If
    End Sub
    ''' <summary>
    ''' Fills the whole form from c_nar and finishes with RefreshLockState, so editor states match
    ''' the stage. GetEx falls back to the given defaults: an empty AGO number and today's date.
    ''' </summary>
    Private Sub LoadInfo()
        Me.Text = String.Format("Наряд-заказ №{0}", c_nar.ID)
        With c_nar
            RefreshDuration()
            DrawShedule()
            Me.txtComment.Text = .Comment
            'Данные по АГО
            txtAgoNum.Text = .GetEx("ago", "")
            Me.calAgo.Value = .GetEx("agodate", Today)
            'Данные по эвакуатору
            If .GetEx("evak", "False") = "True" Then
                chkEvak.Checked = True
                Me.txtEvak.Text = .GetEx("evakinvoice", "")
                Me.calEvak.Value = .GetEx("evakdate", Today)
                Me.numEvak.Value = .GetEx("evakcost", 0)
            End If
        End With


        RefreshCar()
        RefreshGetter()
        RefreshPayer()
        RefreshConrtact()
        RefreshWorkAt()

        RefreshLockState()
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    'Изменение контракта
    Private Sub lnkContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the contract's definition configuration dialog and redraws the contract link only
        ' when that dialog reports a change.
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        If cont.GetDefinition.Config(Nothing, cont) Then
            RefreshConrtact()
        End If
    End Sub
    ''' <summary>
    ''' Picking another contract also replaces the payer with the contract's client and the customer
    ''' with its getter. All three labels are redrawn only after a successful save.
    ''' </summary>
    Private Sub lnkChangeCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New soldaro.shop.frmSelectContract
        Dim cont As soldaro.shop.Contract = frm.SelectContract
        If cont IsNot Nothing Then
            With c_nar
                .Contract = cont.ID
                .Payer = cont.Client
                .Client = cont.Getter
                If .Save(Nothing) Then
                    RefreshConrtact()
                    RefreshPayer()
                    RefreshGetter()
                End If
            End With
        End If
    End Sub

    Private Sub lnkChangeCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCar.Click
        Dim frm As New soldaro.pos.frmCarSelect
        Dim flt As String = ""
        ' Once works exist, the car picker is filtered and pinned to the order's current
        ' modification, so only cars of that modification can be chosen.
        If c_nar.Works.Count > 0 Then
            flt = String.Format("[carModification] = {0}", c_nar.CarModification)
            frm.FixedModification = New soldaro.pos.CarModification(c_nar.CarModification)
        End If
        Dim c As soldaro.pos.Cars = frm.SelectCar(flt)
        If c IsNot Nothing Then
            With c_nar
                .Car = c.ID
                .CarModification = c.Modification
                If .Save(Nothing) Then
                    RefreshCar()
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Child data is reloaded each time its page is about to be shown, rather than once at load, so
    ''' the requests, recommendations, invoice and callbacks pages show current data.
    ''' </summary>
    Private Sub tabPrimary_SelectedPageChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tabPrimary.SelectedPageChanging
        If e.Page Is tapRequest Then
            ctrlRequests.LoadRequests()
        ElseIf e.Page Is tapRecomends Then
            ctrlRecomends.LoadItems()
        ElseIf e.Page Is tapIn Then
            ctrlInvoice.SetNaryad(c_nar)
        ElseIf e.Page Is Me.tapCallbacs Then
            CtrlCallbacks1.SetNaryad(c_nar)
        End If
    End Sub
#Region "Сроки обслуживания"
    ''' <summary>
    ''' Splits the scheduled span in minutes into days, hours and minutes, skipping zero parts. For
    ''' example, 1565 minutes gives 1 day with 125 left, then 2 hours with 5 left, so the text is
    ''' 1д. 2ч. 5мин. A zero or negative span leaves the label empty.
    ''' </summary>
    Private Sub RefreshDuration()
        Dim min As Integer = DateDiff(DateInterval.Minute, c_nar.DocBegin, c_nar.DocEnds)
        Dim res As String = ""
        Dim intDay As Integer = min \ (24 * 60)
        If intDay > 0 Then
            res = String.Format("{0}д.", intDay)
            min = min - intDay * 60 * 24
        End If
        Dim intHour As Integer = min \ 60
        If intHour > 0 Then
            ' Argument {1} inserts a separating space only when an earlier part was already
            ' written.
            res &= String.Format("{1}{0}ч.", intHour, If(res = "", "", " "))
            min = min - intHour * 60
        End If
        If min > 0 Then
            res &= String.Format("{1}{0}мин.", min, If(res = "", "", " "))
        End If
        Me.lblDuration.Text = res
    End Sub

#End Region

    ''' <summary>
    ''' Opens the repair request report for this order id. The template file comes from
    ''' Brandings.GetDocumentTemplate for the order's branding and creation date, with
    ''' repWorksNaryadRequestsGarant.rpt passed as the fallback name.
    ''' </summary>
    Private Sub btnRequestList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequestList.Click
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        ' The report's recipient list is seeded with the contract's contacts and is locked against
        ' editing when the contract type is in the listed set.
        frm.Receivers.AddRange(cont.GetContacts)
        If (New Integer() {31, 200, 1, 400, 3, 4, 24}).Contains(cont.Type) Then
            frm.ReceiversFixed = True
        End If
        cont = Nothing

        With frm
            .LoadReport(String.Format(".\reports\{0}", soldaro.pos.Brandings.GetDocumentTemplate(c_nar.Branding, c_nar.Created, 5, "repWorksNaryadRequestsGarant.rpt")), PublicData.Session, params)
            .Text = String.Format("Заявка на ремонт №{0}", c_nar.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Reloads the order first so the checks see its stored state. Checks run in order and the
    ''' first one that fails shows a warning and stops; some also switch to the tab where the
    ''' missing data is entered.
    ''' </summary>
    Private Sub btnInWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInWork.Click
        c_nar.Reload()
        If c_nar.Car = 0 Then
            taa.ui.UI.Error("Необходимо зарегистрировать автомобиль клиента для начала выполнения работ.")
            Return
        End If

        If c_nar.IsRunned Then
            taa.ui.UI.Warning("Наряд-заказ уже запущен в работу.")
            RefreshLockState()
        Else
            ' Counts the client's reasons for the visit; at least one is required before starting.
            Dim req As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID))
            If req = 0 Then
                tabPrimary.SelectedTabPage = tapRequest
                taa.ui.UI.Warning("Не указаны причины обращения клиента.")
            ElseIf c_nar.Works.Count = 0 Then
                taa.ui.UI.Warning("Для запуска заказ-наряда в работу необходимо добавить в него хотябы одну работу")
                tabPrimary.SelectedTabPage = tapEntry
            ElseIf PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID)) = 0 Then
                taa.ui.UI.Warning("Не указана причина обращения")
                tabPrimary.SelectedTabPage = tapRequest
            ElseIf c_nar.DocEnds < Now Then
                taa.ui.UI.Warning("Укажите корректные дату начала и дату окончания работ")
            ElseIf c_nar.CarRunned < soldaro.pos.Cars.GetRunningByNarayds(c_nar.Car, c_nar.ID) Or c_nar.CarFuel = 0 Then
                taa.ui.UI.Warning("Нельзя запустить заказ-наряд в работу без процедуры приемки транспортного средства")
            Else
                ' No refresh here; the form's controls are updated by the RunnedInWork handler
                ' when the order raises that event.
                c_nar.RunInWork()
            End If
        End If
    End Sub
    'Акт приема автомобиля
    Private Sub btnRepInputAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepInputAct.Click
        ' Opens the vehicle acceptance report with the same recipient rules as the other reports,
        ' using a fixed template path.
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        frm.Receivers.AddRange(cont.GetContacts)
        If (New Integer() {31, 200, 1, 400, 3, 4, 24}).Contains(cont.Type) Then
            frm.ReceiversFixed = True
        End If
        cont = Nothing

        With frm
            .LoadReport(".\reports\repWorksNaryadActInput.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Only divisions matching otdType = 3 and otdActive = 1 are offered. A failed save shows the
    ''' session's last exception message, and the label is left as it was.
    ''' </summary>
    Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeWorkAt.Click
        Dim frm As New soldaro.shop.frmDevisionSelect
        Dim c As soldaro.shop.Devision = frm.SelectDevision(New String() {"otdType = 3", "otdActive = 1"})
        If c IsNot Nothing Then
            With c_nar
                .WorkAt = c.ID
                If .Save(Nothing) Then
                    RefreshWorkAt()
                Else
                    taa.ui.UI.Error(PublicData.Session.LastException.Message)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reloads the order, then runs a chain of closing checks in order, each returning on failure.
    ''' The first two only resync the buttons when another session already changed the order's
    ''' stage.
    ''' </summary>
    Private Sub btnCloseNaryad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseNaryad.Click
        c_nar.Reload()
        If c_nar.Runned = Nothing Then
            taa.ui.UI.Warning("Нельзя закрывать заказ-наряд, который не был запущен в работу")
            RefreshLockState()
            Return
        End If
        If c_nar.Completed <> Nothing Then
            taa.ui.UI.Warning("Заказ-наряд уже закрыт")
            RefreshLockState()
            Return
        End If
        If c_nar.GetEx("ago", "") = "" Then
            taa.ui.UI.Warning("Не верный номер талона АГО")
            tabPrimary.SelectedTabPage = tapAGO
            Return
        End If
        ' The stored AGO date may be at most 90 days old. For example, a date 100 days ago plus 90
        ' falls 10 days in the past and is rejected. A missing date falls back to a far-past
        ' default and always fails. The stored string is parsed with CDate.
        If CDate(c_nar.GetEx("agodate", "01.01.1900")).AddDays(90) < Now Then
            taa.ui.UI.Warning("Не верный дата талона АГО")
            tabPrimary.SelectedTabPage = tapAGO
            Return
        End If
        'Проверка на отсутствие не завершенных работ
        Dim cnt As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and wneDiscarded is null and [wneEnds] is null", c_nar.ID))
        If cnt > 0 Then
            taa.ui.UI.Warning(String.Format("Имеется <b>{0}</b> не завершенных работ. Закрытие заказ-наряда с незавершенными работами не возможно.", cnt))
            Return
        End If

        'Проверка наличия указания необходимых материалов
        cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and wneDiscarded is null and [wneMaterialsMode] = 2 and [wneID] not in (select [wnmWork] from [dbo].[WorkNaryadMaterials])", c_nar.ID))
        If cnt > 0 Then
            taa.ui.UI.Warning(String.Format("Для <b>{0}</b> работ не указаны необходимые материалы.", cnt))
            Return
        End If
        'Наличие отзывов клиента на причины обращения
        cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0} and [wrqFeedback] is null and [wrqLocked] = 0", c_nar.ID))
        If cnt > 0 Then
            taa.ui.UI.Warning(String.Format("Не оставлены отзывы мастера по <b>{0}</b> заявкам (причинам обращения) клиента.", cnt))
            Return
        End If
        'Проверка остатков материалов
        Dim mm As New frmMaterialsEnds
        ' The materials-stock form can veto closing; only after it passes is the order completed.
        ' The form then refreshes through the NaryadClosed handler.
        If Not mm.CheckMaterials(c_nar) Then Return

        c_nar.Complete(True)


    End Sub

    Private Sub c_nar_NaryadClosed(ByVal n As WorkNaryad) Handles c_nar.NaryadClosed
        RefreshLockState()
    End Sub

    Private Sub ctrlRecomends_RecomendCountChanged() Handles ctrlRecomends.RecomendCountChanged
        If ctrlRecomends.RecomendsCount > 0 Then
            tapRecomends.Image = My.Resources.bullet_red_7
        Else
            tapRecomends.Image = Nothing
        End If

    End Sub

    Private Sub btnOpenRealis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Looks up the sales order id by the work order's GUID. A positive id opens it; otherwise
        ' the order is reloaded and the buttons are recomputed before the error is shown.
        Dim shOrder As Integer = PublicData.Session.ExecuteScalar(String.Format("select isnull(ordID, 0) from [dbo].[Orders] where [ordGUID] = '{0}'", c_nar.GUID.ToString))
        If shOrder > 0 Then
            Dim odr As New soldaro.shop.Order(shOrder)
            odr.OpenMe()
        Else
            c_nar.Reload()
            RefreshLockState()
            taa.ui.UI.Error("Реализация закрытия наряд-заказа не найдена. Возможно она была удалена")
        End If
    End Sub

    ''' <summary>
    ''' Posts the closing sales order found by GUID. A not-found order means the work order has not
    ''' been closed. An already posted order just resyncs the buttons. A failed CompleteDocument
    ''' shows its exception list.
    ''' </summary>
    Private Sub btnRealAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealAccept.Click
        Dim odr As New soldaro.shop.Order(c_nar.GUID)
        With odr
            If .IsNew Then
                taa.ui.UI.Error("Наряд-заказ перед проведением необходимо закрыть")
                c_nar.Reload()
                RefreshLockState()
                Return
            End If
            If .Completed Then
                RefreshLockState()
                Return
            End If
            Dim r As soldaro.shop.OrderType.CompleteResult = odr.GetDefinition.CompleteDocument(odr, True)
            If r.ResultCode = soldaro.shop.OrderType.CompleteResult.Results.ok Then
                RefreshLockState()
            Else
                soldaro.pos.frmCompleteErrors.ShowErrors(r.Exceptions)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Mirror of posting: UncompleteDocument runs only for an existing, posted order, and errors
    ''' are listed the same way.
    ''' </summary>
    Private Sub btnRealUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealUnAccept.Click
        Dim odr As New soldaro.shop.Order(c_nar.GUID)
        With odr
            If .IsNew Then
                taa.ui.UI.Error("Не найдена реализация закрытия наряд-заказа.")
                c_nar.Reload()
                RefreshLockState()
                Return
            End If
            If Not .Completed Then
                RefreshLockState()
                Return
            End If
            Dim r As soldaro.shop.OrderType.CompleteResult = odr.GetDefinition.UncompleteDocument(odr, True)
            If r.ResultCode = soldaro.shop.OrderType.CompleteResult.Results.ok Then
                RefreshLockState()
            Else
                soldaro.pos.frmCompleteErrors.ShowErrors(r.Exceptions)
            End If
        End With
    End Sub


    Private Sub btnOpenNaryad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenNaryad.Click
        ' Reopening relies on the NaryadOpen event handler to recompute the lock state.
        c_nar.UnComplete()
    End Sub


    Private Sub mnuDocuments_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuDocuments.DropDownItemClicked
        ' The drop-down is hidden and pending messages are processed first, so the menu disappears
        ' before any dialog or report opens.
        mnuDocuments.HideDropDown()
        System.Windows.Forms.Application.DoEvents()
        If Not TypeOf (e.ClickedItem.Tag) Is soldaro.shop.DocumentType Then Return

        ' Documents attach to the closing sales order, so a work order without one (IsNew) cannot
        ' produce documents.
        Dim odr As New soldaro.shop.Order(c_nar.GUID)
        If odr.IsNew Then
            RefreshLockState()
            taa.ui.UI.Error("Невозможно сформировать документ для не закрытого наряд-заказа")
            Return
        End If

        Dim type As soldaro.shop.DocumentType = CType(e.ClickedItem.Tag, soldaro.shop.DocumentType)
        ' Finds an existing document of the chosen type already linked to that sales order; if one
        ' exists it is reused instead of creating a duplicate.
        Dim id As Integer = PublicData.Session.ExecuteScalar( _
        String.Format("select isnull(oddID, 0) from [dbo].[OrderDocuments]
                                                        inner join [dbo].[OrderDocumentLinks] on odlDocument = oddID
                                                        where odlOrder = {0} and oddType = {1}", odr.ID, type.ID))

        If id > 0 Then
            Dim doc As soldaro.shop.OrderDocument = New soldaro.shop.OrderDocument(id)
            If doc.TypeDefinition.CanPrint(doc) Then
                doc.TypeDefinition.Show(doc)
            Else
                taa.ui.UI.Warning("Данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.")
            End If
        Else
            'Проверка на права создания документов данного типа
            If soldaro.pos.Rights.GetRight(String.Format("doc_acccess_{0}", type.ID)) <> "create" Then
                taa.ui.UI.Warning(String.Format("У вас нет доступа на создание нового документа {0}", type.Name))
                Return
            End If

            Dim cont As New soldaro.shop.Contract(c_nar.Contract)
            If cont.GetEx("nodocuments", "") = "True" Then
                taa.ui.UI.Warning("Установлен запрет на формирование любых документов по данному договору.")
                Return
            End If
            ' For types that need authority, unless the contract sets allownoauth, the current
            ' manager must hold authority on this contract valid today, or have the
            ' doc_withoutauth right. And evaluates both sides of each test.
            If type.NeedAuthority And cont.GetEx("allownoauth", "") <> "True" Then
                If Not pos.ManagersService.CurrentManager.HaveAuthorityByContract(cont.ID, Today) And pos.Rights.GetRight("doc_withoutauth") <> "True" Then
                    taa.ui.UI.Warning("У вас нет действующей доверенности для формирования документов данного типа.")
                    Return
                End If
            End If

            ' The new document is built on the order's contract, stamped with the current login,
            ' today's date, a fresh GUID, the order's branding, and the work order id under the
            ' naryad key.
            Dim doc As soldaro.shop.OrderDocument = New soldaro.shop.OrderDocument(cont)
            With doc
                .Author = PublicData.Session.CurrentLogin.Login
                .Type = type.ID
                .GUID = Guid.NewGuid
                .Date = Today
                .SetEx("naryad", c_nar.ID)
                .Branding = c_nar.Branding
                ' The link to the sales order is added only after a successful save; if saving
                ' fails nothing is linked and the error is shown.
                If .Save() Then
                    .AddLink(odr)
                    If .TypeDefinition.CanPrint(doc) Then
                        doc.TypeDefinition.Show(doc)
                    Else
                        taa.ui.UI.Warning("Документ успешно создан, но данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.")
                    End If
                Else
                    taa.ui.UI.Error(PublicData.Session.LastException)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saves the comment on every text change once loading is finished, so each keystroke is a
    ''' separate Save call.
    ''' </summary>
    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Return
        With c_nar
            .Comment = txtComment.Text
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)
            End If
        End With
    End Sub

    'Ведомость по материалам
    Private Sub btnWareList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWareList.Click
        ' Materials list report for this order, with contract contacts as recipients, fixed for
        ' the listed contract types.
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        frm.Receivers.AddRange(cont.GetContacts)
        If (New Integer() {31, 200, 1, 400, 3, 4, 24}).Contains(cont.Type) Then
            frm.ReceiversFixed = True
        End If
        cont = Nothing

        With frm
            .LoadReport(".\reports\repWorksNaryadMaterialList.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    'План выполнения работ
    Private Sub btnWorkPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWorkPlan.Click
        ' Work plan report, built the same way as the materials list apart from the template file.
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        frm.Receivers.AddRange(cont.GetContacts)
        If (New Integer() {31, 200, 1, 400, 3, 4, 24}).Contains(cont.Type) Then
            frm.ReceiversFixed = True
        End If
        cont = Nothing

        With frm
            .LoadReport(".\reports\repWorksNaryadWorkPlan.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Adding or removing works changes whether the car and customer links may be edited, so both
    ''' handlers recompute the lock state.
    ''' </summary>
    Private Sub c_nar_WorkInserted(ByVal we As WorkNaryadEntry) Handles c_nar.WorkInserted
        RefreshLockState()
    End Sub


    Private Sub c_nar_WorkRemoved(ByVal we As WorkNaryadEntry) Handles c_nar.WorkRemoved
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Replaces only the payer; the customer and contract stay as they are. Labels are refreshed
    ''' after a successful save.
    ''' </summary>
    Private Sub lnkChangePayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New soldaro.shop.frmClientSelect
        Dim cl As soldaro.shop.Client = frm.SelectClient
        If cl IsNot Nothing Then
            With c_nar
                .Payer = cl.ID
                If .Save(Nothing) Then
                    RefreshPayer()
                    RefreshLockState()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Replaces the customer. RefreshLockState follows because the customer link's enabled state
    ''' depends on the client id.
    ''' </summary>
    Private Sub lnkChangeGetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeGetter.Click
        Dim frm As New soldaro.shop.frmClientSelect
        Dim cl As soldaro.shop.Client = frm.SelectClient
        If cl IsNot Nothing Then
            With c_nar
                .Client = cl.ID
                If .Save(Nothing) Then
                    RefreshGetter()
                    RefreshLockState()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Edits the payer's client card in place. After a successful edit the link shows the full name
    ''' without the phone suffix that RefreshPayer adds.
    ''' </summary>
    Private Sub lnkPayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_nar.Payer > 0 Then
            Dim cl As New soldaro.shop.Client(c_nar.Payer)
            If cl.Edit Then
                lnkPayer.Text = cl.FullName
            End If
        End If
    End Sub

    Private Sub lnkZak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkZak.Click
        If c_nar.Client > 0 Then
            Dim cl As New soldaro.shop.Client(c_nar.Client)
            If cl.Edit Then
                lnkZak.Text = cl.FullName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Invoice report titled with the order id, using the same recipient rules as the other
    ''' reports.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New soldaro.shop.Contract(c_nar.Contract)
        frm.Receivers.AddRange(cont.GetContacts)
        If (New Integer() {31, 200, 1, 400, 3, 4, 24}).Contains(cont.Type) Then
            frm.ReceiversFixed = True
        End If
        cont = Nothing

        With frm
            .LoadReport(".\reports\repWorksNaryadInvoice.rpt", PublicData.Session, params)
            .Text = String.Format("Счет №{0}", c_nar.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    'Обработка нажатия кнопки мыши на значении поля автомобиля
    Private Sub lnkCar_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkCar.MouseUp
        ' Right click opens the car context menu just below the link. With the cursor at
        ' (500,300), e at (10,5) and a link height of 14, the point becomes (490,311): the link's
        ' left edge and 2 pixels under its bottom.
        If c_nar.Car > 0 Then
            If e.Button = MouseButtons.Right Then
                Dim p As Point = System.Windows.Forms.Cursor.Position
                p.X = p.X - e.X
                p.Y = p.Y - (e.Y - lnkCar.Height - 2)
                ctxCar.Show(p)
            ElseIf e.Button = MouseButtons.Left Then
                ' Left click edits the car card. The car id and modification are then copied back,
                ' since the edit may change the modification.
                Dim c As New soldaro.pos.Cars(c_nar.Car)
                If c.Edit Then
                    With c_nar
                        .Car = c.ID
                        .CarModification = c.Modification
                        If Not .Save() Then
                            taa.ui.UI.Error("Не удалось обновить модификацию автомобиля для заказ-наряда")
                        Else
                            RefreshCar()
                        End If
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the service history journal filtered to all work orders of this car.
    ''' </summary>
    Private Sub btnCarHsitory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarHsitory.Click
        Dim j As New frmJournal
        With j
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            Dim c As New soldaro.pos.Cars(c_nar.Car)
            .Text = String.Format("История обслуживания {0} / {1}", c.DocName, c.GosNumber)
            .SetCondition(String.Format("wknCar = {0}", c_nar.Car))
            .Show()
        End With
    End Sub

    Private Sub lnkCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCar.Click

    End Sub
    'Акт выполненных работ
    Private Sub btnActOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActOutput.Click
        ' Act of completed works. Unlike the other reports, no contract recipients are attached.
        Dim frm As New soldaro.services.Reporting.frmReport()
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))

        With frm
            .LoadReport(".\reports\repWorksNaryadOutputGarant.rpt", PublicData.Session, params)
            .Text = String.Format("Акт выполненных работ №{0}", c_nar.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    'АГО Номер талона
    Private Sub txtAgoNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAgoNum.TextChanged
        If c_loading Then Return
        With c_nar
            ' AGO number and date are stored as extended values. The closing check later reads
            ' them back: the number must be non-empty and the date no older than 90 days.
            .SetEx("ago", txtAgoNum.Text.Trim)
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub
    'АГО Дата талона
    Private Sub calAgo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calAgo.ValueChanged
        If c_loading Then Return
        With c_nar
            ' The date is stored as a short date string in the current culture, which is the form
            ' the closing check parses with CDate.
            .SetEx("agodate", calAgo.Value.ToShortDateString)
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub
    'Использование эвакуатора
    Private Sub chkEvak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEvak.CheckedChanged
        ' The tow-truck editors follow the checkbox even during loading; only the save is skipped
        ' while c_loading is set.
        txtEvak.Enabled = chkEvak.Checked
        Me.calEvak.Enabled = chkEvak.Checked
        numEvak.Enabled = chkEvak.Checked
        If c_loading Then Return
        With c_nar
            .SetEx("evak", chkEvak.Checked)
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub
    'Эвакуатор: номер квитанции
    Private Sub txtEvak_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvak.TextChanged
        If c_loading Then Return
        With c_nar
            .SetEx("evakinvoice", txtEvak.Text.Trim)
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub
    'Эвакуатор дата квитанции
    Private Sub calEvak_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calEvak.ValueChanged
        If c_loading Then Return
        With c_nar
            .SetEx("evakdate", calEvak.Value.ToShortDateString)
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub
    'Эвакуатор сумма
    Private Sub numEvak_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numEvak.ValueChanged
        If c_loading Then Return
        With c_nar
            ' The cost is rounded to two decimals with midpoint away from zero, so 2.005 is stored
            ' as 2.01 rather than 2.00.
            .SetEx("evakcost", Math.Round(numEvak.Value, 2, MidpointRounding.AwayFromZero))
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(PublicData.Session.LastException)

            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the duration label 10 pixels to the right of the schedule link as the link's text
    ''' width changes.
    ''' </summary>
    Private Sub lnkShedule_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkShedule.SizeChanged
        lblDuration.Left = lnkShedule.Left + lnkShedule.Width + 10
    End Sub

    Private Sub DrawShedule()
        lnkShedule.Text = String.Format("{0} {1} - {2} {3}", c_nar.DocBegin.ToShortDateString, c_nar.DocBegin.ToShortTimeString, c_nar.DocEnds.ToShortDateString, c_nar.DocEnds.ToShortTimeString)
    End Sub

    ''' <summary>
    ''' Once the order is running its start time can no longer be moved in the schedule dialog. New
    ''' bounds are saved, then the schedule text and duration are redrawn.
    ''' </summary>
    Private Sub lnkShedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkShedule.Click
        Dim sh As New frmShedule
        If c_nar.IsRunned Then sh.CtrlShedule1.AllowSwitchBegin = False
        If sh.Shedule(c_nar.ID, c_nar.WorkAt, c_nar.Manager, c_nar.DocBegin, c_nar.DocEnds) Then
            With c_nar
                .DocBegin = sh.Begins
                .DocEnds = sh.Ends
                If .Save Then
                    DrawShedule()
                    RefreshDuration()
                Else
                    taa.ui.UI.Error(PublicData.Session.LastException)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The works and invoice tabs are visible only while at least one client request exists.
    ''' </summary>
    Private Sub ctrlRequests_RequestsChanged() Handles ctrlRequests.RequestsChanged
        tapEntry.PageVisible = ctrlRequests.Requests.Count > 0
        tapIn.PageVisible = ctrlRequests.Requests.Count > 0
    End Sub

    ''' <summary>
    ''' Releases the Naryads lock held for this order id when the form closes; c_nar must already be
    ''' set by SetNaryad.
    ''' </summary>
    Private Sub frmWorkNaryadTypeTO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        pos.Lock.UnLock(pos.Lock.LockObjectType.Naryads, c_nar.ID)
    End Sub

    Private Sub c_nar_NaryadOpen() Handles c_nar.NaryadOpen
        RefreshLockState()
    End Sub
End Class
