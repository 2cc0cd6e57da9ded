''' <summary>Shown over the main window while the connection to the server is being restored.</summary>
Public Class frmConnectionRecovery
    Public Sub SetAttempt(attempt As Integer)
        lblAttempt.Text = "Попытка восстановления соединения: " & attempt
        Application.DoEvents()
    End Sub
End Class
