''' <summary>
''' Lists warehouse check packets from warecheck_Journal in a grid and lets the user open, delete,
''' reopen, close and change the status of them. The grid is filled only in LoadItems. LoadItems
''' first rebuilds the c_filter slots from the user's view right and the chosen status radio button,
''' then queries with those slots plus the filter row's condition and any condition passed to the
''' public SetFilter. The filter row, radio buttons, date pickers, refresh button and the successful
''' delete and status commands all call LoadItems again. c_loading stops the change handlers from
''' reloading while Load is still setting up controls. Rights read from pos.Rights decide the
''' selection mode, the extra columns, which delete path runs and whether the status menu is
''' enabled.
''' </summary>
Public Class frmWarehouseCheckPackets
    Private c_loading As Boolean = True
    Private WithEvents row_search As exceed.FilterRow
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmWarehouseCheckPackets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Users without the direct-delete right get single selection, which matches the delete
        ' path that only handles SelectedRows(0).
        If pos.Rights.GetRight("wh_check_delete_dir") = "False" Then
            grdItems.SelectionMode = SelectionMode.One
        End If
        itmCont.Visible = pos.Rights.GetRight("wh_check_extendinfo") = "True"
        itmVendor.Visible = pos.Rights.GetRight("wh_check_extendinfo") = "True"
        ' Only the start date gets a default, five days back; the date pickers affect the query
        ' only in the Closed mode.
        calBegin.Value = Today.AddDays(-5)
        ' Each entry maps a grid column to a journal column; when the user edits the row,
        ' FilterUpdated stores the combined condition in c_filter(3).
        row_search = New exceed.FilterRow(grdItems)
        With row_search
            .BatchBegin()
            .AddDirectInteger("itmID", "wchID")
            .AddDirectInteger("itmNumber", "wchSource")
            .AddDirectInteger("itmCont", "contID")
            .AddTextField("itmVendor", "clName")
            .AddTextField("itmComment", "wchComment")
            .AddTextField("itmWarehouse", "whName")
            .AddRangeDate("itmReady", "wchReady")
            .BatchEnd(False)
        End With
        LoadItems()
        ' Cleared only after the first load, so radio and calendar change events raised during
        ' setup do not trigger extra queries.
        c_loading = False
    End Sub
    ''' <summary>
    ''' Slot 0 holds the view-right condition, 1 the status mode, 3 the filter row and 4 the
    ''' external condition; all slots are handed together to services.GetFilter.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", "", ""}
    Public Sub SetFilter(cond As String)
        ' Takes effect on the next LoadItems, because SetFilter() rewrites only slots 0 and 1.
        c_filter(4) = cond
    End Sub
    Private Sub SetFilter()
        ' An unknown right value leaves slot 0 as it was; "no" uses an always-false condition so
        ' the grid comes back empty.
        Select Case pos.Rights.GetRight("wh_check_viewmode")
            Case "no" : c_filter(0) = "1=2"
            Case "dev" : c_filter(0) = "[wchDevision]  = " & DevisionServices.CurrentDevision.ID
            Case "shop" : c_filter(0) = "[wchWarehouse] = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : c_filter(0) = ""
        End Select
        If (rbtInWork.Checked) Then
            c_filter(1) = "([wchReady] is null or [wchClosed] is null)"
        ElseIf (rbtChecking.Checked) Then
            c_filter(1) = "[wchReady] is null"
        ElseIf (rbtNotClosed.Checked) Then
            c_filter(1) = "[wchReady] is not null and [wchClosed] is null"
        ElseIf (rbtClosed.Checked) Then
            ' The end date gets " 23:59:59" appended so the whole last day is included, e.g. an
            ' end date of the 10th covers packets closed up to 23:59:59 that day.
            c_filter(1) = String.Format("[wchClosed] is not null and [wchClosed] between '{0}' and '{1}'", calBegin.Value.ToShortDateString(), calEnd.Value.ToShortDateString & " 23:59:59")
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        ' Newest packets come first because of the descending wchID order.
        Dim reader As services.SessionReader = Program.Session.ExecuteReader("select * from warecheck_Journal " & services.GetFilter(c_filter) & " order by wchID desc", False, Nothing)
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While (reader.Read)
            row = grdItems.DataRows.AddNew()
            ' The packet id is kept in Tag as well; the single-row delete path reads it from
            ' there.
            row.Tag = reader("wchID")
            With row
                .Cells("itmID").Value = CInt(reader("wchID"))
                If Not IsDBNull(reader("whName")) Then
                    .Cells("itmWarehouse").Value = CStr(reader("whName"))
                End If
                .Cells("itmAuthor").Value = CStr(reader("mngName"))
                Dim duration As Double = 0
                ' The creation time is wdcCompleted when that is set, and wchDate otherwise.
                Dim dt As Date = CDate(reader("wchDate"))
                If Not IsDBNull(reader("wdcCompleted")) Then
                    dt = CDate(reader("wdcCompleted"))
                End If
                .Cells("itmCreated").Value = dt
                If Not IsDBNull(reader("wchReady")) Then
                    .Cells("itmReady").Value = CDate(reader("wchReady"))
                    ' Duration is in hours with one decimal, from minutes: 150 minutes gives 2.5.
                    ' Ready packets measure from the shown creation time to wchReady.
                    duration = Math.Round(DateDiff(DateInterval.Minute, dt, CDate(reader("wchReady"))) / 60, 1)
                Else
                    ' Unready packets measure from wchDate to now, and the whole row turns khaki
                    ' once the shown creation time is more than 3 days old.
                    duration = Math.Round(DateDiff(DateInterval.Minute, CDate(reader("wchDate")), Now) / 60, 1)
                    If DateDiff(DateInterval.Day, dt, Now) > 3 Then
                        .BackColor = Color.Khaki
                    End If
                End If
                ' Status 1 shows the delay icon and 2 the pause icon; any other value leaves the
                ' cell empty.
                Select Case reader("wchStatus")
                    Case 1
                        .Cells("itmStatus").Value = img_delay
                    Case 2
                        .Cells("itmStatus").Value = img_pause
                End Select
                With .Cells("itmDuration")
                    .Value = duration
                    ' At 48 hours or more the whole row is highlighted; from 24 up to 48 only the
                    ' duration cell is.
                    If duration >= 48 Then
                        .ParentRow.BackColor = Color.Khaki
                    ElseIf duration >= 24 Then
                        .BackColor = Color.Khaki
                    End If
                End With
                ' The document type name is looked up by the wdcType string in
                ' Program.WareIODocumentTypes.
                Dim who As WareIODocument = Program.WareIODocumentTypes(CStr(reader("wdcType")))
                .Cells("itmType").Value = who.Name
                .Cells("itmNumber").Value = CInt(reader("wdcID"))
                ' A final close date is shown normally, with "Да" when wchDifferents is positive;
                ' without one, a first-close date is shown in gray.
                If Not IsDBNull(reader("wchClosed")) Then
                    .Cells("itmAccepted").Value = CDate(reader("wchClosed"))
                    If reader("wchDifferents") > 0 Then
                        .Cells("itmDifferents").Value = "Да"
                    End If
                ElseIf Not IsDBNull(reader("wchFirstClose")) Then
                    With .Cells("itmAccepted")
                        .Value = CDate(reader("wchFirstClose"))
                        .ForeColor = Color.Gray
                    End With
                End If
                .Cells("itmComment").Value = CStr(reader("wchComment"))
                If Not IsDBNull(reader("contID")) Then
                    .Cells("itmCont").Value = CInt(reader("contID"))
                    .Cells("itmVendor").Value = CStr(reader("clName"))
                End If
                .EndEdit()
            End With

        End While
        reader.Close()

    End Sub
    Private Sub OpenDoc(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' The sender is the clicked cell, and its row's itmID opens the packet.
        Dim doc As New WareCheck(CInt(sender.ParentRow.Cells("itmID").Value), Nothing)
        doc.Open()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        ' With the direct-delete right, all selected packets are deleted at once after one
        ' confirmation, with no check of warehouse or author.
        If pos.Rights.GetRight("wh_check_delete_dir") = "True" Then
            Dim str = ""
            For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
                ' Builds a comma list of ids such as "12,15,20" for the IN clause.
                str &= If(str = "", "", ",") & row.Cells("itmID").Value
            Next
            If str <> "" Then
                If lordetra.ui.UI.Question("Вы действительно хотите удалить выбранные пакеты проверки?", Nothing) Then
                    ' The wchClosed condition means closed packets in the selection stay in place;
                    ' the grid reloads only when the session reports no exception.
                    Program.Session.Execute("delete from [dbo].[WareCheck] where [wchClosed] is null and [wchID] in (" & str & ")", False, Nothing)
                    If Program.Session.LastException Is Nothing Then
                        LoadItems()
                    Else
                        lordetra.ui.UI.Error(Program.Session.LastException.Message, Nothing)
                    End If
                End If
            End If
        Else
            If grdItems.SelectedRows.Count > 0 Then
                Dim doc As New WareCheck(CInt(grdItems.SelectedRows(0).Tag), Nothing)
                ' Without the right only the first selected packet is handled, and a closed one
                ' must be reopened first.
                If doc.IsClosed Then
                    lordetra.ui.UI.Warning("Необходимо открыть пакет проверки перед удалением", Nothing)
                    Exit Sub
                End If
                Dim wh As New Warehouse(doc.Warehouse, Nothing)
                Dim failed As Boolean = False
                ' And binds tighter than Or, so approval is needed when the packet's warehouse is
                ' not the current division's, or when that warehouse has IsolatedEnds and the
                ' packet belongs to another division.
                If Not wh.ID = DevisionServices.CurrentDevision.Warehouse Or wh.IsolatedEnds And Not doc.Devision = DevisionServices.CurrentDevision.ID Then
                    failed = True
                End If
                If failed Then
                    ' Approval is requested for the packet's author, and refusing it cancels the
                    ' delete.
                    Dim mng As pos.Manager = pos.ManagersService.Managers(doc.Author)
                    If Not pos.frmAcceptRequest.RequestAccept("удаление пакета проверки №" & doc.ID & " от " & doc.Date.ToShortDateString, mng) Then
                        Exit Sub
                    End If
                End If
                Program.Session.Execute("delete from [dbo].[WareCheck] where [wchClosed] is null and [wchID] = " & doc.ID, False, Nothing)
                If Program.Session.LastException Is Nothing Then
                    LoadItems()
                Else
                    lordetra.ui.UI.Error(Program.Session.LastException.Message, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub calBegin_ValueChanged(sender As Object, e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then
            Exit Sub
        End If
        LoadItems()

    End Sub

    ''' <summary>
    ''' Opens the order whose id is the cell's value, and does nothing when the cell is empty.
    ''' </summary>
    Private Sub celldataRowTemplate1Column18_DoubleClick(sender As Object, e As System.EventArgs)
        If sender.Value Is Nothing Then
            Exit Sub
        End If
        Dim ord As New Order(CInt(sender.Value), Nothing)
        ord.OpenMe()

    End Sub

    Private Sub btnReturn_Click(sender As Object, e As System.EventArgs) Handles btnReturn.Click
        If grdItems.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите вернуть пакет на проверку? Все результаты проверки будут аннулированы.", Nothing) Then
            Exit Sub
        End If
        prg.Visible = True
        prg.Value = 0
        prg.Maximum = grdItems.SelectedRows.Count
        lblProgress.Visible = True
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' The label is set before the increment, so it reads "0 из N" for the first row, while
            ' the close loop below counts from 1.
            lblProgress.Text = prg.Value & " из " & prg.Maximum
            prg.Value += 1
            ' Lets the progress bar and label repaint between packets.
            Application.DoEvents()

            Dim doc As New WareCheck(CInt(row.Cells("itmID").Value), Nothing)
            ' Finds the return order (ordType 2) whose ordEx XML field data/sourcecheck holds this
            ' packet id; no match gives 0.
            Dim ordid As Integer = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select ordID from [dbo].[Orders] where [ordType] = 2 and isnull(ordEx.value('(data/sourcecheck)[1]','int'),0) = " & doc.ID, False, Nothing), 0)
            ' With no return order, clearing Closed and Closer and saving reopens the packet.
            If ordid = 0 Then
                With doc
                    .Closed = Nothing
                    .Closer = Nothing
                    .Save(Nothing)
                End With
            Else
                Dim ord As New Order(ordid, Nothing)
                ' An id that loads as a new order is reported and skipped, leaving the packet
                ' closed.
                If ord.IsNew Then
                    lordetra.ui.UI.Error("Документ с возврата существувал но был удален", Nothing)
                    Continue For
                End If
                If ord.Locked Then
                    lordetra.ui.UI.Error("Документ возврата " & ord.ID & " был уже отписан отмена не возможна", Nothing)
                    Continue For
                End If

                ' The return order is uncompleted and reloaded, and the packet is reopened only if
                ' the order really is no longer completed.
                ord.GetDefinition().UncompleteDocument(ord, True)
                ord.QuickReload()
                If Not ord.Completed Then
                    With doc
                        .Closed = Nothing
                        .Closer = Nothing
                        .Save(Nothing)
                    End With
                End If
            End If
        Next
        prg.Visible = False
        lblProgress.Visible = False
    End Sub

    Private Sub btnClosePackets_Click(sender As Object, e As System.EventArgs) Handles btnClosePackets.Click
        prg.Visible = True
        prg.Value = 0
        prg.Maximum = grdItems.SelectedRows.Count
        lblProgress.Visible = True
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            prg.Value += 1
            lblProgress.Text = prg.Value & " из " & prg.Maximum
            Application.DoEvents()
            Dim doc As New WareCheck(CInt(row.Cells("itmID").Value), Nothing)
            ' Only packets with no close date are passed to frmWareCheck.ClosePacket.
            If doc.Closed = Nothing Then
                frmWareCheck.ClosePacket(doc, False)
            End If
        Next
        prg.Visible = False
        lblProgress.Visible = False

    End Sub

    Private Sub btnReClose_Click(sender As Object, e As System.EventArgs)
    End Sub

    Private Sub cmbClose_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        ' Like the other change handlers, this skips reloading while the form is still loading.
        If c_loading Then
            Exit Sub
        End If
        LoadItems()

    End Sub

    Private Sub row_search_FilterUpdated(sender As exceed.FilterRow) Handles row_search.FilterUpdated
        ' Stores the filter row's condition in its own slot so the other filter slots stay
        ' unchanged.
        c_filter(3) = row_search.GetCurrentFilter()
        LoadItems()
    End Sub

    Private Sub rbtInWork_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtInWork.CheckedChanged, rbtChecking.CheckedChanged, rbtClosed.CheckedChanged, rbtNotClosed.CheckedChanged
        ' CheckedChanged fires for both the button being cleared and the one being set; ignoring
        ' the cleared one gives a single reload per switch.
        If sender.Checked = False Then
            Exit Sub
        End If
        ' The date range is editable only in the Closed mode, the only mode whose condition uses
        ' it.
        calBegin.Enabled = rbtClosed.Checked
        calEnd.Enabled = rbtClosed.Checked
        If c_loading Then
            Exit Sub
        End If
        LoadItems()
    End Sub
    Private img_delay As Image = My.Resources.time_red
    Private img_pause As Image = My.Resources.pause_green
    ''' <summary>
    ''' The clicked menu item's Tag is written as wchStatus for every selected packet, and LoadItems
    ''' then redraws the status icons.
    ''' </summary>
    Private Sub mnuStatus_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuStatus.DropDownItemClicked
        Dim str = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            str &= If(str = "", "", ",") & row.Cells("itmID").Value
        Next
        If str <> "" Then
            Program.Session.Execute(String.Format("update [dbo].[WareCheck] set [wchStatus] = {0} where [wchID] in ({1})", e.ClickedItem.Tag, str), False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The sender is the grid cell that was clicked; ctxItem.Tag keeps it for the menu commands.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column19.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column112.MouseUp, celldataRowTemplate1Column113.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos = System.Windows.Forms.Cursor.Position
            ' Moves the point from the cursor to the cell's left edge and down by one row height.
            ' For example, cursor (500,300), click offset (20,7) and row height 18 give (480,311).
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height
            With ctxItem
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

    Private Sub ctxItem_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItem.Opening
        ' Checked each time the menu opens, so the status submenu follows the current right.
        mnuStatus.Enabled = pos.Rights.GetRight("wh_check_status") = "True"

    End Sub
End Class
