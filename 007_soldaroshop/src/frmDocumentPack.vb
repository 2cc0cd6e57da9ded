''' <summary>
''' Form whose only shown behavior is closing itself when its close button is clicked.
''' </summary>
Public Class frmDocumentPack

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
