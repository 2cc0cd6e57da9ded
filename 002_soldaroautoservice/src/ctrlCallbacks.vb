' A user control that lists the callback entries for the car of one work order and lets the user
' settle them. SetNaryad must be called first: it takes the order's car VIN and order ID into the
' row filter, then loads the grid from dbo.callback_PerCar. The button and menu handlers write
' status changes back to CarCallbackEntry and then call LoadItems again. c_nar and c_filter are
' shared by every handler. RecomendCountChanged is raised when the number of loaded rows changes.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui
Imports System.Collections.Specialized
Imports soldaro.store
Imports System.ComponentModel

Public Class ctrlCallbacks

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

#Region " Variables "
    Private WithEvents c_nar As WorkNaryad
    ''' <summary>
    ''' Three filter parts: index 0 matches the car VIN, index 1 keeps entries with no close date,
    ''' and index 2 matches this order. SetNaryad fills indexes 0 and 2; index 1 is never changed
    ''' here.
    ''' </summary>
    Private c_filter As String() = {"", "[ccbeClosed] is null", ""}
    ''' <summary>
    ''' Row count from the previous load. LoadItems compares against it so the count event fires
    ''' only on a change.
    ''' </summary>
    Private c_lastcount As Integer = 0
#End Region

#Region " Properties "
#End Region

    ''' <summary>
    ''' Both buttons start disabled. Each is enabled only for a Kuzovnoy order that is not yet
    ''' completed, and only when its own right reads "True".
    ''' </summary>
    Private Sub RefreshLock()
        btnInCurrent.Enabled = False
        btnOther.Enabled = False

        If c_nar.Type = WorkTypes.Kuzovnoy Then
            If c_nar.Completed = Nothing Then
                btnInCurrent.Enabled = Rights.GetRight("callb_close1") = "True"
                btnOther.Enabled = Rights.GetRight("callb_close2") = "True"
            End If
        End If
    End Sub

    Public Sub SetNaryad(n As WorkNaryad)
        c_nar = n
        ' The warning label shows for any order type other than Kuzovnoy.
        lblWarn.Visible = Not (c_nar.Type = WorkTypes.Kuzovnoy)

        If c_nar.Car > 0 Then
            Dim c As New Cars(c_nar.Car, Nothing)

            ' An empty VIN leaves the filter as it was. The control is still enabled, but it does
            ' not reload.
            If c.VIN <> "" Then
                ' Single quotes in the VIN are doubled so the SQL literal stays intact. For
                ' example, O'K becomes 'O''K'.
                c_filter(0) = String.Format("[ccbeVIN] = '{0}'", c.VIN.Replace("'", "''"))
                ' Matches entries not yet attached to any order, plus those attached to this one.
                c_filter(2) = String.Format("(ccbeNaryad is null or ccbeNaryad = {0})", c_nar.ID)

                RefreshLock()
                LoadItems()
            End If

            Enabled = True
        Else
            Enabled = False
        End If
    End Sub

    Public Sub LoadItems()
        ' Nothing is queried until SetNaryad has filled both the VIN and order parts.
        If c_filter(0) = "" Or c_filter(2) = "" Then Return

        Dim r As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from dbo.callback_PerCar {0} order by ccbDocDate", mdlSQL.GetFilter(c_filter)), False, Nothing)
        Dim itm As Xceed.Grid.DataRow
        Dim tmpItem As Xceed.Grid.Cell

        ' The Finally block closes the reader and ends grid initialisation, even when a cast
        ' inside the loop throws.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()

        While r.Read()
            itm = grdItems.DataRows.AddNew

            With itm
                ' The row Tag holds the entry ID, which GetSelected and the update statements use.
                ' The itmID cell Tag holds the GUID that OpenDoc reads.
                .Tag = r("ccbeID")

                tmpItem = .Cells.Item("itmID")
                tmpItem.Value = CInt(r("ccbeID"))
                tmpItem.Tag = r("ccbGUID")
                tmpItem = Nothing

                .Cells.Item("itmCreated").Value = CDate(r("ccbDocDate"))
                .Cells.Item("itmDesc").Value = CStr(r("ccbDescription"))
                .Cells.Item("itmComment").Value = CStr(r("ccbTitle"))

                ' Notify type 1 shows "SMS". Any other non-null value shows the phone text.
                If Not IsDBNull(r("ccbeNotifyType")) Then .Cells.Item("itmNotified").Value = If(r("ccbeNotifyType") = 1, "SMS", "Телефон")
                If Not IsDBNull(r("ccbeNotifyDate")) Then .Cells.Item("itmNotifyDate").Value = CDate(r("ccbeNotifyDate"))

                ' Default status. An entry with an order is shown as in progress in that order, or
                ' as done and greyed out once closed. A closed entry without an order gets the
                ' other-dealer status, a grey colour and the blue icon.
                .Cells.Item("itmStatus").Value = "Не обработано"

                If Not IsDBNull(r("ccbeNaryad")) Then
                    If IsDBNull(r("ccbeClosed")) Then
                        .Cells.Item("itmStatus").Value = "Обрабатывается в " & r("ccbeNaryad")
                    Else
                        .Cells.Item("itmStatus").Value = "Обработано в " & r("ccbeNaryad")
                        .ForeColor = Color.Gray
                    End If

                    .Cells.Item("itmAcc").Value = My.Resources.bullet_valid_cent
                ElseIf Not IsDBNull(r("ccbeClosed")) Then
                    .Cells.Item("itmStatus").Value = "Устранено другим дилером"
                    .ForeColor = Color.Gray
                    .Cells.Item("itmAcc").Value = My.Resources.bullet_valid_blue
                End If

                .EndEdit()
            End With
        End While

        Finally
            r.Close()

            grdItems.EndInit()
        End Try

        ' A reload that returns the same count, for example 3 then 3 again, raises nothing.
        If c_lastcount <> grdItems.DataRows.Count Then
            c_lastcount = grdItems.DataRows.Count
            RaiseEvent RecomendCountChanged()
        End If
    End Sub

    ReadOnly Property RecomendsCount As Integer
        Get
            Return c_lastcount
        End Get
    End Property
    Event RecomendCountChanged()

    ''' <summary>
    ''' A menu item with Tag 1 only attaches the selected entries to the current order. Any other
    ''' tag closes them, recording the SQL login, the current time and the tag value as the close
    ''' type. Items without a tag do nothing.
    ''' </summary>
    Private Sub mnuClose_DropDownItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If e.ClickedItem.Tag Is Nothing Then Exit Sub

        If e.ClickedItem.Tag = 1 Then
            Dim sql As String = ""

            For Each row In grdItems.SelectedRows
                If TypeOf row Is Xceed.Grid.DataRow Then sql &= If(sql = "", "", ",") & row.tag
            Next

            If sql <> "" Then
                If UI.Question("Вы действительно хотите закрыть выбранные предписания?", Nothing) Then
                    PublicData.Session.Execute(String.Format("update [dbo].[CarCallbackEntry] set [ccbeNaryad] = {0} where [ccbeID] in ({1})", c_nar.ID, sql), False, Nothing)

                    ' Success is judged by the session's LastException. When it is set, the grid
                    ' is not reloaded.
                    If PublicData.Session.LastException Is Nothing Then
                        LoadItems()
                    Else
                        lordetra.ui.UI.Error(PublicData.Session.LastException, Nothing)
                    End If
                End If
            End If
        Else
            Dim sql As String = ""

            For Each row In grdItems.SelectedRows
                If TypeOf row Is Xceed.Grid.DataRow Then sql &= If(sql = "", "", ",") & row.tag
            Next

            If sql <> "" Then
                If UI.Question("Вы действительно хотите закрыть выбранные предписания?", Nothing) Then
                    PublicData.Session.Execute("update [dbo].[CarCallbackEntry] set [ccbeCloser] = suser_sname(), [ccbeClosed] = getdate(), [ccbeCloseType] = " & e.ClickedItem.Tag & " where [ccbeID] in (" & sql & ")", False, Nothing)

                    If PublicData.Session.LastException Is Nothing Then
                        LoadItems()
                    Else
                        UI.Error(PublicData.Session.LastException, Nothing)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub c_nar_NaryadClosed(n As WorkNaryad) Handles c_nar.NaryadClosed
        ' Recomputed after the order closes. Here btnOther depends only on its right, unlike in
        ' RefreshLock.
        btnInCurrent.Enabled = c_nar.Type = WorkTypes.Kuzovnoy And c_nar.Completed = Nothing

        If btnInCurrent.Enabled Then
            btnInCurrent.Enabled = Rights.GetRight("callb_close1") = "True"
        End If

        btnOther.Enabled = Rights.GetRight("callb_close2") = "True"
    End Sub

    ''' <summary>
    ''' Builds a comma-separated ID list from the selected rows' Tags. IDs 5 and 9 give "5,9", and
    ''' no selection gives "".
    ''' </summary>
    Private Function GetSelected() As String
        Dim sql As String = ""

        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            sql &= If(sql = "", "", ",") & r.Tag
        Next

        Return sql
    End Function

    Private Sub OpenDoc(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim o = CType(sender.ParentRow, Xceed.Grid.DataRow).Cells("itmID").Tag
        ' A row without a stored GUID falls back to the empty Guid.
        Dim g As Guid = If(o Is Nothing, New Guid, CType(o, Guid))
        Dim f As New FileContainer(g, FileContainer.FileTypes.Callback)

        f.OpenReadOnly()
    End Sub

    Private Sub ShowContext(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column16.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim r As Point = Windows.Forms.Cursor.Position

            ' Shifts the menu so its top sits at the bottom edge of the row. For example, cursor Y
            ' 400, e.Y 5 and row height 20 give 415.
            r.Y -= e.Y - sender.ParentRow.Height

            With ctxItem
                ' The clicked cell is kept in the menu Tag.
                .Tag = sender
                .Show(r)
            End With
        End If
    End Sub

    Private Sub btnInCurrent_Click(sender As System.Object, e As System.EventArgs) Handles btnInCurrent.Click
        If GetSelected() = "" Then Exit Sub
        ' Re-reads only the selected entries that are still open and unattached, so rows already
        ' handled elsewhere are skipped.
        Dim recomends As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[CarCallbackEntry] where ccbeID in ({0}) and [ccbeClosed] is null and [ccbeNaryad] is null", GetSelected()), False, Nothing)
        Dim collection As New List(Of CarCallbackEntry)

        While recomends.Read()
            collection.Add(New CarCallbackEntry(recomends))
        End While

        recomends.Close()

        Dim sql As New StringCollection
        Dim cal_sql As String = ""

        For Each c As CarCallbackEntry In collection
            Dim docdta As New CarCallbacks(c.Callback, Nothing)

            ' An entry without a car takes this order's car and is saved.
            If c.Car = 0 Then
                c.Car = c_nar.Car
                sql.Add(c.SaveSQL())
            End If

            ' Each entry gets a new locked request on this order, linked by the entry GUID. Its
            ' memo carries the source document's number, date and description.
            Dim r As New WorkNaryadRequests(0, Nothing)

            With r
                .Link = c.GUID
                .Locked = True
                .Master = c_nar.Manager
                .Memo = String.Format("Выполнение придписания №{0} от {1}: {2}", docdta.DocNumber, docdta.DocDate.ToShortDateString, docdta.Description)
                .NaryadID = c_nar.ID
                sql.Add(.SaveSQL())
            End With

            cal_sql &= If(cal_sql = "", "", ",") & c.ID
        Next

        If cal_sql <> "" Then
            ' A single update attaches all processed entries to the order. It runs in the same
            ' batch as the saves above.
            sql.Add(String.Format("update [dbo].[CarCallbackEntry] set [ccbeNaryad] = {0} where ccbeID in ({1})", c_nar.ID, cal_sql))
        End If

        ' The whole statement collection goes through one ExecuteCollection call. The grid reloads
        ' only when that call reports success.
        If PublicData.Session.ExecuteCollection(sql, False) Then
            LoadItems()
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub btnNotFound_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub btnOther_Click(sender As System.Object, e As System.EventArgs) Handles btnOther.Click
        If GetSelected() = "" Then Exit Sub
        Dim sql As New StringCollection

        ' Detaches the selected still-open entries from any order, stamps the closer and close
        ' time, and sets the other-dealer comment. Only the ID list fills the {1} slot.
        sql.Add(String.Format("update [dbo].[CarCallbackEntry] set [ccbeNaryad] = null, [ccbeCloser] = suser_sname(), [ccbeClosed] = getdate(), [ccbeCloseComment] = 'Устранено другим дилером' where ccbeID in ({1}) and [ccbeClosed] is null", c_nar.ID, GetSelected()))

        If PublicData.Session.ExecuteCollection(sql, False) Then
            LoadItems()
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub ctxItem_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItem.Opening
        ' The button state is rechecked each time the menu opens, so it reflects the order as it
        ' is at that moment.
        RefreshLock()
    End Sub
End Class
