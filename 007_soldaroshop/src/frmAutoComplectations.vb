''' <summary>
''' Form whose only code closes it from its Close button.
''' </summary>
Public Class frmAutoComplectations

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
