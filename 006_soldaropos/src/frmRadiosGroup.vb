' Modal dialog for editing one RadiosGroups record. Edit copies the group's title, active flag and
' two stream URLs into the controls and shows the form over the main window. OK validates the
' input, writes the trimmed values back and saves, and Edit returns True only when the dialog
' closed with OK.
Imports lordetra.ui

Public Class frmRadiosGroup

    Private c_group As RadiosGroups
    Public Function Edit(ByVal g As RadiosGroups) As Boolean
        ' The group is held so that btnOK_Click writes back to the same object the caller passed
        ' in.
        c_group = g
        LoadInfo()
        Return ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_group
            txtName.Text = .Title
            chkActive.Checked = .Active
            txtUrl.Text = .URL
            txtUrl2.Text = .URL2
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The name and primary URL must be non-blank after trimming; the second URL may be empty
        ' and is saved as an empty string.
        If txtName.Text.Trim = "" Then
            UI.Error("Укажите наименование группы", Nothing)
            Exit Sub
        End If
        If txtUrl.Text.Trim = "" Then
            UI.Error("Укажите URL основного радиопотока группы", Nothing)
            Exit Sub
        End If
        With c_group
            .Title = txtName.Text.Trim
            .Active = chkActive.Checked
            .URL = txtUrl.Text.Trim
            .URL2 = txtUrl2.Text.Trim
            ' Values are assigned before Save, so on failure the caller's object already holds the
            ' edits while the dialog stays open and shows the error.
            If .Save() Then
                'success
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                'error
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
