''' <summary>The kinds of payroll corrections: add, and edit on double click.</summary>
Public Class frmCorrectTypes
    Private Sub LoadItems()
        lstItems.Items.Clear()
        ' Each row is turned into a FinanceZPCorrectType straight from the reader, sorted by
        ' title.
        Dim r = PublicData.Session.ExecuteReader("select * from [dbo].[FinanceZPCorrectType] order by [zpctTitle]", False, Nothing)
        While r.Read
            lstItems.Items.Add(New FinanceZPCorrectType(r))
        End While
        r.Close()
    End Sub

    Private Sub frmCorrectTypes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' ID 0 makes a new type; the list reloads only when Edit reports a save.
        If New FinanceZPCorrectType(0).Edit() Then LoadItems()
    End Sub

    Private Sub lstItems_DoubleClick(sender As Object, e As EventArgs) Handles lstItems.DoubleClick
        ' After a successful edit the list reloads, so changed titles and active flags show.
        If lstItems.SelectedItem IsNot Nothing AndAlso lstItems.SelectedItem.Edit() Then LoadItems()
    End Sub

    Private Sub lstItems_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstItems.Format
        ' Inactive types stay in the list with a marker; active ones keep their default text.
        If Not e.ListItem.Active Then e.Value = e.ListItem.Title & " (не используется)"
    End Sub
End Class
