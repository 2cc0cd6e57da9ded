''' <summary>
''' Form whose only shown behaviour is closing itself when btnClose is clicked.
''' </summary>
Public Class frmDiagnosticsHistory

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
