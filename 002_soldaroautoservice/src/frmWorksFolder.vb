' Modal dialog for editing a WorksFolders record. Edit stores the folder, fills the controls from
' it and shows the form. The OK button copies the values back and saves them. On that path,
' DialogResult becomes OK only after a successful save.
Imports taa.ui

Public Class frmWorksFolder

    Private c_folder As WorksFolders

    Public Function Edit(ByVal f As WorksFolders) As Boolean
        c_folder = f
        LoadInfo()
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        txtTitle.Text = c_folder.Title
        chkActive.Checked = c_folder.Active
        chkWeb.Checked = c_folder.Web
        txtIcon.Text = c_folder.Icon

        If c_folder.IsNew Then
            ' A new folder is placed after its siblings: max position under the same parent plus
            ' one, so positions 1–3 give 4 and no siblings give 1. Parent 0 is matched as a null
            ' parent.
            numPos.Value = PublicData.Session.ExecuteScalar( _
             String.Format("select isnull(max([wmfPosition]), 0) + 1 from [dbo].[WorksFolders] where [mwfParent] {0}", _
             If(c_folder.Parent = 0, "is null", String.Format(" = {0}", c_folder.Parent))), False, Nothing)
        Else
            numPos.Value = c_folder.Position
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only title is rejected before any folder field is changed.
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Укажите наименование категории", Nothing)
            txtTitle.Focus()
            Return
        End If

        With c_folder
            .Title = txtTitle.Text
            .Active = chkActive.Checked
            .Web = chkWeb.Checked
            .Icon = txtIcon.Text
            .Position = numPos.Value
        End With

        ' If the save fails, the fields are already assigned and the form stays open so the user
        ' can retry.
        If c_folder.Save(Nothing) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            UI.Error("Ошибка при сохранении", Nothing)
        End If

    End Sub

End Class
