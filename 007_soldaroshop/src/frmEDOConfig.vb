''' <summary>
''' Opens a modal dialog over the program's primary window showing the contract's firm name, and
''' reports whether the dialog closed with OK.
''' </summary>
Public Class frmEDOConfig
    Private c_cont As Contract

    Friend Function Config(cont As Contract) As Boolean
        c_cont = cont
        LoadInfo()
        Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        Dim ors As New soldaro.shop.OrganisationRS(c_cont.RS, Nothing)
        Dim org As New soldaro.shop.Organisation(ors.Firm, Nothing)
        lblFirm.Text = org.Name
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
    End Sub
End Class
