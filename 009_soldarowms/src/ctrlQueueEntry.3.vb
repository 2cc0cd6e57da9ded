' Fills a queue grid from database records and turns the user's grid actions into status changes
' or selection events. LoadItems() runs GetQuery() through Session.ExecuteReader, which hands the
' reader to LoadItems(e); that method rebuilds every row. Each row's Tag holds its queueID, and
' HideIDs, the click and key handlers and the ID collectors all read it back from there. The
' filter row is created on Load, and each change stores its filter in c_filter(7) before
' reloading. The status buttons move the selected records on and then drop them from the grid
' without a reload.
Imports soldaro.services
Imports soldaro.wms.ext
Imports soldaro.exceed
Imports taa.ui

Partial Public Class ctrlQueueEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Callback for the reader started by LoadItems(). On failure the grid is left as it was and
    ''' Session.LastException is shown.
    ''' </summary>
    Private Sub LoadItems(e As Session.ReaderArgs)
        If e.IsOk Then
            ' Computed once before the loop, so every row's date is compared with the same today
            ' and yesterday strings.
            Dim _today = Today.ToShortDateString
            Dim _yesterday = Today.AddDays(-1).ToShortDateString

            With grdItems
                ' BeginInit/EndInit wrap the clear and the refill as a single batch update of the
                ' grid.
                .BeginInit()
                .DataRows.Clear()

                Do While e.Read
                    Dim r = grdItems.DataRows.AddNew
                    r.Tag = e.Values("queueID")

                    r.Cells("itmID").Value = CInt(e.Values("queueID"))
                    If CBool(e.Values("queueLocked")) Then r.Cells("itmLock").Value = img_lock
                    If (e.Values("queueFlag") = 1) Then
                        r.Cells("itmFlag").Value = flag_delay
                    ElseIf (e.Values("queueFlag") = 2) Then
                        r.Cells("itmFlag").Value = flag_pause
                    End If
                    If e.Values("queueStatus") = 5 Then
                        ' Status 5 measures from queueDate to the status date, so the age stops
                        ' growing and is never highlighted. Hours are divided by 24 and rounded to
                        ' one decimal; 30 hours gives 1.25, which rounds to 1.3.
                        r.Cells("inWork").Value = Math.Round(DateDiff(DateInterval.Hour, CDate(e.Values("queueDate")), CDate(e.Values("queueStatusDate"))) / 24, 1, MidpointRounding.AwayFromZero)
                    Else
                        With r.Cells("inWork")
                            .Value = Math.Round(DateDiff(DateInterval.Hour, CDate(e.Values("queueDate")), Now) / 24, 1, MidpointRounding.AwayFromZero)
                            ' An open record turns khaki once it is two days old. For example, 50
                            ' hours gives 2.083, which rounds to 2.1 and is highlighted.
                            If .Value >= 2 Then .BackColor = Color.Khaki
                        End With
                    End If
                    If CBool(e.Values("queueMust")) Then r.Cells("itmMust").Value = img_must

                    If Not IsDBNull(e.Values("queueCollected")) Then r.Cells("itmCollected").Value = img_collected

                    ' The source key is looked up in QueueSource.Sources, and its Name is shown,
                    ' with queueSourceEx appended after " - " when it is not empty.
                    Dim src As QueueSource = QueueSource.Sources(CStr(e.Values("queueSource")))
                    r.Cells("itmSource").Value = src.Name

                    If e.Values("queueSourceEx") <> "" Then
                        r.Cells("itmSource").Value &= CStr(" - " & e.Values("queueSourceEx"))
                    End If

                    ' The code and the line sum are filled only for a positive queueCode; the sum
                    ' is tvSalePrice times queueCount.
                    If e.Values("queueCode") > 0 Then
                        r.Cells("itmCode").Value = CInt(e.Values("queueCode"))
                        r.Cells("itmSum").Value = CDbl(e.Values("tvSalePrice") * e.Values("queueCount"))
                    End If

                    ' The name falls back from queueName to tvName and then to a fixed placeholder
                    ' text.
                    If e.Values("queueName") <> "" Then
                        r.Cells("itmName").Value = CStr(e.Values("queueName"))
                    ElseIf Not IsDBNull(e.Values("tvName")) Then
                        r.Cells("itmName").Value = CStr(e.Values("tvName"))
                    Else
                        r.Cells("itmName").Value = "<Не известно>"
                    End If

                    If Not IsDBNull(e.Values("tvArt")) Then r.Cells("itmArt").Value = CStr(e.Values("tvArt"))

                    If Not IsDBNull(e.Values("manShot")) Then
                        ' The brand short name is shown only when manID is positive, even if
                        ' manShot is present.
                        If e.Values("manID") > 0 Then r.Cells("itmBrand").Value = CStr(e.Values("manShot"))
                    End If
                    r.Cells("itmCount").Value = CDbl(e.Values("queueCount"))

                    If e.Values("srcEnd") > 0 Then
                        ' srcEnd is rounded to two decimals. It is highlighted when it is below
                        ' the queued count; for example, 3.456 becomes 3.46 against a count of 5.
                        Dim srcEnd = CDbl(Math.Round(e.Values("srcEnd"), 2, MidpointRounding.AwayFromZero))
                        With r.Cells("itmEnd")
                            .Value = srcEnd
                            If srcEnd < e.Values("queueCount") Then .BackColor = Color.Khaki
                        End With
                    End If

                    ' Weight and volume are per-unit values multiplied by the count. For example,
                    ' 0.25 times 3 gives 0.75, rounded to 3 decimals for weight and 4 for volume.
                    If e.Values("queueWeight") > 0 Then r.Cells("itmWeight").Value = CDbl(Math.Round(e.Values("queueWeight") * e.Values("queueCount"), 3))
                    If e.Values("queueVolume") > 0 Then r.Cells("itmVolume").Value = CDbl(Math.Round(e.Values("queueVolume") * e.Values("queueCount"), 4))
                    If CBool(e.Values("queueIsLarge")) Then r.Cells("itmLarge").Value = "Да"

                    r.Cells("itmWHSrc").Value = CStr(e.Values("srcWH"))

                    If Not IsDBNull(e.Values("srcDev")) Then r.Cells("itmSrcDev").Value = CStr(e.Values("srcDev"))

                    r.Cells("itmWHDest").Value = CStr(e.Values("dstWH"))

                    If Not IsDBNull(e.Values("dstDev")) Then r.Cells("itmDstDev").Value = CStr(e.Values("dstDev"))

                    r.Cells("itmStatus").Value = CStr(e.Values("qstTitle"))
                    r.Cells("itmStatusDate").Value = CDate(e.Values("queueStatusDate"))

                    r.Cells("itmDesc").Value = CStr(e.Values("queueStatusEx"))
                    r.Cells("itmInStatus").Value = CDbl(e.Values("qstTill"))

                    If Not IsDBNull(e.Values("statusAuthor")) Then r.Cells("itmStatusAuthor").Value = CStr(e.Values("statusAuthor"))

                    ' The transit warehouse is shown only when it differs from the destination
                    ' warehouse.
                    If Not IsDBNull(e.Values("transWH")) AndAlso (e.Values("transWHID") <> e.Values("dstWHID")) Then
                        With r.Cells("itmTransitTo")
                            .BackColor = Color.Khaki
                            .Value = CStr(e.Values("transWH"))
                        End With
                    End If

                    With r.Cells("itmDate")
                        .Value = CDate(e.Values("queueDate"))
                        ' The date is matched as a short date string. For today or yesterday, the
                        ' display format is replaced by a fixed prefix plus the time; other dates
                        ' keep the default format.
                        Select Case CDate(e.Values("queueDate")).ToShortDateString
                            Case _today : .FormatSpecifier = "Сегодня, " & CDate(.Value).ToShortTimeString
                            Case _yesterday : .FormatSpecifier = "Вчера, " & CDate(.Value).ToShortTimeString
                        End Select
                    End With

                Loop

                .EndInit()
            End With
        Else
            UI.Error(Session.LastException)
        End If
    End Sub

    Public Sub LoadItems()
        ' While c_batchUpdate is set, reload requests are ignored.
        If c_batchUpdate Then Exit Sub
        Session.ExecuteReader(GetQuery(), AddressOf LoadItems, 60)
    End Sub

    ''' <summary>
    ''' ids is a comma-separated list such as "5,7", matched against each row's Tag as text.
    ''' </summary>
    Public Sub HideIDs(ids As String)
        Dim idList() As String = Split(ids, ",")
        ' Walks backwards so that removing a row does not shift the indexes of rows still to be
        ' visited.
        For idx As Integer = grdItems.DataRows.Count - 1 To 0 Step -1
            Dim _r = grdItems.DataRows(idx)
            If idList.Contains(CStr(_r.Tag)) Then _r.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Toggles the collected flag of the clicked row's record in storage. The grid cell is not
    ''' refreshed here.
    ''' </summary>
    Private Sub SetCollected(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column112.Click

        Dim _q = New WMSQueueIO(CInt(sender.ParentRow.Tag))
        If Not _q.ToggleCollected() Then UI.Error(Session.LastException)

    End Sub

    Private Sub SelectItem(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        RaiseEvent ItemSelected(New WMSQueueIO(CInt(sender.ParentRow.Tag)))
    End Sub

    ''' <summary>
    ''' With nothing selected, the row that received the key press is used. Otherwise only DataRow
    ''' entries in the selection are counted, because SelectedRows can also hold other row types.
    ''' </summary>
    Private Sub SelectPack(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles celldataRowTemplate1Column16.KeyPress, celldataRowTemplate1Column13.KeyPress, celldataRowTemplate1Column12.KeyPress
        Select Case grdItems.SelectedRows.Count
            Case Is = 0 : RaiseEvent ItemSelected(New WMSQueueIO(CInt(sender.ParentRow.Tag)))
            Case Is > 0
                Dim _IDs As String = ""
                Dim _c As Integer = 0
                For Each _i In grdItems.SelectedRows
                    If TypeOf _i Is Xceed.Grid.DataRow Then
                        _IDs &= (If(_IDs = "", "", ",")) & CInt(_i.Tag)
                        _c += 1
                    End If
                Next
                Select Case _c
                    ' With exactly one ID, _IDs holds a single number, so CInt converts it
                    ' directly.
                    Case Is = 1 : RaiseEvent ItemSelected(New WMSQueueIO(CInt(_IDs)))
                    Case Is > 1
                        Dim l As New List(Of WMSQueueIO)
                        ' Several IDs are loaded in one query, and the list is raised through
                        ' ItemsSelected. If the selection holds no DataRow, _c stays 0 and no
                        ' event is raised.
                        Dim _reader = Session.ExecuteReader("select * from WMSQueueIO where queueID in (" & _IDs & ")")
                        Do While _reader.Read
                            l.Add(New WMSQueueIO(_reader))
                        Loop
                        _reader.Close()
                        RaiseEvent ItemsSelected(l)
                End Select
        End Select
    End Sub

    Private WithEvents c_filterrow As FilterRow
    Private Sub ctrlQueueEntry_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The filter row and the rights checks are skipped in the designer.
        If Not DesignMode Then
            c_filterrow = New FilterRow(grdItems)
            With c_filterrow
                .AddDirectInteger("itmID", "[queueID]")
                .AddDirectInteger("itmCode", "[queueCode]")
                ' The name filter searches queueName joined to tvName, with a null tvName treated
                ' as empty, so text in either one matches.
                .AddTextField("itmName", "([queueName] + isnull(tvName, ''))")
                With .AddRangeDouble("itmCount", "[queueCount]")
                    ' These bounds limit the range editors; the sum allows larger values than the
                    ' count.
                    .Min = 0 : .Max = 100000
                End With
                With .AddRangeDouble("itmSum", "(tvSalePrice * queueCount)")
                    .Min = 0 : .Max = 10000000
                End With
                .AddTextField("itmWHSrc", "srcWH")
                .AddTextField("itmSrcDev", "srcDev")
                .AddTextField("itmWHDest", "dstWH")
                .AddTextField("itmDstDev", "dstDev")
                .AddTextField("itmBrand", "manShot")
                .AddRangeDate("itmStatusDate", "[queueStatusDate]")
            End With
            ' The rights are stored as text, so only the exact string "True" enables these
            ' buttons.
            btnMovings.Enabled = Pos.Rights.GetRight("ends_byshops") = "True"
            btnDiscard.Visible = Pos.Rights.GetRight("wms_directdiscard") = "True"
            btnDiscard2.Visible = Pos.Rights.GetRight("wms_directdiscard") = "True"
        End If
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' The filter is stored before the c_loading check, so it is kept even when the reload is
        ' skipped.
        c_filter(7) = sender.GetCurrentFilter()
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Returns the selected queueIDs as a comma list, for example "5,7", or an empty string when no
    ''' DataRow is selected.
    ''' </summary>
    Private Function GetSelectedIDs() As String
        Dim _IDs As String = ""
        For Each row In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                _IDs &= (If(_IDs = "", "", ",")) & CInt(row.Tag)
            End If
        Next
        Return _IDs
    End Function


    ''' <summary>
    ''' Uses the same selection but wraps each ID as a row value: IDs 5 and 7 give "(5),(7)".
    ''' </summary>
    Private Function GetSelectedIDsInsert() As String
        Dim _IDs As String = ""
        For Each row In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                _IDs &= (If(_IDs = "", "", ",")) & "(" & CInt(row.Tag) & ")"
            End If
        Next
        Return _IDs
    End Function

    Private Sub btnCollected_Click(sender As Object, e As EventArgs) Handles btnCollected.Click
        Dim _IDs As String = GetSelectedIDs()
        If _IDs <> "" Then
            Dim _q As New Specialized.StringCollection
            ' The statements from NotifySources are queued ahead of the status update and run in
            ' the same ExecuteCollection call.
            For Each _u In NotifySources(_IDs, 2, CStr(6)) : _q.Add(_u)
            Next

            ' The status condition restricts the update to records still in status 6; the update
            ' moves them to status 2 and stamps the date and the author.
            _q.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueID] in (" & _IDs & ") and [queueStatus] = 6")
            If Session.ExecuteCollection(_q) Then
                ' On success, every selected row is removed from the grid instead of reloading it.
                HideIDs(_IDs)
            Else
                UI.Error(Session.LastException)
            End If
        End If
    End Sub


    Private Sub btnTransfered_Click(sender As Object, e As EventArgs) Handles btnTransfered.Click
        Dim _IDs As String = GetSelectedIDs()
        If _IDs <> "" Then
            Dim _q As New Specialized.StringCollection
            For Each _u In NotifySources(_IDs, 3, CStr(2)) : _q.Add(_u)
            Next

            ' Same pattern as the collected button, moving records from status 2 to status 3.
            _q.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 3, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueID] in (" & _IDs & ") and [queueStatus] = 2")
            If Session.ExecuteCollection(_q) Then
                HideIDs(_IDs)
            Else
                UI.Error(Session.LastException)
            End If
        End If
    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Dim _frm As New frmLoadingCheck
        ' The queue is sent only after frmLoadingCheck.CheckLoading passes, and the grid reloads
        ' only when SendQueue reports success.
        If _frm.CheckLoading Then
            With New frmLoadingComplete
                If .SendQueue() Then LoadItems()
            End With
        End If
    End Sub

End Class
