' Dialog for choosing a setting value from a fixed list of choices kept on the parameter. Edit
' loads those choices, preselects the current value and shows the form modally. btnOK_Click writes
' the chosen item back and saves it, so Edit returns True only after a successful save.
Imports lordetra.ui

Public Class frmAutoSettingValueList
    Dim c_param As AutoSettingsParams
    Dim c_value As AutoSettingsValues

    Public Function Edit(ByVal p As AutoSettingsParams, ByVal v As AutoSettingsValues) As Boolean
        c_param = p
        c_value = v

        ' The parameter's "values" entry holds one choice per line, so splitting on CR LF gives
        ' one list item per line.
        txtTitle.Items.AddRange(Split(c_param.GetEx("values", ""), vbCrLf))
        txtTitle.SelectedItem = c_value.ValueString

        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With nothing selected the user is warned and the dialog stays open.
        If txtTitle.SelectedIndex = -1 Then
            UI.Warning("Укажите значние параметра", Nothing)
            Exit Sub
        End If
        With c_value
            .ValueNumber = 0
            .ValueString = CStr(txtTitle.SelectedItem)
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Session.LastException.Message, Nothing)
            End If
        End With
    End Sub
End Class
