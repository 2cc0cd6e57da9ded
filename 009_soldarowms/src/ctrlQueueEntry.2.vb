' A queue-entry grid control builds its SQL row filter from ten condition slots held in c_filter,
' each owned by one or two setter methods. SetMode fixes the rights-based scope in slot 0 and
' picks the inbound or outbound toolbar, while SwitchStatus sets the status slot and decides which
' toolbar buttons and filter-row dates apply. GetQuery and GetFilter refresh the collected-mode
' slot before combining the slots through services.GetFilter. BeginUpdate/EndUpdate and
' BatchUpdateBegin/BatchUpdateEnd bracket changes, and the end calls reload via LoadItems.
' Collected toggles raised on WMSQueueIO are marshalled to the UI thread to update a single grid
' row's icon.
Imports soldaro.wms.ext
Imports soldaro.exceed

Partial Public Class ctrlQueueEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private img_lock As Image = My.Resources.lock
    Private img_must As Image = My.Resources.bookmark_red
    ''' <summary>
    ''' Image placed in the itmCollected cell by ItemToggled when an entry has a collected value.
    ''' </summary>
    Private img_collected As Image = My.Resources.bullet_green

    Private flag_pause As Image = My.Resources.pause_green
    Private flag_delay As Image = My.Resources.time_red

    ''' <summary>
    ''' Slot indexes: 0 rights scope, 1 collected mode, 2 destination list, 3 single destination, 4
    ''' source list, 5 hide loaded, 6 completion, 8 status, 9 status-date interval; slot 6 starts by
    ''' excluding completed entries.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", "", "", "[queueCompleted] is null", "", "", ""}

    Private c_loading As Boolean = False
    Private c_qmode As QueueModes = QueueModes.qmBoth

    Public Property HighLightByStatusDuring As Integer = 0

    Public ReadOnly Property QueueMode As QueueModes
        Get
            Return c_qmode
        End Get
    End Property

    ''' <summary>
    ''' The interval text is appended verbatim after "between", so it must already hold both bounds
    ''' joined by "and"; an empty string drops the condition.
    ''' </summary>
    Public Sub SetStatusInterval(interval As String)
        If interval = "" Then
            c_filter(9) = ""
        Else
            c_filter(9) = "[queueStatusDate] between " & interval
        End If
    End Sub

    Public Sub HideLoaded(hide As Boolean)
        If hide Then
            c_filter(5) = "queueTrack is null"
        Else
            c_filter(5) = ""
        End If
    End Sub

    Public Sub OnlyWorked(hide As Boolean)
        If hide Then
            c_filter(6) = "([queueDiscarded] is null and [queueCompleted] is null)"
        Else
            c_filter(6) = ""
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 is shared with SetAllowedDestinationDevisions, so whichever of the two runs last
    ''' decides it; ids = "3,7" gives "[queueDestinationWH] in (3,7)".
    ''' </summary>
    Public Sub SetAllowedDestinations(ids As String)
        If ids = "" Then
            c_filter(2) = ""
        Else
            c_filter(2) = "[queueDestinationWH] in (" & ids & ")"
        End If
    End Sub

    Public Sub SetAllowedDestinationDevisions(ids As String)
        If ids = "" Then
            c_filter(2) = ""
        Else
            c_filter(2) = "[queueDestinationDevision] in (" & ids & ")"
        End If
    End Sub




    ''' <summary>
    ''' Zero means any destination and shows the destination column item; a real id hides it because
    ''' every remaining row has that destination.
    ''' </summary>
    Public Sub SetDestination(id As Integer)
        If id = 0 Then
            c_filter(3) = ""
            itmWHDest.Visible = True
        Else
            itmWHDest.Visible = False
            c_filter(3) = "[queueDestinationWH] = " & id
        End If
    End Sub

    ''' <summary>
    ''' Shares slot 4 with SetAllowedSourceDevisions; the later call replaces the earlier condition.
    ''' </summary>
    Public Sub SetLoadingSource(ids As String)
        If ids = "" Then
            c_filter(4) = ""
        Else
            c_filter(4) = "[queueSourceWH] in (" & ids & ")"
        End If
    End Sub

    Public Sub SetAllowedSourceDevisions(ids As String)
        If ids = "" Then
            c_filter(4) = ""
        Else
            c_filter(4) = "[queueSourceDevision] in (" & ids & ")"
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 is only assigned for the "dev", "shop" and unknown rights values; with "all" it keeps
    ''' whatever it held before, and qmBoth touches neither slot 0 nor either toolbar beyond hiding
    ''' both.
    ''' </summary>
    Public Sub SetMode(qm As QueueModes)
        c_qmode = qm
        toolInbound.Hide()
        toolOutbound.Hide()
        itmTransitTo.Visible = True
        Select Case qm
            Case QueueModes.qmOutput
                itmTransitTo.Visible = False
                toolOutbound.Show()
                itmWHSrc.Visible = False
                Select Case pos.Rights.GetRight("wms_queue_out")
                    Case "dev"
                        c_filter(0) = "([queueSourceDevision] = " & shop.DevisionServices.CurrentDevision.ID & ")"
                    Case "shop"
                        Dim ourwh As New pos.Warehouse(shop.DevisionServices.CurrentDevision.Warehouse, Nothing)
                        ' With the warehouse's endsisolation flag set, entries count as ours when
                        ' they belong to our warehouse with no devision or to our devision
                        ' directly.
                        If ourwh.GetEx("endsisolation", "") = "True" Then
                            c_filter(0) = "(([queueSourceWH] = " & shop.DevisionServices.CurrentDevision.Warehouse & " and [queueSourceDevision] is null) or [queueSourceDevision] = " & shop.DevisionServices.CurrentDevision.ID & ")"
                        Else
                            c_filter(0) = "([queueSourceWH] = " & shop.DevisionServices.CurrentDevision.Warehouse & ")"
                        End If


                    Case "all"
                        itmWHSrc.Visible = True
                    Case Else
                        ' An unrecognised right yields an always-false condition, so the grid
                        ' shows no rows.
                        c_filter(0) = "1 = 2"
                End Select
            Case QueueModes.qmInput
                toolInbound.Show()
                itmWHDest.Visible = False
                Select Case pos.Rights.GetRight("wms_queue_in")
                    Case "dev"
                        c_filter(0) = "([queueDestinationDevision] = " & shop.DevisionServices.CurrentDevision.ID & ")"
                    Case "shop"
                        Dim ourwh As New pos.Warehouse(shop.DevisionServices.CurrentDevision.Warehouse, Nothing)
                        If ourwh.GetEx("endsisolation", "") = "True" Then
                            c_filter(0) = "(([queueDestinationWH] = " & shop.DevisionServices.CurrentDevision.Warehouse & " and [queueDestinationDevision] is null) or [queueDestinationDevision] = " & shop.DevisionServices.CurrentDevision.ID & ")"
                        Else
                            c_filter(0) = "([queueDestinationWH] = " & shop.DevisionServices.CurrentDevision.Warehouse & ")"
                        End If

                    Case "all"
                        itmWHDest.Visible = True

                    Case Else
                        c_filter(0) = "1 = 2"
                End Select
        End Select


    End Sub

    Private c_status As Integer = 0

    Public Property c_collectedmode As CollectedMode = CollectedMode.cmBoth

    ''' <summary>
    ''' Status -1 covers the open statuses 1, 2, 3 and 6, 0 applies no status condition, and 1 to 7
    ''' match one status exactly; for example 3 gives "[queueStatus] = 3" and shows unload, reset
    ''' and run.
    ''' </summary>
    Public Sub SwitchStatus(statusid As Integer)
        c_status = statusid

        ' Every toolbar item except the two discard buttons is hidden first, so only the buttons
        ' the chosen status re-shows end up visible.
        For Each itm As ToolStripItem In toolInbound.Items
            If Not itm Is btnDiscard And Not itm Is btnDiscard2 Then
                itm.Visible = False
            End If
        Next

        For Each itm As ToolStripItem In toolOutbound.Items
            If Not itm Is btnDiscard And Not itm Is btnDiscard2 Then
                itm.Visible = False
            End If
        Next

        itmStatus.Visible = False
        btnPrintUnloadList.Visible = False
        btnShowDoc.Enabled = False
        btnPrintDoc.Enabled = False
        itmEnd.Visible = False
        btnReturn.Visible = False

        ' Completed entries are hidden again for every status; only status 5 clears this slot
        ' afterwards.
        c_filter(6) = "[queueCompleted] is null"

        ' The status-date range is reset to open bounds with a two-month lower limit, with
        ' c_loading set around ChangeDate as BeginUpdate does.
        If Not c_filterrow Is Nothing Then
            c_loading = True
            With DirectCast(c_filterrow.GetField("itmStatusDate"), FilterRow.DateRangeField)
                .Min = Today.AddMonths(-2)
                .HaveMin = False
                .ValueMin = Nothing
                .HaveMax = False
                .ValueMax = Nothing
            End With
            c_filterrow.ChangeDate("itmStatusDate")
            c_loading = False
        End If

        ' The single-selection restriction is applied before the status switch, so status 1 still
        ' overrides it with extended multi-selection.
        If pos.Rights.GetRight("wms_allowmultiply") = "False" Then
            grdItems.SelectionMode = SelectionMode.One
        End If

        Select Case c_status
            Case -1
                c_filter(8) = "[queueStatus] in (1, 2, 3, 6)"
                itmStatus.Visible = True

            Case 0
                c_filter(8) = ""
                itmStatus.Visible = True

            Case 1
                btnToCollect.Visible = True
                c_filter(8) = "[queueStatus] = 1"
                itmEnd.Visible = True
                grdItems.SelectionMode = SelectionMode.MultiExtended
            Case 2
                btnTransfered.Visible = True
                btnReset.Visible = True
                c_filter(8) = "[queueStatus] = 2"
                itmEnd.Visible = True

            Case 3
                btnUnload.Visible = True
                btnReset.Visible = True
                btnRun.Visible = True
                c_filter(8) = "[queueStatus] = 3"
                itmEnd.Visible = True

            Case 4
                btnUnloaded.Visible = True
                ' The return button appears only when the wms_return right is exactly "True".
                btnReturn.Visible = pos.Rights.GetRight("wms_return") = "True"
                c_filter(8) = "[queueStatus] = 4"
                btnShowDoc.Enabled = True
                btnPrintDoc.Enabled = True

            Case 5
                ' Status 5 narrows the date range to today from midnight to 23:59:59, and clears
                ' slot 6 so completed entries are shown.
                If Not c_filterrow Is Nothing Then
                With DirectCast(c_filterrow.GetField("itmStatusDate"), FilterRow.DateRangeField)
                    .HaveMin = True
                    .ValueMin = Today
                    .Min = Today.AddMonths(-2)
                    .ValueMax = CDate(Today.ToShortDateString & " 23:59:59")
                End With
                c_loading = True
                c_filterrow.ChangeDate("itmStatusDate")
                c_loading = False
                End If

                c_filter(8) = "[queueStatus] = 5"
                c_filter(6) = ""

            Case 6
                btnPrintUnloadList.Visible = True
                btnCollected.Visible = True
                btnReset.Visible = True
                c_filter(8) = "[queueStatus] = 6"
                c_loading = False
            Case 7
                c_filter(8) = "[queueStatus] = 7"

        End Select
    End Sub


    Public Property CollectedFilter As CollectedMode
        Get
            Return c_collectedmode
        End Get
        Set(value As CollectedMode)
            c_collectedmode = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live array, not a copy, so changes made through it alter the next query.
    ''' </summary>
    Public ReadOnly Property Filter As String()
        Get
            Return c_filter
        End Get
    End Property


    Public Sub BeginUpdate()
        c_loading = True
    End Sub
    ''' <summary>
    ''' Unlike BatchUpdateEnd, reloading here is optional and left to the caller.
    ''' </summary>
    Public Sub EndUpdate(reload As Boolean)
        c_loading = False
        If reload Then
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds slot 1 from c_collectedmode; called by GetQuery and GetFilter so the slot always
    ''' reflects the current CollectedFilter.
    ''' </summary>
    Private Sub SetFilter()

        Select Case c_collectedmode
            Case CollectedMode.cmBoth
                c_filter(1) = ""
            Case CollectedMode.cmUncollected
                c_filter(1) = "[queueCollected] is null"
            Case CollectedMode.cmCollected
                c_filter(1) = "[queueCollected] is not null"
        End Select
    End Sub

    Private c_batchUpdate As Boolean = False
    Public Sub BatchUpdateBegin()
        c_batchUpdate = True
    End Sub
    Public Sub BatchUpdateEnd()
        c_batchUpdate = False
        LoadItems()
    End Sub

    Public Function GetQuery() As String
        SetFilter()
        ' srcEnd is the matching wicCount from shop_GoodEnds for the entry's code and source
        ' devision, or 0.0 when no row joins; rows are ordered with must-entries first, then
        ' priority, then date.
        Return "select *, isnull(wicCount, 0.0) as [srcEnd] from dbo.wms_QueueEntry " & vbCrLf &
            "left outer join shop_GoodEnds on wicGood = queueCode and wicDevision = queueSourceDevision " & vbCrLf &
            services.GetFilter(c_filter) & " order by [queueMust] desc, [queuePriority], [queueDate]"
    End Function

    Public Function GetFilter() As String
        SetFilter()
        Return services.GetFilter(c_filter)
    End Function

    ''' <summary>
    ''' Runs on the UI thread, re-invoking itself through Invoke when called elsewhere; only the
    ''' first row whose Tag equals the entry ID is updated.
    ''' </summary>
    Private Sub ItemToggled(e As WMSQueueIO)
        If InvokeRequired Then
            Dim d As New ItemToggledCall(AddressOf ItemToggled)
            Invoke(d, New Object() {e})
        Else
            For Each dr As Xceed.Grid.DataRow In grdItems.DataRows
                If dr.Tag = e.ID Then

                    If e.Collected <> Nothing Then
                        dr.Cells("itmCollected").Value = img_collected
                    Else
                        dr.Cells("itmCollected").Value = Nothing
                    End If

                    Exit For
                End If
            Next
        End If
    End Sub

    Private c_eventsactive As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Subscribing here means every collected toggle raised through WMSQueueIO reaches this
        ' control's grid.
        AddHandler ext.WMSQueueIO.CollectedToggle, AddressOf ItemToggled
    End Sub

End Class
