' Shows and edits the quick-service works attached to one sales order, in a grid with a create
' menu and action buttons. SetOrder is the entry point: on first use it caches the works catalogue
' into the create menu, then loads the order's service, sets button visibility and loads the IDs
' of works that may be offered. The shared c_service object raises WorkAdd, WorkRemove and
' ServiceCompleted, and the handlers for those events, not the button code, keep the grid rows and
' lock state in step. Global order events are hooked on Load and unhooked on Disposed so that
' completing an order can be blocked or can refresh this control.
Imports Xceed.Grid
Imports Xceed.Grid.Collections

Public Class ctrlRealisationQuickService
    ''' <summary>
    ''' Whole works catalogue, loaded once and reused by GetWork to turn an entry's work ID into a
    ''' title and duration.
    ''' </summary>
    Private c_works As List(Of QuickServiceWorks)
    Private WithEvents c_order As Order
    Private WithEvents c_service As QuickServices
    ''' <summary>
    ''' IDs of works that may currently be offered in the create menu; rebuilt by LoadParnterWorks
    ''' whenever the service or its partner changes.
    ''' </summary>
    Private c_partworks As New List(Of Integer)()
    Public Sub SetOrder(ByVal ord As Order)
        Me.c_order = ord
        If (Not Me.c_order Is Nothing) Then

            ' The catalogue and its menu entries are built only on the first call, so later orders
            ' reuse them without adding duplicate menu items.
            If c_works Is Nothing Then
                c_works = QuickServiceWorks.GetWorks()
                ' add to menu 
                For Each itm In c_works
                    Me.mnuCreate.DropDownItems.Add(itm.Title).Tag = itm
                Next
            End If

            ' LoadServices must run first, because RefreshLockState and LoadParnterWorks both read
            ' the c_service it sets.
            LoadServices()
            RefreshLockState
            LoadParnterWorks
        Else
            c_service = Nothing
        End If
    End Sub
    Private Sub LoadParnterWorks()
        c_partworks.Clear()

        ' With no service yet, the list is the works allowed for the current division; once a
        ' service exists, it is the works of that service's partner.
        If c_service Is Nothing Then
            ' all of permitted works 
            Dim rdr As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec dbo.quickservice_WorksList " & DevisionServices.CurrentDevision.ID, False, Nothing)
            While rdr.Read
                c_partworks.Add(rdr("qswID"))
            End While
            rdr.Close()
        Else
            Dim rdr As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec dbo.quickservice_WorksListFromPartner " & c_service.Partner, False, Nothing)
            While rdr.Read
                c_partworks.Add(rdr("qswID"))
            End While
            rdr.Close()
        End If
        
    End Sub
    Private Sub RefreshLockState()
        ' Every control is first hidden or disabled, and only the ones that fit the current state
        ' are switched back on below.
        Me.mnuCreate.Enabled = False
        Me.btnDelete.Visible = False
        Me.btnNaryad.Visible = False
        Me.btnDiscard.Visible = False
        Me.btnClose.Visible = False
        Me.itmWorker.Visible = False
        Me.btnTalon.Visible = False
        If (Not Me.c_service Is Nothing) Then
            ' Partner 0 means the service has no outside performer, so the caption shows the car
            ' run; otherwise it shows the partner's title.
            If Me.c_service.Partner = 0 Then
                lblTitle.Text = "Пробег:"
                lblRun.Text = c_service.CarRun
                ' A completed order allows only completion-stage actions, while an open order
                ' allows adding and deleting works.
                If (Me.c_order.Completed) Then
                    ' Close and discard are offered until the service itself is completed; after
                    ' that the worker column and the summary panel are shown instead.
                    Me.btnClose.Visible = Not Me.c_service.IsCompleted
                    Me.btnDiscard.Visible = Not Me.c_service.IsCompleted
                    Me.itmWorker.Visible = Me.c_service.IsCompleted
                    Me.btnNaryad.Visible = True
                    Me.pnlSummary.Visible = Me.c_service.IsCompleted
                Else
                    Me.mnuCreate.Enabled = True
                    Me.btnDelete.Visible = True
                End If
            Else
                Dim p As New QuickServicePartners(c_service.Partner, Nothing)
                lblTitle.Text = "Исполнитель:"
                lblRun.Text = p.Title
                If c_order.Completed Then
                    Me.btnTalon.Visible = True
                    Me.btnDiscard.Visible = True
                Else
                    Me.mnuCreate.Enabled = True
                    Me.btnDelete.Visible = True
                End If
            End If
        Else
            ' With no service at all, only the create menu is usable and the run shows 0.
            lblTitle.Text = "Пробег:"
            lblRun.Text = 0
            Me.mnuCreate.Enabled = True
        End If
    End Sub
    Private Sub LoadServices()
        ' Returns Nothing when the order has no quick service, which leaves the grid empty and the
        ' print button hidden.
        c_service = QuickServices.GetFromOrder(Me.c_order.ID)
        Me.btnNaryad.Visible = False
        grdItems.DataRows.Clear()
        If (Not Me.c_service Is Nothing) Then
            btnNaryad.Visible = True
            LoadItems()

            If Me.c_service.Partner > 0 Then
                LoadParnterWorks()
            End If
        End If
    End Sub
    Private Sub LoadItems()
        c_service.FillItems()
        ' check reasons 
        itmReason.Visible = False
        With grdItems
            ' All rows are rebuilt between BeginInit and EndInit, so the grid is redrawn once
            ' rather than once per row.
            .BeginInit()
            .DataRows.Clear()
            For Each itm In c_service.Works
                Dim r = .DataRows.AddNew()
                r.Tag = itm
                DrawRow(r)
            Next
            .EndInit()
        End With

    End Sub
    ''' <summary>
    ''' Returns the first catalogue work with the given ID, or Nothing when none matches.
    ''' </summary>
    Private Function GetWork(ByVal id As Integer) As QuickServiceWorks
        For Each w In c_works.Where(Function(wti) wti.ID = id)
            Return w
        Next
        Return Nothing
    End Function
    Private Sub DrawRow(ByVal r As DataRow)
        ' Each row's Tag holds its QuickServiceEntry, and the other handlers read that Tag back to
        ' find the entry behind a selected row.
        Dim qsr = CType(r.Tag, QuickServiceEntry)
        Dim w As QuickServiceWorks = GetWork(qsr.Work)
        With r
            .Cells("itmName").Value = w.Title
            .Cells("itmDuration").Value = w.Duration
            If qsr.Worker > 0 Then
                Dim m = soldaro.pos.ManagersService.ManagerByID(qsr.Worker)
                .Cells("itmWorker").Value = m.Name
            Else
                .Cells("itmWorker").Value = Nothing
            End If
            ' Date.MinValue marks an entry that was never discarded; any other date grays the row
            ' out and fills in its reason.
            If qsr.Discard <> Date.MinValue Then
                .ForeColor = Color.Gray
                With .Cells("itmReason")
                    .Value = qsr.DiscardReason
                    If Not itmReason.Visible And qsr.DiscardReason <> "" Then itmReason.Visible = True
                End With

            End If
            .EndEdit()
        End With

    End Sub
    ''' <summary>
    ''' The filter is a list of fragments separated by ";". It passes when any order item name
    ''' contains any fragment, ignoring case: with "tyre;wheel" and an item "Winter Tyre 16", the
    ''' "tyre" fragment matches. An empty filter always passes. A filter such as ";;" yields no
    ''' fragments and fails, and so does any non-empty filter on an order with no items.
    ''' </summary>
    Private Function CheckFilter(ByVal f As String) As Boolean
        If f = "" Then Return True
        Dim arr = f.Split({";"}, StringSplitOptions.RemoveEmptyEntries)
        For Each oi As OrderEntry In c_order.Items
            For Each itm In arr
                If InStr(oi.Name, itm, CompareMethod.Text) > 0 Then Return True

            Next
        Next

        Return False
    End Function
    Private Sub mnuCreate_DropDownOpening(sender As Object, e As EventArgs) Handles mnuCreate.DropDownOpening
        Dim retValue = False

        ' A work is shown only if it is in c_partworks, is not already in the service and passes
        ' its filter against the order items; lblDummy appears when no work is shown.
        For Each itm As ToolStripMenuItem In mnuCreate.DropDownItems
            If itm Is lblDummy Then Continue For
            Dim wti As QuickServiceWorks = itm.Tag


            If c_partworks.Contains(wti.ID) Then
                ' check current items
                Dim canAdd As Boolean = True
                If c_service IsNot Nothing Then
                    ' check exists
                    If c_service.HasWork(wti.ID) Then
                        canAdd = False
                    Else
                        canAdd = CheckFilter(wti.Filter)
                    End If
                Else
                    canAdd = CheckFilter(wti.Filter)
                End If
                If canAdd Then
                    retValue = True
                    itm.Visible = True
                Else
                    itm.Visible = False
                End If
            Else
                itm.Visible = False
            End If

        Next

        lblDummy.Visible = Not retValue
    End Sub
    Private Sub MnuCreate_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuCreate.DropDownItemClicked
        If e.ClickedItem Is lblDummy Then Return
        Dim wti As QuickServiceWorks = e.ClickedItem.Tag

        ' The first work added creates the service. A partner must be chosen in the dialog;
        ' cancelling drops the new service and adds nothing.
        If c_service Is Nothing Then
            c_service = New QuickServices(0, Nothing) With {.Order = Me.c_order.ID, .Devision = DevisionServices.CurrentDevision.ID}
            Dim f As New frmQuickServiceParnerSelect
            Dim p As QuickServicePartners = f.SelectPartner(c_service.Devision, wti)
            If p IsNot Nothing Then
                c_service.Partner = p.ID
                Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
                    ' Four random bytes are read as an unsigned integer and reduced mod 8999, so
                    ' the PIN lies between 1000 and 9998. For example, 9000 gives 9000 mod 8999 =
                    ' 1, so the PIN is 1001.
                    Dim buf(3) As Byte
                    rng.GetBytes(buf)
                    c_service.PIN = 1000 + CInt(BitConverter.ToUInt32(buf, 0) Mod 8999UI)
                End Using
                ' Partner works are reloaded right away, so the menu offers the chosen partner's
                ' works from now on.
                Me.LoadParnterWorks()
            Else
                c_service = Nothing
                Return
            End If
            ' save service 
            If Not c_service.Save(Nothing) Then
                ' If the save fails, the error is shown and the control returns to the no-service
                ' state, including the division-wide works list.
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                c_service = Nothing
                Me.LoadParnterWorks()
                Return
            End If
            soldaro.pos.HistoryActions.HistoryEvent(c_order.GUID, 201, 0, DevisionServices.CurrentDevision.ID, "Назнанчен исполнитель по экспресс-услугам: " & p.Title & " (Рег. №" & p.ID & ")")
            ' After the reload, RefreshLockState shows the partner title and the buttons for a
            ' partner service.
            c_service.Reload()
            Me.RefreshLockState()
        End If
        ' The grid row for the new entry is added by c_service_WorkAdd when the service raises
        ' WorkAdd, not here.
        Dim qsp = c_service.AddWork(wti, True)

        If qsp Then
            soldaro.pos.HistoryActions.HistoryEvent(c_order.GUID, 200, 0, DevisionServices.CurrentDevision.ID, "Добавлена экспресс-услуга: " & wti.Title & " (Рег. №" & wti.ID & ")")
        Else
            Return
        End If

    End Sub
    ''' <summary>
    ''' c_service is declared WithEvents, so this handler follows whichever service object is
    ''' currently assigned, including one just created on the first click.
    ''' </summary>
    Private Sub c_service_WorkAdd(we As QuickServiceEntry) Handles c_service.WorkAdd
        Dim r As DataRow = grdItems.DataRows.AddNew()
        r.Tag = we
        DrawRow(r)


    End Sub


    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If grdItems.SelectedRows.Count > 0 Then
            If Not Me.c_order.Completed Then
                ' Only the first selected row is removed; its grid row is dropped by the
                ' WorkRemove handler.
                If Me.c_service.RemoveWork(CType(grdItems.SelectedRows(0).Tag, QuickServiceEntry), True) Then
                    ' Removing the last work also deletes the service record. On success the
                    ' control resets to the no-service state; on failure the error is shown and
                    ' c_service is kept.
                    If c_service.Works.Count = 0 Then
                        Program.Session.Execute("delete from [dbo].[QuickServices] where [qsID] =" & c_service.ID, False, Nothing)
                        If Program.Session.LastException Is Nothing Then
                            c_service = Nothing
                            Me.RefreshLockState()
                            Me.LoadParnterWorks()
                        Else
                            lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub c_service_WorkRemove(we As QuickServiceEntry) Handles c_service.WorkRemove
        For Each r As DataRow In grdItems.DataRows
            ' Rows are matched by reference to the entry object, and only the first match is
            ' removed.
            If r.Tag Is we Then
                r.Remove()
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Opens the order's work-order report as a child window of the main window, passing the order
    ''' ID as the "ordid" parameter.
    ''' </summary>
    Private Sub BtnNaryad_Click(sender As Object, e As EventArgs) Handles btnNaryad.Click
        Dim rf As New soldaro.services.Reporting.frmReport
        Dim prms As New Microsoft.VisualBasic.Collection
        With prms
            .Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("ordid", Me.c_order.ID))
        End With
        With rf
            .LoadReport(".\reports\repQuickServiceNaryad.rpt", Program.Session, "", prms)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub BtnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click
        If Me.grdItems.SelectedRows.Count > 0 Then
            Dim Ids As String = ""
            If c_order.Completed Then
                ' Only selected entries not yet discarded are collected, as a comma-separated ID
                ' list such as "12,15".
                For Each o As Object In Me.grdItems.SelectedRows
                    If TypeOf o Is DataRow Then
                        Dim qsw As QuickServiceEntry = o.Tag
                        If qsw.Discard = Date.MinValue Then
                            Ids &= If(Ids = "", "", ",") & qsw.ID
                        End If
                    End If
                Next


                If Ids <> "" Then
                    Dim f As New frmQuickDiscardWork
                    If f.DiscardIt(Ids) Then
                        ' The entries are reloaded so the discard dates set by the dialog show in
                        ' the grid.
                        c_service.FillItems
                        LoadItems()
                        Dim canceled = False
                        ' The flag becomes True as soon as any entry is still not discarded. Only
                        ' when every entry is discarded is the service completed with zero run and
                        ' no worker.
                        For Each qs As QuickServiceEntry In c_service.Works
                            If qs.Discard = Date.MinValue Then canceled = True : Exit For
                        Next
                        If Not canceled Then
                            Dim cp = New QuickServices.CompleteArgs
                            With cp
                                .CarRun = 0
                                .Worker = 0
                            End With
                            c_service.Complete(cp)
                            RefreshLockState()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The completion dialog works on the service; the resulting ServiceCompleted event then
    ''' refreshes the buttons and the grid.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Dim f As New frmQuickServiceComplete
        f.Complete(c_service)
    End Sub
    Private Sub c_service_ServiceCompleted(qs As QuickServices) Handles c_service.ServiceCompleted
        Me.RefreshLockState()
        c_service.FillItems()
        LoadItems()
    End Sub

    Private Sub ctrlRealisationQuickService_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the handlers before adding them keeps a repeated Load from subscribing twice to
        ' the shared events.
        RemoveHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeComplete
        RemoveHandler GlobalEvents.OrderCompleteChanged, AddressOf OrderCompleteChanged
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeComplete
        AddHandler GlobalEvents.OrderCompleteChanged, AddressOf OrderCompleteChanged

    End Sub

    Private Sub OrderCompleteChanged(ord As Order)
        ' Global events fire for every order, so only the order shown here triggers a refresh.
        If c_order IsNot Nothing AndAlso ord.ID = c_order.ID Then
            RefreshLockState()
        End If
    End Sub

    Private Sub ctrlRealisationQuickService_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' Unsubscribing here stops the shared events from calling into a control that has been
        ' disposed.
        RemoveHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeComplete
        RemoveHandler GlobalEvents.OrderCompleteChanged, AddressOf OrderCompleteChanged
    End Sub

    ''' <summary>
    ''' The arguments are passed ByRef, so setting cancel and adding to exceptions reaches the
    ''' caller. A cancel already set by another handler is left unchanged.
    ''' </summary>
    Private Sub OrderBeforeComplete(ByRef e As GlobalEvents.OrderEventArgs)
        If Not e.cancel Then
            If Me.c_order IsNot Nothing AndAlso e.ord.ID = Me.c_order.ID Then
                If Not Me.c_service Is Nothing Then
                    ' Completion of this control's order is vetoed when the order has a quick
                    ' service and its Getter equals 100000, with the message below returned to the
                    ' caller.
                    If e.ord.Getter = 100000 Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("Сервисные услуги не могут оказываться обезличенному розничному клиенту. Зарегистрируйте клиента и укжите его в качестве заказчика по реализации."))
                        Return
                    End If
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Same as the work-order print, but loads the coupon report for partner services, which is
    ''' shown for completed orders.
    ''' </summary>
    Private Sub BtnTalon_Click(sender As Object, e As EventArgs) Handles btnTalon.Click
        Dim rf As New soldaro.services.Reporting.frmReport
        Dim prms As New Microsoft.VisualBasic.Collection
        With prms
            .Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("ordid", Me.c_order.ID))
        End With
        With rf
            .LoadReport(".\reports\repQuickServiceTalon.rpt", Program.Session, "", prms)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The caption switches between two texts of different widths, so the value label is moved to
    ''' start where the caption ends.
    ''' </summary>
    Private Sub LblTitle_SizeChanged(sender As Object, e As EventArgs) Handles lblTitle.SizeChanged
        lblRun.Left = lblTitle.Bounds.Right
    End Sub

End Class
