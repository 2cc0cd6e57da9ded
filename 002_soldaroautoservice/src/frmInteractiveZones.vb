''' <summary>
''' Form whose only handler closes it when btnClose is clicked.
''' </summary>
Public Class frmInteractiveZones

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
