' Dialog for typing a free-text setting value, offering as suggestions the distinct non-null
' strings already saved for the same parameter. Edit fills the suggestion list, shows the current
' value and runs the form modally. btnOK_Click saves the trimmed text, and Edit returns True only
' after that save succeeds.
Imports lordetra.ui

Public Class frmAutoSettingValueString
    Dim c_param As AutoSettingsParams
    Dim c_value As AutoSettingsValues

    Public Function Edit(ByVal p As AutoSettingsParams, ByVal v As AutoSettingsValues) As Boolean
        c_param = p
        c_value = v
        ' Suggestions are limited to rows of this parameter and come back sorted alphabetically.
        Dim dr As soldaro.services.SessionReader = Session.ExecuteReader("select distinct [asvValueString] from [dbo].[AutoSettingsValues] where [asvValueString] is not null and [asvParam] = " & c_param.ID & " order by [asvValueString]", False, Nothing)
        Do While dr.Read()
            txtTitle.Properties.Items.Add(CStr(dr.Item("asvValueString")))
        Loop
        dr.Close()

        txtTitle.Text = c_value.ValueString

        Return Me.ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_value
            ' The value is stored as text only, so the numeric field is reset to 0 before saving.
            .ValueNumber = 0
            .ValueString = txtTitle.Text.Trim()
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Session.LastException.Message, Nothing)
            End If
        End With
    End Sub
End Class
