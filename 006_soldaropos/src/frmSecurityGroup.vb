''' <summary>
''' Lets the user edit one security group's title in a modal dialog, with its rights shown in the
''' rights control. Edit loads the title and the group's "data" definition, then reports whether the
''' dialog closed with OK. OK saves the title; a save that fails leaves the dialog open. IsNew is
''' read before Save, so a new group is added to Rights.SecurityGroups under its ID only on its
''' first successful save.
''' </summary>
Public Class frmSecurityGroup
    Private c_group As SecurityGroup

    Public Function Edit(g As SecurityGroup) As Boolean
        c_group = g
        LoadInfo()
        CtrlRights1.SetSecurytyElement(c_group.Definition("data"))
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_group
            txtName.Text = .Title
        End With
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        With c_group
            .Title = txtName.Text
            Dim is_new As Boolean = .IsNew
            If .Save Then
                If is_new Then
                    Rights.SecurityGroups.Add(c_group, .ID)
                End If
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If
        End With

    End Sub
End Class
