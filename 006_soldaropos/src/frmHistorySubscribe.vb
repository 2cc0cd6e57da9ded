''' <summary>
''' A form whose only shown behaviour is closing itself when btnClose is clicked.
''' </summary>
Public Class frmHistorySubscribe

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
