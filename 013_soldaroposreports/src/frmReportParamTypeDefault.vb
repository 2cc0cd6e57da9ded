' Modal dialog that edits only a parameter's name, title and position. Edit keeps the parameter,
' fills the controls and shows the dialog over the primary window. OK copies the fields back,
' trims the name and saves. The result is OK only when Save succeeds; otherwise the session's last
' exception is shown and the dialog stays open.
Imports lordetra.ui

Public Class frmReportParamTypeDefault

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
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_rp
            .Title = Me.txtTitle.Text
            .Name = Me.txtName.Text.Trim
            .Position = numPos.Value
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

End Class
