''' <summary>The dictionary of employee roles (DevisionManagersRoles): add and edit.</summary>
Public Class frmRoles
    ''' <summary>
    ''' Runs on Load and again after each successful add or edit, rebuilding the whole list from the
    ''' table in title order.
    ''' </summary>
    Private Sub LoadItems() Handles Me.Load
        lstItems.Items.Clear()
        Dim r = Program.Session.ExecuteReader("select * from [dbo].[DevisionManagersRoles] order by [dmrTitle]", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            lstItems.Items.Add(New DevisionManagersRoles(r))
        End While
        r.Close()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' A role with id 0 is a new one; the list reloads only when Edit reports that it was
        ' saved.
        If New DevisionManagersRoles(0).Edit() Then LoadItems()
    End Sub

    Private Sub lstItems_DoubleClick(sender As Object, e As EventArgs) Handles lstItems.DoubleClick
        Dim role = TryCast(lstItems.SelectedItem, DevisionManagersRoles)
        ' A double-click on empty space gives no role, so nothing happens.
        If role IsNot Nothing AndAlso role.Edit() Then LoadItems()
    End Sub
End Class
