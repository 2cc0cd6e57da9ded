''' <summary>
''' The time sheet: one row per employee in reach (tabel_scope), one column per day of the chosen
''' month with the hours of the day's undiscarded marks; a double click opens the day's marks.
''' </summary>
Public Class frmTabel
    Public Function ShowTabel() As Boolean
        ' The month starts on the 1st; the table loads before Show, so a failed query returns
        ' False without opening a window.
        dtMonth.Value = New Date(Today.Year, Today.Month, 1)
        If Not LoadTabel() Then Return False
        Show()
        Return True
    End Function

    Private Function LoadTabel() As Boolean
        Dim m = dtMonth.Value, days = Date.DaysInMonth(m.Year, m.Month)
        Dim scope = "", id = 0
        ' tabel_scope "dev" limits rows to the current user's division and "shop" to divisions on
        ' the current warehouse; with other values @p2 goes unused and every worker is listed.
        Select Case Rights.GetRight("tabel_scope")
            Case "dev" : scope = " and mngOtdel = @p2" : id = ManagersService.CurrentManager.Otdel
            Case "shop" : scope = " and otdWarehouse = @p2" : id = shop.DevisionServices.CurrentDevision.Warehouse
        End Select
        ' The left join keeps workers with no marks as one row with a NULL day; discarded marks
        ' add 0 seconds, so a day with only discarded marks shows 0.
        Dim r = PublicData.Session.QueryReader("select mngID, mngFullName, day(wtaDate) d, sum(case when wtaDiscarded = 0 then wtaDurationSec else 0 end) sec from [dbo].[Managers]" &
            " inner join [dbo].[Devision] on otdID = mngOtdel left outer join [dbo].[TabelAttendant] on wtaManager = mngID and wtaDate between @p0 and @p1" &
            " where mngIsWorker = 1" & scope & " group by mngID, mngFullName, day(wtaDate) order by mngFullName", m, m.AddDays(days - 1), id)
        If r Is Nothing Then Return False
        grdItems.Rows.Clear()
        ' Column 0 holds the name and columns 1 to days the days, so a column index equals its day
        ' of the month.
        grdItems.ColumnCount = days + 1
        For d = 1 To days
            grdItems.Columns(d).HeaderText = CStr(d)
            grdItems.Columns(d).Width = 36
        Next
        Dim row As DataGridViewRow = Nothing
        While r.Read
            ' The rows come ordered by name, so one worker's days arrive together, and a new grid
            ' row starts whenever the ID changes.
            If row Is Nothing OrElse row.Tag <> CInt(r("mngID")) Then
                row = grdItems.Rows(grdItems.Rows.Add(CStr(r("mngFullName"))))
                row.Tag = CInt(r("mngID"))
            End If
            ' Seconds become hours rounded to one decimal, e.g. 27000 s gives 7.5; a worker
            ' without marks keeps empty day cells.
            If Not IsDBNull(r("d")) AndAlso Not IsDBNull(r("sec")) Then row.Cells(CInt(r("d"))).Value = Math.Round(CDbl(r("sec")) / 3600, 1)
        End While
        r.Close()
        Return True
    End Function

    Private Sub dtMonth_ValueChanged(sender As Object, e As EventArgs) Handles dtMonth.ValueChanged
        ' The Visible check skips a reload when ShowTabel sets the month before the form is shown,
        ' since ShowTabel loads the table itself.
        If Visible Then LoadTabel()
    End Sub

    Private Sub grdItems_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellDoubleClick
        ' Clicks on the header row or the name column are ignored; the column index is the day.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 1 Then Return
        Dim m = dtMonth.Value
        Dim f As New frmTabelManagerDay
        f.ShowJournal(New pos.Manager(CInt(grdItems.Rows(e.RowIndex).Tag), Nothing), New Date(m.Year, m.Month, e.ColumnIndex))
        ' The table reloads afterwards so changes made in the day's marks show.
        LoadTabel()
    End Sub
End Class
