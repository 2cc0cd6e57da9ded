''' <summary>Picks a service schedule (WorkReglament) for a car modification.</summary>
Public Class frmCarReglamentSelect
    ''' <summary>
    ''' Lists only schedules with wrgActive = 1, sorted by title, and returns Nothing when the
    ''' dialog closes without OK.
    ''' </summary>
    Public Function SelectReglament() As WorkReglament
        Dim r = Program.Session.ExecuteReader("select * from [dbo].[WorkReglament] where [wrgActive] = 1 order by [wrgTitle]", False, Nothing)
        If r IsNot Nothing Then
            While r.Read
                lstItems.Items.Add(New WorkReglament(r))
            End While
            r.Close()
        End If
        lstItems.DisplayMember = "Title"
        ' Cancelling or closing the window yields Nothing; OK is only reachable through Accept,
        ' which requires a selected item.
        If ShowDialog(Program.PrimaryWindow) <> DialogResult.OK Then Return Nothing
        Return TryCast(lstItems.SelectedItem, WorkReglament)
    End Function

    ''' <summary>
    ''' Shared by the button and the list's double-click; with no selection the dialog stays open.
    ''' </summary>
    Private Sub Accept(sender As Object, e As EventArgs) Handles btnOK.Click, lstItems.DoubleClick
        If lstItems.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub
End Class
