''' <summary>
''' Its only behavior is closing itself when the close button is clicked.
''' </summary>
Public Class frmQueueDirectLoading

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
End Class
