''' <summary>The holiday calendar (CalendarHolidays): days are added and removed by those with the calend_edit right.</summary>
Public Class frmWorkCalendar
    Private Sub LoadItems() Handles Me.Load
        lstItems.Items.Clear()
        Dim r = Program.Session.ExecuteReader("select [hldDate] from [dbo].[CalendarHolidays] order by [hldDate] desc", False, Nothing)
        If r IsNot Nothing Then
            While r.Read
                ' Dates are shown newest first as short date strings; btnDelete turns the selected
                ' string back into a date with CDate.
                lstItems.Items.Add(CDate(r("hldDate")).ToShortDateString)
            End While
            r.Close()
        End If
        ' Both buttons are enabled only when the right's value is exactly the string "True".
        Dim can = Rights.GetRight("calend_edit") = "True"
        btnAdd.Enabled = can : btnDelete.Enabled = can
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Only the date part of the picker is stored, so the time of day never enters the table.
        Program.Session.QueryExecute("insert into [dbo].[CalendarHolidays] ([hldDate]) values (@p0)", calDate.Value.Date)
        ' A failed insert is reported, but the list is reloaded either way.
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException, Nothing)
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If lstItems.SelectedItem Is Nothing Then Return
        ' The displayed string is converted back with CDate, so it must parse under the same
        ' culture that produced it.
        Program.Session.QueryExecute("delete from [dbo].[CalendarHolidays] where [hldDate] = @p0", CDate(lstItems.SelectedItem))
        LoadItems()
    End Sub
End Class
