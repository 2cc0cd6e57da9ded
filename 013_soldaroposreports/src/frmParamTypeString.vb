' Modal dialog that edits a string parameter's name, title, position, maximum length ("max",
' default 100) and the "novalue" flag. Edit keeps the parameter, loads its fields into the
' controls and shows the dialog over the primary window. OK writes the controls back and saves;
' the dialog closes with OK only if Save succeeds, and otherwise it shows the session's last
' exception and stays open.
Imports lordetra.ui

Public Class frmParamTypeString

    Private c_rp As DataReportsParams

    Public Function Edit(ByVal rp As DataReportsParams) As Boolean
        c_rp = rp
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_rp
            txtName.Text = .Name
            txtTitle.Text = .Title
            numPos.Value = .Position
            numMax.Value = CInt(.GetEx("max", "100"))
            chkAllowNum.Checked = .GetEx("novalue", "False")
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_rp
            .Title = txtTitle.Text
            ' Only the name is trimmed; the title is saved as typed.
            .Name = txtName.Text.Trim
            .Position = numPos.Value
            .SetEx("max", numMax.Value)
            .SetEx("novalue", chkAllowNum.Checked)
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

End Class
