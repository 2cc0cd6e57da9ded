''' <summary>
''' Edits a work post (bay) of a division.
''' </summary>
Public Class frmWorkPost
    Private c_post As WorkPost

    Public Function Edit(post As WorkPost) As Boolean
        c_post = post
        txtTitle.Text = post.Title
        ' Lists every post type and preselects the one whose ID equals post.Type. If none matches,
        ' nothing is selected, and btnOK then refuses until a type is picked.
        For Each t As PostType In PostType.PostTypes
            cmbType.Items.Add(t)
            If t.ID = post.Type Then cmbType.SelectedItem = t
        Next
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" OrElse cmbType.SelectedItem Is Nothing Then
            taa.ui.UI.Warning("Укажите наименование и тип поста", Nothing)
            Return
        End If
        c_post.Title = txtTitle.Text.Trim
        ' Only the type's ID is stored on the post.
        c_post.Type = CType(cmbType.SelectedItem, PostType).ID
        ' If Save fails, the post already holds the new title and type while the dialog stays
        ' open.
        If c_post.Save(Nothing) Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
