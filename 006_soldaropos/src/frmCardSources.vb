''' <summary>
''' A form whose refresh button reruns a query through the shared program session and steps through
''' every returned row, and whose close button closes it.
''' </summary>
Public Class frmCardSources
    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub LoadItems()
        Dim rs As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from 1", False, Nothing)
        While rs.Read
        End While

        rs.Close()
    End Sub

    Private Sub BtnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        ' Each click runs the query again from the start.
        Me.LoadItems()
    End Sub
End Class
