' Dialog that edits the parameter definition itself rather than a value: its position, title and
' whether it is required. Edit copies these fields into the controls and shows the form modally.
' btnOK_Click copies them back and saves, and Edit returns True only on a successful save.
Imports lordetra.ui

Public Class frmAutoSettingValueStringParam
    Dim c_param As AutoSettingsParams

    Public Function Edit(ByVal p As AutoSettingsParams) As Boolean
        c_param = p

        With c_param
            numPosition.Value = .Position
            txtTitle.Text = .Title
            chkMust.Checked = .Must
        End With

        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_param
            .Title = txtTitle.Text
            .Must = chkMust.Checked
            .Position = numPosition.Value
            ' If the save fails, the form stays open with the edits already applied to c_param,
            ' and the session's last exception message is shown.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Session.LastException.Message, Nothing)
            End If
        End With
    End Sub
End Class
