''' <summary>
''' Form whose only shown behavior is closing itself when its close button is clicked.
''' </summary>
Public Class frmInboundCheck
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub itmOver_SortDirectionChanged(sender As Object, e As EventArgs) Handles itmOver.SortDirectionChanged

    End Sub
End Class
