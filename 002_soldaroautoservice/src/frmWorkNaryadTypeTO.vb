' Drives an edit window for one maintenance-type work order. SetNaryad binds the order, hands it
' to the embedded child controls and fills every label. RefreshLockState then enables or hides
' actions according to the order's stage: not started, started but open, or closed with its
' closing order either pending or completed. Buttons run database checks before starting or
' closing the order, create or open documents linked to the closing order, and open reports.
' Events raised by the order re-run RefreshLockState, and the c_loading flag stops the edit
' handlers from saving while SetNaryad is still filling the controls.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.shop
Imports soldaro.pos
Imports taa.ui
Public Class frmWorkNaryadTypeTO
    ''' <summary>
    ''' Lets OnBarcode call itself again through Invoke when the scanner event arrives on a thread
    ''' other than the form's UI thread.
    ''' </summary>
    Private Delegate Sub OnBarcodeCallback(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)

    ''' <summary>
    ''' Assigned only in SetNaryad, and almost every member dereferences it, so SetNaryad must run
    ''' before the form is used. WithEvents is what wires up the RunnedInWork, NaryadClosed and
    ''' NaryadOpen handlers below.
    ''' </summary>
    Private WithEvents c_nar As WorkNaryad
	''' <summary>
	''' The contract whose definition flags gate getter and payer switching, and whose type selects
	''' the balance right. lnkChangeCont_Click replaces it only after the changed order has saved.
	''' </summary>
	Private c_cont As Contract
	''' <summary>
	''' Stays True until SetNaryad finishes. While it is True, the checkbox, combobox and comment
	''' handlers return early, so the values LoadInfo puts into those controls are not written back
	''' and saved.
	''' </summary>
	Private c_loading As Boolean = True


	''' <summary>
	''' Holds one row of the OrderDocuments query in ReBuildDocuments: document ID, type and date,
	''' taken from the reader's oddID, oddType and oddDate columns.
	''' </summary>
	Private Class DocumentLink
		Public ID As Integer
		Public DocumentDate As Date
		Public Type As Integer

		Private Sub FillData(ByVal reader As SessionReader)
			ID = reader("oddID")
			Type = reader("oddType")
			DocumentDate = reader("oddDate")
		End Sub

		Public Sub New(ByVal reader As SessionReader)
			FillData(reader)
		End Sub
	End Class

	''' <summary>
	''' Icon that BuildDocumentsTypes gives each document menu item to show that no document of that
	''' type exists yet.
	''' </summary>
	Private c_adddocumentimage As System.Drawing.Image = My.Resources.bullet_add

    ''' <summary>
    ''' Returns 0 when no order has been bound yet, so callers can read it before SetNaryad.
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

    ''' <summary>
    ''' Runs the card logic on the UI thread; a call from another thread is marshalled synchronously
    ''' through Invoke. Scans are ignored once the order has a Completed date. Only codes that start
    ''' with "DC" and are 8 characters long are taken: for "DC001234", Mid from position 3 gives
    ''' "001234", which parses to card 1234. Handled is set before parsing, so a "DC" code with a
    ''' non-numeric tail is still consumed but does nothing.
    ''' </summary>
    Public Sub OnBarcode(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)
        If Me.InvokeRequired Then
            Dim cd As New OnBarcodeCallback(AddressOf OnBarcode)
            Invoke(cd, New Object() {bd})
        Else
            If c_nar.Completed <> Nothing Then Exit Sub
            If bd.Barcode.StartsWith("DC") And bd.Barcode.Length = 8 Then
                bd.Handled = True
                Dim cardnum As Integer
                If Not Integer.TryParse(Mid(bd.Barcode, 3), cardnum) Then Exit Sub
                ' A locked card and a card never issued each get an error message. Only an issued,
                ' available card is attached to the order.
                Select Case Cards.GetStatus(cardnum)
                    Case Cards.NumberStatus.ExistsAndLocked
                        UI.Error(String.Format("Карта <b>{0}</b> заблокирована и не может быть использована", bd.Barcode))
                    Case Cards.NumberStatus.NotExists
                        UI.Error(String.Format("Карта <b>{0}</b> не выдавалась клиенту и не может быть использована", bd.Barcode))
                    Case Cards.NumberStatus.ExistsAndAvailable
                        Dim newcard As Cards = Cards.ByCardNumber(cardnum)
                        ' Rescanning the card already on the order saves nothing.
                        If c_nar.Card <> newcard.ID Then
                            With c_nar
                                .Card = newcard.ID
                                ' When Client equals 100000, both client and payer are taken from
                                ' the card holder and both labels are redrawn. The same value also
                                ' controls the change links in RefreshLockState.
                                If .Client = 100000 Then
                                    .Client = newcard.Client
                                    .Payer = newcard.Client
                                    RefreshGetter()
                                    RefreshPayer()
                                End If
                                ' The card, and possibly the client and payer, are already set on
                                ' the object before Save. If Save fails, only the session's last
                                ' exception is shown and the fields are not reverted.
                                If .Save Then
                                    BonusCardControl1.SetCard(newcard.ID)
                                Else
                                    UI.Error(PublicData.Session.LastException)
                                End If
                            End With
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' c_nar and c_cont must be set first, because the child controls, RefreshBalance and LoadInfo
    ''' all read them. BuildDocumentsTypes must run before LoadInfo, because LoadInfo ends in
    ''' RefreshLockState, which enables or disables the menu items that BuildDocumentsTypes creates.
    ''' c_loading is cleared last so that filling the controls triggers no saves.
    ''' </summary>
    Public Sub SetNaryad(ByVal n As WorkNaryad)
        c_nar = n
        c_cont = New Contract(n.Contract)

        ctrlRequests.SetNaryad(c_nar)
        ctrlRequests.LoadRequests()
        ctrlWorks.SetNarayd(c_nar)
        ctrlWorks.AllNewExtended = True
        ctrlInvoice.SetNaryad(c_nar)
        ctrlRecomends.SetNaryad(c_nar)
        CtrlCallbacks1.SetNaryad(c_nar)

		BonusCardControl1.SetCard(c_nar.Card)

		BuildDocumentsTypes()
        RefreshBalance()
        LoadInfo()
        c_loading = False
    End Sub

    ''' <summary>
    ''' RefreshDuration runs before the checkbox is filled, so the stored ClientWait value
    ''' overwrites the Checked state RefreshDuration may have set. The later RefreshLockState call
    ''' sets the enabled states last. The checkbox shows checked only when ReplacedPartsTo equals 1.
    ''' </summary>
    Private Sub LoadInfo()
        Text = String.Format("Заказ-наряд (ТО) №{0}", c_nar.ID)
        With c_nar
            DrawShedule()
            RefreshDuration()
            chkClientWait.Checked = .ClientWait
            cmbChangesFix.SelectedIndex = .ChagesFixMode
            chkBackReplaced.Checked = .ReplacedPartsTo = 1
            txtComment.Text = .Comment
            lblTO.Text = .GetEx("toname")
        End With
        CtrlPrevToInfo1.SetNaryad(c_nar)

        RefreshConrtact()
        RefreshCar()
        RefreshGetter()
        RefreshPayer()
        RefreshWorkAt()
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' The label is the definition name, then the number, then the title. The number is InNumber
    ''' followed by the registration ID when InNumber is non-empty, otherwise just the ID. For
    ''' example, InNumber "A-5" and ID 42 give "… №A-5 (рег. №42), Title".
    ''' </summary>
    Private Sub RefreshConrtact()
        If c_nar.Contract > 0 Then
            Dim cont As New Contract(c_nar.Contract)
            lnkContract.Text = cont.GetDefinition.Name & " №" & If(cont.InNumber <> "", String.Format("{0} (рег. №{1})", cont.InNumber, cont.ID), cont.ID) & ", " & cont.Title
        Else
            lnkContract.Text = "не указан"
        End If
    End Sub

    ''' <summary>
    ''' A registered car shows its title. Without one, a known modification is shown with the
    ''' "Предварительно - " prefix, and the label reads "не указан" only when neither is set.
    ''' </summary>
    Private Sub RefreshCar()
        If c_nar.Car > 0 Then
            Dim car As New Cars(c_nar.Car)
            lnkCar.Text = car.Title
        Else
            If c_nar.CarModification > 0 Then
                Dim cm As New CarModification(c_nar.CarModification)
                lnkCar.Text = String.Format("Предварительно - {0}", cm.ToString)
            Else
                lnkCar.Text = "не указан"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the client's name, with the phone appended in brackets when the phone is non-empty.
    ''' The label reads "не указан" when the ID is zero or negative.
    ''' </summary>
    Private Sub RefreshGetter()
        If c_nar.Client > 0 Then
            Dim client As New Client(c_nar.Client)
            lnkZak.Text = client.Name
            If client.Phone <> "" Then lnkZak.Text &= String.Format(" (тел.: {0})", client.Phone)
        Else
            lnkZak.Text = "не указан"
        End If
    End Sub

    ''' <summary>
    ''' Uses the same format as RefreshGetter, but for the payer ID.
    ''' </summary>
    Private Sub RefreshPayer()
        If c_nar.Payer > 0 Then
            Dim payer As New Client(c_nar.Payer)
            lnkPayer.Text = payer.Name
            If payer.Phone <> "" Then lnkPayer.Text &= String.Format(" (тел.: {0})", payer.Phone)
        Else
            lnkPayer.Text = "не указан"
        End If
    End Sub

    ''' <summary>
    ''' Shows the warehouse and the division that the order is assigned to, as "warehouse /
    ''' division".
    ''' </summary>
    Private Sub RefreshWorkAt()
        Dim dev As New shop.Devision(c_nar.WorkAt)
        Dim wh As New Warehouse(dev.Warehouse)

        lblWorkAt.Text = String.Format("{0} / {1}", wh.Name, dev.Name)
    End Sub

    ''' <summary>
    ''' Every action is first disabled or hidden, and then the relevant ones are switched back on
    ''' for each stage. Not started: scheduling, start, workplace, options, contract, payer and
    ''' getter. Started but not completed: reports, close, scheduling, contract, payer and getter.
    ''' Completed: document items, plus either accept and reopen while the closing order is pending,
    ''' or unaccept once it is completed. Finally, the getter and payer links are gated by the flags
    ''' of c_cont's definition.
    ''' </summary>
    Private Sub RefreshLockState()
        If c_nar.Car > 0 Then lnkChangeCar.Enabled = False

        lnkChangeCont.Enabled = False
        ' In the not-started and open branches both links are re-enabled unconditionally. The
        ' 100000 test therefore decides their state only for a completed order.
        If c_nar.Payer <> 100000 Then lnkChangePayer.Enabled = False
        If c_nar.Client <> 100000 Then lnkChangeGetter.Enabled = False

        btnCloseNaryad.Visible = False
        btnRealAccept.Visible = False
        btnRealUnAccept.Visible = False
        btnOpenNaryad.Visible = False
        lnkShedule.Enabled = False
        chkClientWait.Enabled = False
        cmbChangesFix.Enabled = False
        chkBackReplaced.Enabled = False
        ToolStripSeparator3.Visible = True
        btnInvoice.Visible = True
        sepInvoice.Visible = True

        btnWareList.Enabled = False
        btnWorkPlan.Enabled = False
        BonusCardControl1.Enabled = False
        For Each idi In mnuDocuments.DropDownItems
            If TypeOf idi.Tag Is DocumentType Then idi.Enabled = False
        Next
        btnRepInputAct.Enabled = False
        btnRequestList.Enabled = False

        btnInWork.Visible = False
        lnkChangeWorkAt.Enabled = False

        If c_nar.Works.Count = 0 Then lnkChangeCar.Enabled = True
        If c_nar.IsRunned = False Then
            BonusCardControl1.Enabled = True
            lnkShedule.Enabled = True
            btnInWork.Visible = True
            btnInWork.Enabled = Rights.GetRight("naryad_run") = "True"
            lnkChangeWorkAt.Enabled = True
            chkClientWait.Enabled = True
            RefreshDuration()
            cmbChangesFix.Enabled = True
            chkBackReplaced.Enabled = True
            lnkChangeCont.Enabled = True
            lnkChangePayer.Enabled = True
            lnkChangeGetter.Enabled = True
        Else
			btnWareList.Enabled = True
			btnWorkPlan.Enabled = True
			btnRequestList.Enabled = True
			btnRepInputAct.Enabled = True

			' An unset Completed date means the order was started but not yet closed.
			If c_nar.Completed = Nothing Then
				BonusCardControl1.Enabled = True
				lnkShedule.Enabled = True
				btnCloseNaryad.Visible = True
				btnCloseNaryad.Enabled = Rights.GetRight("naryad_close") = "True"
                lnkChangeCont.Enabled = True
                lnkChangePayer.Enabled = True
                lnkChangeGetter.Enabled = True
            Else
                btnInvoice.Visible = False
                sepInvoice.Visible = False

                For Each idi In mnuDocuments.DropDownItems
                    If TypeOf idi.Tag Is DocumentType Then idi.Enabled = True
                Next

                ' The closing order is found by the work order's GUID. IsNew means no saved order
                ' was found for that GUID.
                Dim ord As New Order(c_nar.GUID)
                If ord.IsNew Then
                    UI.Error("Удалена реализация содержащая результаты закрытия наряд-заказа. Обратитесь к амдинистратору.")
                Else
                    If ord.Completed Then
                        ToolStripSeparator3.Visible = False
                        btnRealUnAccept.Visible = True
                        ' For an included order the document items, just enabled, are disabled
                        ' again.
                        If ord.IsIncluded Then
                            For Each iid In mnuDocuments.DropDownItems
                                If TypeOf iid.Tag Is DocumentType Then iid.Enabled = False
                            Next
                        End If
                    Else
                        btnRealAccept.Visible = True
                        btnRealAccept.Enabled = Rights.GetRight("naryad_apply") = "True"
                        btnOpenNaryad.Visible = True
                    End If
                End If
            End If
        End If

        If lnkChangeGetter.Enabled Then lnkChangeGetter.Enabled = c_cont.GetDefinition.AllowSwithGetter
        If lnkChangePayer.Enabled Then lnkChangePayer.Enabled = c_cont.GetDefinition.AllowSwithPayer
    End Sub

    ''' <summary>
    ''' Tagged items from a previous build are removed, walking from the end so that RemoveAt does
    ''' not shift the indices still to be visited. Untagged items in the menu are kept. The allowed
    ''' type IDs depend on the contract's "docmode" extra field. The menu order comes from
    ''' ShowIndex, not from the array order. New items start disabled and are enabled by
    ''' RefreshLockState.
    ''' </summary>
    Private Sub BuildDocumentsTypes()
        For i As Integer = mnuDocuments.DropDownItems.Count - 1 To 0 Step -1
            With mnuDocuments.DropDownItems(i)
                If .tag IsNot Nothing Then mnuDocuments.DropDownItems.RemoveAt(i)
            End With
        Next

        Dim cont As New Contract(c_nar.Contract)
        Dim docv() As Integer
        If cont.GetEx("docmode") = "1" Then
            docv = New Integer() {6, 1, 14, 22}
        Else
            docv = New Integer() {7, 2, 1, 14, 22}
        End If


        Dim ord = From i As DocumentType In soldaro.shop.Program.DocumentTypes Order By i.ShowIndex
        Dim first As Boolean = False
        For Each item As DocumentType In ord
            If docv.Contains(item.ID) Then
                Dim newit = New ToolStripMenuItem(item.Name)
                newit.Tag = item
                newit.Image = c_adddocumentimage
                newit.Enabled = False
                newit.ImageScaling = ToolStripItemImageScaling.None
                mnuDocuments.DropDownItems.Add(newit)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Collects the documents already linked to orders with this work order's GUID, keeping the
    ''' first link per type as the Collection key. Menu items whose type already has a document lose
    ''' their icon, and the rest get the add icon back, so the icon marks the types that a click
    ''' would create.
    ''' </summary>
    Private Sub ReBuildDocuments(ByVal ord As Order)
        Dim odr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select oddID, oddType, oddDate from dbo.OrderDocuments 
                                                                        inner join dbo.OrderDocumentLinks on oddID = odlDocument
                                                                        inner join Orders on ordID = odlOrder and ordGUID = '{0}'", 
		  c_nar.GUID.ToString))
        Dim lnks As New Collection
        While odr.Read
            Dim nlnk As New DocumentLink(odr)
            If Not lnks.Contains(nlnk.Type) Then lnks.Add(nlnk, nlnk.Type)
        End While

        odr.Close()

        For Each item As Object In mnuDocuments.DropDownItems
            If TypeOf item.Tag Is DocumentType Then
                If lnks.Contains(item.Tag.ID) Then
                    item.Image = Nothing
                Else
                    item.Image = My.Resources.bullet_add
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the rebuild each time the menu opens, so the icons reflect documents created since the
    ''' last look.
    ''' </summary>
    Private Sub mnuDocuments_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDocuments.DropDownOpening
        ReBuildDocuments(Nothing)
    End Sub

    ''' <summary>
    ''' The menu is hidden and DoEvents lets it repaint before the database work starts. Clicking a
    ''' type that already has a document opens that document if its definition allows printing.
    ''' Otherwise a new document is created, subject to the "create" right, the contract's
    ''' "nodocuments" ban and, for types that need authority, either a valid authority for today or
    ''' the bypass right. The new document is linked to the order only after it has saved.
    ''' </summary>
    Private Sub mnuDocuments_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuDocuments.DropDownItemClicked
        mnuDocuments.HideDropDown()
        Application.DoEvents()

        If TypeOf e.ClickedItem.Tag Is DocumentType Then
            ' Documents attach to the closing order, so without a saved order the lock state is
            ' refreshed and creation is refused.
            Dim ord As New Order(c_nar.GUID)
            If ord.IsNew Then
                RefreshLockState()
                UI.Error("Невозможно сформировать документ для не закрытого наряд-заказа")
                Exit Sub
            End If
            Dim type As DocumentType = e.ClickedItem.Tag
            Dim did As Integer = PublicData.Session.ExecuteScalar(String.Format("select isnull(oddID, 0) from [dbo].[OrderDocuments]
                                                        inner join [dbo].[OrderDocumentLinks] on odlDocument = oddID
                                                        where odlOrder = {0} and oddType = {1}", ord.ID, type.ID))
            If did > 0 Then
                Dim ndoc As New OrderDocument(did)
                If ndoc.TypeDefinition.CanPrint(ndoc) Then
                    ndoc.TypeDefinition.Show(ndoc)
                Else
                    UI.Warning("Данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.")
                End If
            Else
                If Rights.GetRight(String.Format("doc_acccess_{0}", type.ID)) <> "create" Then
                    UI.Warning(String.Format("У вас нет доступа на создание нового документа {0}", type.Name))
                Else
                    Dim cont As New Contract(c_nar.Contract)
                    If cont.GetEx("nodocuments") = "True" Then
                        UI.Warning("Установлен запрет на формирование любых документов по данному договору.")
                    Else
                        If type.NeedAuthority And cont.GetEx("allownoauth") <> "True" Then
                            ' The user passes with either a valid authority under this contract
                            ' for today or the doc_withoutauth right.
                            If Not ManagersService.CurrentManager.HaveAuthorityByContract(cont.ID, Today) And Rights.GetRight("doc_withoutauth") <> "True" Then
                                UI.Warning("У вас нет действующей доверенности для формирования документов данного типа.")
                                Exit Sub
                            End If
                        End If

                        ' The new document carries the work order ID, the "toid" and "toname"
                        ' extras and the branding, so it can be traced back to this work order.
                        Dim ndoc As New OrderDocument(cont)
                        With ndoc
                            .Author = PublicData.Session.CurrentLogin.Login
                            .Type = type.ID
                            .GUID = Guid.NewGuid
                            .Date = Today
                            .SetEx("naryad", CStr(c_nar.ID))
                            .SetEx("toid", c_nar.GetEx("toid"))
                            .SetEx("toname", c_nar.GetEx("toname"))
                            .Branding = c_nar.Branding
                            If .Save Then
                                .AddLink(ord)

                                If ndoc.TypeDefinition.CanPrint(ndoc) Then
                                    ndoc.TypeDefinition.Show(ndoc)
                                Else
                                    UI.Warning("Документ успешно создан, но данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.")
                                End If
                            Else
                                UI.Error(PublicData.Session.LastException)
                            End If
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub


    ''' <summary>
    ''' Re-evaluates the controls once the order reports that it has been started.
    ''' </summary>
    Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' The tab contents load lazily. SelectedPageChanging fires before the switch, so each page is
    ''' refreshed just before it is shown.
    ''' </summary>
    Private Sub tabPrimary_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tabPrimary.SelectedPageChanging
        If e.Page Is tapRequest Then
            ctrlRequests.LoadRequests()
        ElseIf e.Page Is tapRecomends Then
            ctrlRecomends.LoadItems()
        ElseIf e.Page Is tapIn Then
            ctrlInvoice.SetNaryad(c_nar)
        ElseIf e.Page Is tapCallbacs Then
            CtrlCallbacks1.SetNaryad(c_nar)
        ElseIf e.Page Is tapMaterials Then
            CtrlNaryadMaterials1.SetNaryad(c_nar)
        ElseIf e.Page Is tapHistory Then
            CtrlHistory1.setObject(c_nar.GUID)
            CtrlHistory1.LoadHistory()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the order first so the checks run on its current stored state. In order, the checks
    ''' require: a registered car; that the order is not already started; at least one request; at
    ''' least one work; materials for works in mode 2; no materials for works in mode 0; an end date
    ''' not in the past; and an acceptance with mileage and fuel recorded. The first failure shows a
    ''' warning and stops; only when all pass is RunInWork called.
    ''' </summary>
    Private Sub btnInWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInWork.Click
        c_nar.Reload()
        If c_nar.Car = 0 Then
            UI.Error("Необходимо зарегистрировать автомобиль клиента для начала выполнения работ.")
            Exit Sub
        End If

        If c_nar.IsRunned Then
            UI.Warning("Наряд-заказ уже запущен в работу.")
            RefreshLockState()
        Else
            Dim cnt As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID))
            If cnt = 0 Then
                tabPrimary.SelectedTabPage = tapRequest
                UI.Warning("Не указаны причины обращения клиента.")
                Exit Sub
            End If

            If c_nar.Works.Count = 0 Then
                UI.Warning("Для запуска заказ-наряда в работу необходимо добавить в него хотябы одну работу")
                tabPrimary.SelectedTabPage = tapEntry
                Exit Sub
            End If

            ' Counts works that are not discarded, are marked as needing materials (mode 2), and
            ' have no row in WorkNaryadMaterials.
            cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from WorkNaryadEntry where wneNaryad = {0} and wneDiscarded is null and [wneMaterialsMode] = 2 and [wneID] not in (select [wnmWork] from [dbo].[WorkNaryadMaterials])", c_nar.ID))
            If cnt > 0 Then
                UI.Warning(String.Format("Не указаны материалы для <b>{0}</b> работ, которые не могут выполняться без материалов. Добавьте материалы и повторите попытку.", cnt))
                Exit Sub
            End If
            ' The reverse check: works marked as done without materials (mode 0) that nevertheless
            ' have materials attached.
            cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from WorkNaryadEntry where wneNaryad = {0} and wneDiscarded is null and [wneMaterialsMode] = 0 and [wneID] in (select [wnmWork] from [dbo].[WorkNaryadMaterials])", c_nar.ID))
            If cnt > 0 Then
                UI.Warning(String.Format("Указаны материалы для <b>{0}</b> работ, которые выполняются без материалов. Удалите материалы и повторите попытку.", cnt))
                Exit Sub
            End If

            If PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID)) = 0 Then
                UI.Warning("Не указана причина обращения")
                tabPrimary.SelectedTabPage = tapRequest
                Exit Sub
            End If

            ' A planned end that has already passed blocks the start.
            If c_nar.DocEnds < Now Then
                UI.Warning("Укажите корректные дату начала и дату окончания работ")
            ElseIf c_nar.CarRunned < Cars.GetRunningByNarayds(c_nar.Car, c_nar.ID) Or c_nar.CarFuel = 0 Then
                UI.Warning("Нельзя запустить заказ-наряд по ТО в работу без процедуры приемки транспортного средства")
            Else
                c_nar.RunInWork()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the input act report for this order. Its receivers are the contract's contacts, and
    ''' ReceiversFixed is set when the contract type is in the listed set.
    ''' </summary>
    Private Sub btnRepInputAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepInputAct.Click
        Dim r As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New Contract(c_nar.Contract)
        r.Receivers.AddRange(cont.GetContacts)
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
            r.ReceiversFixed = True
        End If
        cont = Nothing
        With r
            .LoadReport(".\reports\repWorksNaryadActInput.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' c_lock blocks a second click while the checks run, and every exit path clears it. The order
    ''' is reloaded, must be started and must not already be closed. It must then have no unfinished
    ''' works, no works that need materials but have none, and no unlocked requests without
    ''' feedback. After frmMaterialsEnds confirms the materials, Complete(True) is called, and the
    ''' NaryadClosed event then refreshes the controls.
    ''' </summary>
    Private Sub btnCloseNaryad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseNaryad.Click
        If c_lock Then Exit Sub
        c_lock = True

        c_nar.Reload()
        If c_nar.Runned = Nothing Then
            UI.Warning("Нельзя закрывать заказ-наряд, который не был запущен в работу")
            RefreshLockState()
            c_lock = False
            Exit Sub
        End If
        If c_nar.Completed <> Nothing Then
            UI.Warning("Заказ-наряд уже закрыт")
            RefreshLockState()
            c_lock = False
            Exit Sub
        End If

        Dim cnt As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and [wneEnds] is null and [wneDiscarded] is null", c_nar.ID))
        If cnt > 0 Then
            UI.Warning(String.Format("Имеется <b>{0}</b> не завершенных работ. Закрытие заказ-наряда с незавершенными работами не возможно.", cnt))
            c_lock = False
            Exit Sub
        End If

        cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and wneDiscarded is null and [wneMaterialsMode] = 2 and [wneID] not in (select [wnmWork] from [dbo].[WorkNaryadMaterials])", c_nar.ID))
        If cnt > 0 Then
            UI.Warning(String.Format("Для <b>{0}</b> работ не указаны необходимые материалы.", cnt))
            c_lock = False
            Exit Sub
        End If

        ' Only requests with wrqLocked = 0 must have master feedback before closing.
        cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0} and [wrqFeedback] is null and [wrqLocked] = 0", c_nar.ID))
        If cnt > 0 Then
            UI.Warning(String.Format("Не оставлены отзывы мастера по <b>{0}</b> заявкам (причинам обращения) клиента.", cnt))
            c_lock = False
            Exit Sub
        End If

        Dim ftms As New frmMaterialsEnds
        If Not ftms.CheckMaterials(c_nar) Then
            c_lock = False
            Exit Sub
        End If

        c_nar.Complete(True)
        c_lock = False
    End Sub
    ''' <summary>
    ''' Re-entry guard for btnCloseNaryad_Click.
    ''' </summary>
    Private c_lock As Boolean = False

    ''' <summary>
    ''' Re-evaluates the controls after the order has closed.
    ''' </summary>
    Private Sub c_nar_NaryadClosed(ByVal n As WorkNaryad) Handles c_nar.NaryadClosed
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' The recommendations tab shows a red bullet while at least one recommendation exists.
    ''' </summary>
    Private Sub ctrlRecomends_RecomendCountChanged() Handles ctrlRecomends.RecomendCountChanged
        If ctrlRecomends.RecomendsCount > 0 Then
            tapRecomends.Image = My.Resources.bullet_red_7
        Else
            tapRecomends.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Accepts the closing order. A missing order reloads the work order and refreshes its state;
    ''' an already completed order just refreshes the state. CompleteDocument errors are listed in
    ''' frmCompleteErrors, and the state is refreshed only on success.
    ''' </summary>
    Private Sub btnRealAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealAccept.Click
        Dim ord As New Order(c_nar.GUID)
        If ord.IsNew Then
            UI.Error("Наряд-заказ перед проведением необходимо закрыть")
            c_nar.Reload()
            RefreshLockState()
            Exit Sub
        End If

        If ord.Completed Then
            RefreshLockState()
            Exit Sub
        End If

        Dim res As OrderType.CompleteResult = ord.GetDefinition.CompleteDocument(ord, True)
        If res.ResultCode <> OrderType.CompleteResult.Results.ok Then
            frmCompleteErrors.ShowErrors(res.Exceptions)
        Else
            RefreshLockState()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnRealAccept_Click: it needs an existing completed order, and calls
    ''' UncompleteDocument on it.
    ''' </summary>
    Private Sub btnRealUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealUnAccept.Click
        Dim ord As New Order(c_nar.GUID)
        If ord.IsNew Then
            UI.Error("Не найдена реализация закрытия наряд-заказа.")
            c_nar.Reload()
            RefreshLockState()
            Exit Sub
        End If

        If Not ord.Completed Then
            RefreshLockState()
            Exit Sub
        End If

        Dim res As OrderType.CompleteResult = ord.GetDefinition.UncompleteDocument(ord, True)
        If res.ResultCode = OrderType.CompleteResult.Results.ok Then
            RefreshLockState()
        Else
            frmCompleteErrors.ShowErrors(res.Exceptions)
        End If
    End Sub

    ''' <summary>
    ''' Reopens the closed order. The NaryadOpen event then refreshes the controls.
    ''' </summary>
    Private Sub btnOpenNaryad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpenNaryad.Click
        c_nar.UnComplete()
    End Sub

    ''' <summary>
    ''' The report file comes from Brandings.GetDocumentTemplate, called with the order's branding,
    ''' its creation date, 5 and the default file name.
    ''' </summary>
    Private Sub btnRequestList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequestList.Click
        Dim r As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New Contract(c_nar.Contract)
        r.Receivers.AddRange(cont.GetContacts)
		If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
			r.ReceiversFixed = True
		End If
		cont = Nothing
		With r
			.LoadReport(String.Format(".\reports\{0}", Brandings.GetDocumentTemplate(c_nar.Branding, c_nar.Created, 5, "repWorksNaryadRequestsTO.rpt")), PublicData.Session, params)
            .Text = String.Format("Заявка на ремонт №{0}", c_nar.ID)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

	''' <summary>
	''' Runs the contract definition's configuration from this form only when the definition allows
	''' it. The label is redrawn only when Config returns True.
	''' </summary>
	Private Sub lnkContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkContract.Click
		Dim cont As New Contract(c_nar.Contract)
		If cont.GetDefinition.CanConfigFromOrder Then
			If cont.GetDefinition.Config(Nothing, cont) Then
				RefreshConrtact()
			End If
		End If
	End Sub

	Private Sub lnkCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCar.Click
    End Sub

    ''' <summary>
    ''' Stores the checkbox as 1 or 0 in ReplacedPartsTo and saves at once.
    ''' </summary>
    Private Sub chkBackReplaced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackReplaced.CheckedChanged
        If c_loading Then Exit Sub
        With c_nar
            .ReplacedPartsTo = If(chkBackReplaced.Checked, 1, 0)
            If Not .Save Then UI.Error("Не удалось сохранить изменения")
        End With
    End Sub

    ''' <summary>
    ''' Saves the client-wait flag. RefreshDuration unchecking the box also reaches this handler, so
    ''' a long planned duration saves ClientWait as False.
    ''' </summary>
    Private Sub chkClientWait_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClientWait.CheckedChanged
        If c_loading Then Exit Sub
        With c_nar
            .ClientWait = chkClientWait.Checked
            If Not .Save Then UI.Error("Не удалось сохранить флаг ожидания клиента")
        End With
    End Sub

    ''' <summary>
    ''' The combobox index is stored directly as ChagesFixMode, so the item order must match the
    ''' stored values.
    ''' </summary>
    Private Sub cmbChangesFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChangesFix.SelectedIndexChanged
        If c_loading Then Exit Sub
        With c_nar
            .ChagesFixMode = cmbChangesFix.SelectedIndex
            If Not .Save Then UI.Error("Не удалось сохранить изменения")
        End With
    End Sub

    ''' <summary>
    ''' Opens the material list report, with receivers chosen the same way as in
    ''' btnRepInputAct_Click.
    ''' </summary>
    Private Sub btnWareList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWareList.Click
        Dim r As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New Contract(c_nar.Contract)
        r.Receivers.AddRange(cont.GetContacts)
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
            r.ReceiversFixed = True
        End If
        cont = Nothing
        With r
            .LoadReport(".\reports\repWorksNaryadMaterialList.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Opens the work plan report, with receivers chosen the same way as in btnRepInputAct_Click.
    ''' </summary>
    Private Sub btnWorkPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWorkPlan.Click
        Dim r As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New Contract(c_nar.Contract)
        r.Receivers.AddRange(cont.GetContacts)
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
            r.ReceiversFixed = True
        End If
        cont = Nothing
        With r
            .LoadReport(".\reports\repWorksNaryadWorkPlan.rpt", PublicData.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub


    ''' <summary>
    ''' Takes the minutes between DocBegin and DocEnds plus 15 and splits them into days, hours and
    ''' minutes. For example, 10:00 to 13:20 gives 200 + 15 = 215, which is 3 h 35 min and shows
    ''' "3ч. 35мин.". Any whole day, or more than 2 hours, unchecks and disables client wait.
    ''' Exactly 2 days gives 2895, which shows "2д. 15мин.". A total of zero or below leaves the
    ''' label empty.
    ''' </summary>
    Private Sub RefreshDuration()
        Dim diff As Integer = DateDiff(DateInterval.Minute, c_nar.DocBegin, c_nar.DocEnds) + 15

        chkClientWait.Enabled = True
        Dim s As String = ""
        ' Сначала дни
        Dim tmp As Integer = diff \ (60 * 24)
        If tmp > 0 Then
            chkClientWait.Checked = False
            chkClientWait.Enabled = False
            s = String.Format("{0}д.", tmp)
            diff -= (tmp * 60 * 24)
        End If

        ' Теперь часы
        tmp = diff \ 60
        If tmp > 0 Then
            If tmp > 2 Then
                chkClientWait.Checked = False
                chkClientWait.Enabled = False
            End If
            s &= String.Format("{0}{1}ч.", If(s = "", "", " "), tmp)
            diff -= (tmp * 60)
        End If

        ' И минуты
        If diff > 0 Then
            s &= String.Format("{0}{1}мин.", If(s = "", "", " "), diff)
        End If

        lblDuration.Text = s
    End Sub

    ''' <summary>
    ''' Saves on every text change after loading, so each keystroke is one Save.
    ''' </summary>
    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Exit Sub
        With c_nar
            .Comment = txtComment.Text
            If Not .Save Then UI.Error(PublicData.Session.LastException)
        End With
    End Sub

    ''' <summary>
    ''' Once works exist, the selection is filtered to the current modification and the dialog fixes
    ''' that modification. The label is redrawn only when Save succeeds.
    ''' </summary>
    Private Sub lnkChangeCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCar.Click
        Dim frm As New frmCarSelect
        Dim filter As String = ""
        If c_nar.Works.Count > 0 Then
            filter = String.Format("[carModification] = {0}", c_nar.CarModification)
            frm.FixedModification = New CarModification(c_nar.CarModification)
        End If
        Dim nc As Cars = frm.SelectCar(filter)
        If nc Is Nothing Then Exit Sub
        With c_nar
            .Car = nc.ID
            .CarModification = nc.Modification
            If .Save Then
                RefreshCar()
            End If
        End With
    End Sub

    Private Sub lnkChangePayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangePayer.Click

    End Sub

    ''' <summary>
    ''' After a successful edit the label shows FullName without the phone, unlike the format used
    ''' by RefreshPayer.
    ''' </summary>
    Private Sub lnkPayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPayer.Click
        If c_nar.Payer > 0 Then
            Dim client As New Client(c_nar.Payer)
            If client.Edit Then
                lnkPayer.Text = client.FullName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like lnkPayer_Click, but for the client, and shows FullName after a successful edit.
    ''' </summary>
    Private Sub lnkZak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkZak.Click
        If c_nar.Client > 0 Then
            Dim client As New Client(c_nar.Client)
            If client.Edit Then
                lnkZak.Text = client.FullName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only with the contbalance right for the contract's type. Missing balance rows count as
    ''' 0 through the left joins and isnull, and so does a missing contract row. A positive amount
    ''' is shown as prepayment in green and a negative one as debt in red, using its absolute value.
    ''' For example, docs -1500 and reals 200 read as a debt of 1500 by documents and an actual
    ''' prepayment of 200.
    ''' </summary>
    Private Sub RefreshBalance()
        If Rights.GetRight(String.Format("contbalance_{0}", c_cont.Type)) = "True" Then
            Dim rdr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select contID, isnull(cb.pioBalance, 0) as [docs], isnull(cib.iioSumm, 0) as [reals] from Contract 
left outer join shop_ContractBalance cb on cb.pioContract = contID
left outer join contract_InternalBalance cib on cib.iioContract	= contID
where contID = {0}", c_cont.ID))

            Dim doc As Double = 0
            Dim real As Double = 0
            If rdr.Read Then
                doc = rdr("docs")
                real = rdr("reals")
            End If
            rdr.Close()

            Dim s As String = ""
            If doc > 0 Then
                s = String.Format("Предоплата по документам: <b><color=green>{0}</color></b>", FormatCurrency(doc, 2))
            ElseIf doc < 0 Then
                s = String.Format("Долг по документам: <b><color=red>{0}</color></b>", FormatCurrency(Math.Abs(doc), 2))
            Else
                s = "По документам: <b>ноль</b>"
            End If
            If real > 0 Then
                s &= String.Format(", фактически - предоплата <b><color=green>{0}</color></b>", FormatCurrency(real, 2))
            ElseIf real < 0 Then
                s &= String.Format(", фактически - долг <b><color=red>{0}</color></b>", FormatCurrency(Math.Abs(real), 2))
            Else
                s &= ", фактически - <b>ноль</b>"
            End If

            lnkBalance.Text = s
        End If
    End Sub


	''' <summary>
	''' Clicking the balance line queries and redraws it again.
	''' </summary>
	Private Sub lnkBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkBalance.Click
		RefreshBalance()
	End Sub

	''' <summary>
	''' Opens the maintenance invoice report, with receivers chosen the same way as in
	''' btnRepInputAct_Click.
	''' </summary>
	Private Sub btnInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoice.Click
		Dim r As New soldaro.services.Reporting.frmReport
		Dim params As New Collection
		params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
        Dim cont As New Contract(c_nar.Contract)
		r.Receivers.AddRange(cont.GetContacts)
		If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
			r.ReceiversFixed = True
		End If
		cont = Nothing
		With r
			.LoadReport(".\reports\repWorksNaryadInvoiceTO.rpt", PublicData.Session, params)
			.Text = String.Format("Счет (ТО) №{0}", c_nar.ID)
			.MdiParent = soldaro.pos.Program.PrimaryWindow
			.Show()
		End With
	End Sub

	''' <summary>
	''' A right click opens the context menu 2 px below the label's left edge. For example, cursor
	''' (500,300), e (20,8) and Height 14 give pt (480, 300 - (8 - 14 - 2)) = (480, 308). A left
	''' click edits the car and copies its ID and modification back onto the order before saving.
	''' </summary>
	Private Sub lnkCar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkCar.MouseUp
		If c_nar.Car <= 0 Then Exit Sub
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Dim pt As Point = Windows.Forms.Cursor.Position
			pt.X = pt.X - e.X
			pt.Y = pt.Y - (e.Y - lnkCar.Height - 2)
			ctxCar.Show(pt)
		ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            Dim car As New Cars(c_nar.Car)
            If Not car.Edit Then Exit Sub
			With c_nar
				.Car = car.ID
				.CarModification = car.Modification
				If Not .Save Then
					UI.Error("Не удалось обновить модификацию автомобиля для заказ-наряда")
				Else
					RefreshCar()
				End If
			End With
		End If
	End Sub

	''' <summary>
	''' Opens the service journal filtered to this order's car.
	''' </summary>
	Private Sub btnCarHsitory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCarHsitory.Click
		Dim hist As New frmJournal
		With hist
			.MdiParent = soldaro.pos.Program.PrimaryWindow
            Dim car As New Cars(c_nar.Car)
			.Text = String.Format("История обслуживания {0} / {1}", car.DocName, car.GosNumber)
			.SetCondition(String.Format("wknCar = {0}", c_nar.Car))
			.Show()
		End With
	End Sub

	''' <summary>
	''' Sets the new contract and asks the order to recalculate its prices. For non-retail
	''' contracts, the payer and getter are taken from the contract. If Save succeeds, c_cont, the
	''' bonuses, the works list, the labels and the lock state are all updated. If Save fails, the
	''' contract, payer and client are restored. If the recalculation fails, only the contract is
	''' restored.
	''' </summary>
	Private Sub lnkChangeCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCont.Click
		Dim slct As New frmSelectContract
		Dim nc As Contract = slct.SelectContract
		Dim oldc As Integer = c_nar.Contract
		If nc Is Nothing Then Exit Sub
		If c_nar.Contract <> nc.ID Then
			With c_nar
				.Contract = nc.ID
				If c_nar.RecalcPrices Then
					Dim oldpayer = .Payer
					Dim oldclient = .Client
					If nc.Type <> Contract.Types.Retail Then
						.Payer = nc.Client
						.Client = nc.Getter
					End If
					If .Save Then
						c_cont = nc
						.UpdateBonuses()
						ctrlWorks.ReloadItems()
						RefreshConrtact()
						RefreshPayer()
						RefreshGetter()
						RefreshLockState()
					Else
						.Contract = oldc
						.Payer = oldpayer
						.Client = oldclient
						UI.Error(PublicData.Session.LastException)
					End If
				Else
					c_nar.Contract = oldc
					UI.Error("Операция отменена из-за ошибки при актуализации цен")
				End If
			End With
		End If
	End Sub

	''' <summary>
	''' Keeps the duration label 10 px to the right of the schedule link as the link resizes.
	''' </summary>
	Private Sub lnkShedule_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkShedule.SizeChanged
		lblDuration.Left = lnkShedule.Left + lnkShedule.Width + 10
	End Sub

	''' <summary>
	''' Shows the schedule as "begin date time - end date time" in short formats.
	''' </summary>
	Private Sub DrawShedule()
		lnkShedule.Text = String.Format("{0} {1} - {2} {3}", c_nar.DocBegin.ToShortDateString, c_nar.DocBegin.ToShortTimeString, c_nar.DocEnds.ToShortDateString, c_nar.DocEnds.ToShortTimeString)
	End Sub

	''' <summary>
	''' Once the order is started, the dialog does not allow moving the begin time. Both dates are
	''' saved together, and the link and duration are redrawn only when Save succeeds.
	''' </summary>
	Private Sub lnkShedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkShedule.Click
		Dim shd As New frmShedule
        If c_nar.IsRunned Then shd.CtrlShedule1.AllowSwitchBegin = False
		If shd.Shedule(c_nar.ID, c_nar.WorkAt, c_nar.Manager, c_nar.DocBegin, c_nar.DocEnds) Then
			With c_nar
				.DocBegin = shd.Begins
				.DocEnds = shd.Ends
				If .Save Then
					DrawShedule()
					RefreshDuration()
				Else
					UI.Error(PublicData.Session.LastException)
				End If
			End With
		End If
	End Sub

	''' <summary>
	''' The callbacks tab shows a red bullet while its count is above zero.
	''' </summary>
	Private Sub CtrlCallbacks1_RecomendCountChanged() Handles CtrlCallbacks1.RecomendCountChanged
		If CtrlCallbacks1.RecomendsCount > 0 Then
			tapCallbacs.Image = My.Resources.bullet_red_7
		Else
			tapCallbacs.Image = Nothing
		End If
	End Sub


    Private Sub lnkChangeGetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeGetter.Click

    End Sub

	''' <summary>
	''' Releases the Naryads lock held for this order ID when the form closes.
	''' </summary>
	Private Sub frmWorkNaryadTypeTO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Lock.UnLock(Lock.LockObjectType.Naryads, c_nar.ID)
	End Sub

	''' <summary>
	''' Saves the card chosen in the bonus control onto the order.
	''' </summary>
	Private Sub BonusCardControl1_CardChanged(ByVal newid As Integer) Handles BonusCardControl1.CardChanged
		With c_nar
			.Card = newid
			If Not .Save Then UI.Error(PublicData.Session.LastException)
		End With
	End Sub

	Private Sub c_nar_NaryadOpen() Handles c_nar.NaryadOpen
		RefreshLockState()
	End Sub


	''' <summary>
	''' Gives the bonus control the client's phone when one is stored; otherwise the request is left
	''' unchanged.
	''' </summary>
	Private Sub BonusCardControl1_PhoneRequest(ByVal phone As soldaro.pos.BonusCardControl.PhoneArgs) Handles BonusCardControl1.PhoneRequest
		Dim cl As New Client(c_nar.Client)
		If cl.Phone <> "" Then phone.Phone = cl.Phone
	End Sub

End Class
