' Modal dialog that edits one DDSTypes object: Edit stores it, fills the controls through LoadInfo
' and shows the dialog, and OK copies the controls back and saves.
Imports lordetra.ui, soldaro.services
Public Class frmDDS
    Private c_dds As DDSTypes
    Public Function Edit(ByVal d As DDSTypes) As Boolean
        c_dds = d
        TextServices.AddTextServices(txtName)
        LoadInfo()
        ' True only when BtnOK_Click has set DialogResult.OK after a successful save.
        Return Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_dds
            Me.txtName.Text = .Title
            Me.chkActive.Checked = .Active
            ' Mode is used directly as the combo index, so it must lie within cmbMode's item range
            ' or setting SelectedIndex throws.
            Me.cmbMode.SelectedIndex = .Mode

            Me.numS1.Value = .Schet
            Me.numS2.Value = .SchetSub1
            Me.numS3.Value = .SchetSub2

            ' A system record opens read-only with OK disabled, so it cannot be saved from this
            ' form.
            Me.lnkMakeSystem.Visible = Not .System
            If (.System) Then
                Me.btnOK.Enabled = False
                Me.txtName.ReadOnly = True
                Me.chkActive.Enabled = False
                Me.cmbMode.Enabled = False
                Me.numS1.Enabled = False
                Me.numS2.Enabled = False
                Me.numS3.Enabled = False
            End If
        End With
    End Sub
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Only an empty name is refused; a name made only of spaces passes.
        If (Me.txtName.TextLength = 0) Then
            UI.Warning("Не указано наименование", Nothing)
            Return
        End If
        With c_dds
            .Title = Me.txtName.Text
            .Active = Me.chkActive.Checked
            .Mode = Me.cmbMode.SelectedIndex

            ' NumericUpDown values are decimals and are converted to Integer on assignment.
            .Schet = Me.numS1.Value
            .SchetSub1 = Me.numS2.Value
            .SchetSub2 = Me.numS3.Value
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return
            End If
            ' On failure the object already holds the edited values, and the dialog stays open.
            UI.Error(Program.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub lnkMakeSystem_Click(sender As Object, e As EventArgs) Handles lnkMakeSystem.Click
        ' Sets the flag on the object at once but leaves the controls editable. The flag reaches
        ' the database only when OK saves, and after Cancel the caller's object still carries it.
        c_dds.System = True
        Me.lnkMakeSystem.Hide()
    End Sub
End Class
