''' <summary>
''' Modal dialog that edits the title, active and web flags and comment of a WorkReglamentPacks
''' object and saves it on OK; its GUID and Reglament are left untouched.
''' </summary>
Public Class frmWorkReglamentPack
    Private c_p As WorkReglamentPacks

    Public Function Edit(ByVal p As WorkReglamentPacks) As Boolean
        Me.c_p = p
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With Me.c_p
            Me.txtName.Text = .Title
            Me.chkActive.Checked = .Active
            Me.chkWeb.Checked = .Web
            Me.txtComment.Text = .Comment
        End With
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        With Me.c_p
            .Title = Me.txtName.Text
            .Active = Me.chkActive.Checked
            .Web = Me.chkWeb.Checked
            .Comment = Me.txtComment.Text
            ' The dialog closes with OK only after a successful save; on failure the session's
            ' last error is shown and the form stays open.
            If .Save() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub

End Class
