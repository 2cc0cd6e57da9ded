' Shows a modal dialog that edits a role group: Edit keeps the group, copies its title and flags
' into the controls, and reports whether the dialog ended with OK, while the OK button copies them
' back and saves.
Imports lordetra.ui
Imports soldaro.services

Public Class frmRoleGroup
    Private c_g As ManagerRolesGroups

    Public Function Edit(ByVal g As ManagerRolesGroups) As Boolean
        c_g = g
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        TextServices.AddTextServices(txtTitle)
        With c_g
            txtTitle.Text = .Title
            chkActive.Checked = .Active
            chkSystem.Checked = .System
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_g
            .Title = txtTitle.Text.Trim()
            .Active = chkActive.Checked
            .System = chkSystem.Checked
            ' The group's fields are already changed before Save runs, so on failure they stay
            ' changed and the dialog stays open with an error.
            If .Save() Then
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
