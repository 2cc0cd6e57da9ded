''' <summary>
''' Modal card picker. Pressing the search button, or Enter in the search box, runs the embedded
''' selector's search. Choosing a card stores a new Cards for that ID, sets the OK result and closes
''' the form. SelectCard shows the dialog over the primary window and returns that card, or Nothing
''' if it was cancelled.
''' </summary>
Public Class frmCardSelect
    Private c_selected As Cards


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Me.CardSelect1.DoSearch(Me.txtSearch.Text)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Public Function SelectCard() As Cards
        If Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub CardSelect1_CardSelected(sender As Object, cardid As Integer) Handles CardSelect1.CardSelected
        c_selected = New Cards(cardid, Nothing)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
