' A form whose close button shuts the window by calling Close on the form itself.
Imports lordetra.ui

Public Class frmAutoDops

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    End Sub

    Private Sub LoadItems()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
