Public Class frmWorkLink
    ''' <summary>
    ''' событие при закрытии формы
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' ControlBox is off, so this button is the visible way to close.
        Me.Close()
    End Sub
End Class
