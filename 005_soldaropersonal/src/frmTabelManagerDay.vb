''' <summary>
''' Форма просмотра отметок рабочего времени менеджера компани
''' (в табеле присутствия)
''' </summary>
Public Class frmTabelManagerDay
    ''' <summary>
    ''' Manager and day set by ShowJournal; LoadItems filters by them and btnAdd uses them to
    ''' prefill new marks.
    ''' </summary>
    Private c_man As pos.Manager
    Private c_date As Date

    ''' <summary>
    ''' Просмотр отметок рабочего времени за дату
    ''' </summary>
    ''' <param name="man">Manager.</param>
    ''' <param name="jdate">Дата.</param>
    Public Sub ShowJournal(ByVal man As pos.Manager, ByVal jdate As Date)
        ' Add and delete buttons appear only when the right's value is exactly the string "True";
        ' EditTime checks the same right before opening the editor.
        btnDelete.Visible = pos.Rights.GetRight("table_editattdata") = "True"
        btnAdd.Visible = pos.Rights.GetRight("table_editattdata") = "True"
        c_man = man
        c_date = jdate
        ' Rows are loaded before ShowDialog, so the form opens already filled; ShowDialog blocks
        ' until the form closes.
        LoadItems()
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Загрузка списка отметок.
    ''' </summary>
    Private Sub LoadItems()
        ' Selects the manager's marks for the day, comparing the date as a short date string, and
        ' left joins the device so marks without a device still appear, earliest time in first.
        Dim reader As services.SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[TabelAttendant] " & vbNewLine & _
                    " left outer join  [dbo].[TabelDevice] on [tdvID] = [wtaDeviceID]" & vbNewLine & _
                    "where [wtaManager] = " & c_man.ID & " and [wtaDate] = '" & c_date.ToShortDateString & "' " & _
                    "order by [wtaDateIn]", False, Nothing)
        ' Rows are cleared first so Refresh and reloads after edits don't duplicate marks.
        grdItems.DataRows.Clear()
        Do While reader.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The row tag keeps the record ID; delete, both edit handlers and the TabelAttendant
            ' editor identify the record through it.
            row.Tag = CType(reader.Item("wtaID"), Integer)
            row.Cells("itmTimeIn").Value = CType(reader.Item("wtaDateIn"), Date)
            If Not IsDBNull(reader.Item("wtaDateOut")) Then
                row.Cells("itmOut").Value = CType(reader.Item("wtaDateOut"), Date)
                ' Duration is shown in hours to one decimal, e.g. 5430 seconds gives 1.508 and
                ' shows 1.5, while 6300 seconds gives 1.75 and rounds away from zero to 1.8.
                row.Cells("itmDuration").Value = CType(Math.Round(reader.Item("wtaDurationSec") / 3600, 1, MidpointRounding.AwayFromZero), Double)
            Else
                ' A mark with no exit time is still open, so it is highlighted and gets no
                ' duration.
                row.BackColor = Color.Khaki
            End If
            ' Discarded marks keep their exit time but lose the displayed duration, so they show
            ' no worked hours.
            If CType(reader.Item("wtaDiscarded"), Boolean) Then
                row.Cells("itmNull").Value = True
                row.Cells("itmNullDesc").Value = CType(reader.Item("wtaDiscardDescription"), String)
                row.Cells("itmDuration").Value = Nothing
            Else
                row.Cells("itmNull").Value = False
            End If
            If Not IsDBNull(reader.Item("tdvTitle")) Then
                row.Cells("itmDevice").Value = CType(reader.Item("tdvTitle"), String)
            End If
            ' EndEdit commits the new row after all its cells are filled.
            row.EndEdit()
        Loop
        reader.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim sql As String = ""
        ' Builds a comma-separated ID list from the selected rows' tags, e.g. tags 12 and 15 give
        ' "12,15" for the IN clause.
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            sql = sql & (If(sql = "", "", ",") & row.Tag)
        Next
        ' With nothing selected no query is sent.
        If sql = "" Then Exit Sub
        PublicData.Session.Execute("delete from [dbo].[TabelAttendant] where [wtaID] in (" & sql & ")", False, Nothing)
        ' Success is judged by Session.LastException; on success the grid reloads, otherwise the
        ' message is shown and the rows stay.
        If PublicData.Session.LastException Is Nothing Then
            LoadItems()
        Else
            taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' When the exit time cell edit is committed, writes the exit time string, exit date, TimeSpan
    ''' duration and seconds, measured from the row's time in; e.g. 09:00 to 17:30 gives 30600
    ''' seconds, shown as 8.5.
    ''' </summary>
    Private Sub EditOutTime(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column11.EditLeft
        If e.Commited Then
            Dim svalue As String = CType(sender.Value, Date).ToShortTimeString
            Dim sql As New services.SQL.classSQLCollection
            Dim sec As Integer = 0
            With sql
                If Not sender.Value Is Nothing Then
                    .Add("[wtaTimeOut]", svalue, False)
                    .Add("[wtaDateOut]", CType(sender.Value, Date), False)
                    sec = CInt(DateDiff(DateInterval.Second, CType(sender.ParentRow.Cells("itmTimeIn").Value, Date), CType(sender.Value, Date)))
                    .Add("[wtaDuration]", New TimeSpan(0, 0, sec), False)
                    .Add("[wtaDurationSec]", sec, False)
                Else
                    ' A cleared exit time clears all four columns, which turns the mark back into
                    ' an open one.
                    .Add("[wtaTimeOut]", Nothing, False)
                    .Add("[wtaDateOut]", Nothing, False)
                    .Add("[wtaDuration]", Nothing, False)
                    .Add("[wtaDurationSec]", Nothing, False)
                End If
            End With
            PublicData.Session.Execute("update [dbo].[TabelAttendant] " & sql.UpdateData() & " where [wtaID] = " & sender.ParentRow.Tag, False, Nothing)
            If Not PublicData.Session.LastException Is Nothing Then
                taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
            ElseIf sender.Value Is Nothing OrElse CType(sender.ParentRow.Cells("itmNull").Value, Boolean) Then
                sender.ParentRow.Cells("itmDuration").Value = Nothing
            Else
                sender.ParentRow.Cells("itmDuration").Value = CType(Math.Round(sec / 3600, 1, MidpointRounding.AwayFromZero), Double)
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub EditEnter(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column1.EditLeft
        If e.Commited Then
            ' On a committed time-in edit, writes the time string and date in; duration columns
            ' are rewritten only when the row already has an exit time, otherwise left as stored.
            Dim svalue As String = CType(sender.Value, Date).ToShortTimeString
            Dim sql As New services.SQL.classSQLCollection
            With sql
                .Add("[wtaTimeIn]", svalue, False)
                .Add("[wtaDateIn]", CType(sender.Value, Date), False)
                If Not sender.ParentRow.Cells("itmOut").Value Is Nothing Then
                    Dim sec As Integer = CInt(DateDiff(DateInterval.Second, CType(sender.Value, Date), CType(sender.ParentRow.Cells("itmOut").Value, Date)))
                    .Add("[wtaDuration]", New TimeSpan(0, 0, sec), False)
                    .Add("[wtaDurationSec]", sec, False)
                End If
            End With
            PublicData.Session.Execute("update [dbo].[TabelAttendant] " & sql.UpdateData() & " where [wtaID] = " & sender.ParentRow.Tag, False, Nothing)
            If Not PublicData.Session.LastException Is Nothing Then
                taa.ui.UI.Error(PublicData.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub EditTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
                                                                                      celldataRowTemplate1Column11.DoubleClick, _
                                                                                      celldataRowTemplate1Column12.DoubleClick, _
                                                                                      celldataRowTemplate1Column13.DoubleClick, _
                                                                                      celldataRowTemplate1Column14.DoubleClick, _
                                                                                      celldataRowTemplate1Column15.DoubleClick
        If pos.Rights.GetRight("table_editattdata") <> "True" Then Exit Sub
        ' Opens the full editor for the row's record ID when the user has the edit right, and
        ' reloads the day only if Edit returns True.
        If New TabelAttendant(CType(sender.ParentRow.Tag, Integer), Nothing).Edit() Then LoadItems()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' ID 0 creates a new record, prefilled with the manager, division and the journal day,
        ' with time in set to that date.
        Dim w As New TabelAttendant(0, Nothing)
        With w
            .Manager = c_man.ID
            .Devision = c_man.Otdel
            .Date = c_date
            .DateIn = c_date
        End With
        ' The grid reloads only when the editor reports the record was saved.
        If w.Edit() Then LoadItems()
    End Sub
End Class
