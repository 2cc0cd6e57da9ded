' Edits one DDSTypeGroups record in a modal dialog: Edit stores it in c_g and calls LoadInfo to
' fill the controls, and BtnOK_Click copies them back and saves. Edit returns True only when that
' save succeeded.
Imports soldaro.services
Imports lordetra.ui

Public Class frmDDSGroup

#Region "Вспомогательные функции"
    Public Function Edit(ByVal g As DDSTypeGroups) As Boolean
        ' установка редактируемой строки
        c_g = g
        ' загрузка данных 
        LoadInfo()
        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    'Загрузка начальной информации
    Private Sub LoadInfo()
        soldaro.services.TextServices.AddTextServices(Me.txtName)
        With c_g
            txtName.Text = .Title
            chkActive.Checked = .Active
            lnkMakeSystem.Visible = Not .System
            chkCalc.Checked = .IsCalc

            ' A system group opens locked, with the name read-only, Active fixed and OK disabled,
            ' so this form cannot save it.
            If .System Then
                txtName.ReadOnly = True
                chkActive.Enabled = False
                btnOK.Enabled = False
            End If
        End With
    End Sub

#End Region

    Private c_g As DDSTypeGroups

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_g
            .Title = txtName.Text
            .Active = chkActive.Checked
            .IsCalc = chkCalc.Checked

            ' On a failed save the form stays open and c_g keeps the edited values.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub lnkMakeSystem_Click(sender As Object, e As EventArgs) Handles lnkMakeSystem.Click
        ' Only the in-memory flag changes; it is saved only if OK then succeeds.
        c_g.System = True
        lnkMakeSystem.Hide()
    End Sub
End Class
