''' <summary>
''' Modal dialog that edits a WorkGroups object's title and active flag in place. Edit stores the
''' object, fills the controls from it and shows the dialog over the primary window.
''' </summary>
Public Class frmWorkGroup

    Dim c_group As WorkGroups

    Function Edit(ByVal wg As WorkGroups) As Boolean
        c_group = wg
        LoadInfo()
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()

        soldaro.services.TextServices.AddTextServices(Me.txtTitle)

        With c_group
            txtTitle.Text = .Title
            chkActive.Checked = .Active
        End With


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        If txtTitle.TextLength = 0 Then
            taa.ui.UI.Warning("Не указано наименование группы", Nothing)
            Exit Sub
        End If


        With c_group
            .Title = txtTitle.Text
            .Active = chkActive.Checked
            ' The fields are written to the object before Save is called. A failed save keeps the
            ' dialog open and shows the error, so Edit returns True only after a successful save.
            If .Save Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With

    End Sub

End Class
