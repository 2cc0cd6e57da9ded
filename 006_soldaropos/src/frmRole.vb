''' <summary>Edits one employee role: its title and description.</summary>
Public Class frmRole
    Private c_role As DevisionManagersRoles

    ''' <summary>
    ''' The form is filled from the role, and True comes back only after btnOK saved it.
    ''' </summary>
    Public Function Edit(role As DevisionManagersRoles) As Boolean
        c_role = role
        txtTitle.Text = role.Title
        txtDescription.Text = role.Description
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' An empty title is refused; the title is stored trimmed and the description as typed.
        If txtTitle.Text.Trim = "" Then UI.Warning("Не указано наименование роли", Nothing) : Return
        c_role.Title = txtTitle.Text.Trim
        c_role.Description = txtDescription.Text
        ' When saving fails the error is shown and the dialog stays open for another try.
        If c_role.Save() Then DialogResult = DialogResult.OK Else UI.Error(Program.Session.LastException, Nothing)
    End Sub
End Class
