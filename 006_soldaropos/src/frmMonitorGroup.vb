' Modal editor for a monitor group's title and active flag, where Edit returns True only when OK
' ended in a successful save.
Imports soldaro.services
Imports taa.ui

Public Class frmMonitorGroup

    Private c_group As MonitorsGroups

    Public Function Edit(g As MonitorsGroups) As Boolean
        c_group = g
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        TextServices.AddTextServices(txtTitle)
        With c_group
            txtTitle.Text = .Title
            chkActive.Checked = .Active
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A title made only of whitespace counts as empty, and the stored title is trimmed too.
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Укажите наименование группы мониторов", Nothing)
        Else
            With c_group
                .Title = txtTitle.Text.Trim
                .Active = chkActive.Checked
                ' On failure the form stays open and shows the error, although the group already
                ' holds the new values.
                If .Save(Nothing) Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub
End Class
