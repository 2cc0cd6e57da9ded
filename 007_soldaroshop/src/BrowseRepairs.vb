''' <summary>
''' Form whose only shown behaviour is closing itself from its close button.
''' </summary>
Public Class BrowseRepairs

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
