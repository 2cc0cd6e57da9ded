' Dialog for configuring a number parameter. Edit copies the parameter's name, title, position and
' min, max and decimal settings into the fields. OK writes the fields back and saves.
Imports taa.ui

Public Class frmParamTypeNumber
    Private c_rp As DataReportsParams

    Public Function Edit(ByVal rp As DataReportsParams) As Boolean
        c_rp = rp
        LoadInfo()
        ' True only when btnOK has set DialogResult to OK after a successful save; closing any
        ' other way returns False.
        Return ShowDialog(Global.soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_rp
            txtName.Text = .Name
            txtTitle.Text = .Title
            numPos.Value = .Position
            numMin.Value = CInt(.GetEx("min", "0"))
            numMax.Value = CInt(.GetEx("max", "100"))
            numDecimals.Value = CInt(.GetEx("dec", "2"))
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_rp
            .Title = txtTitle.Text
            .Name = txtName.Text.Trim()
            .Position = CInt(numPos.Value)
            .SetEx("min", CStr(numMin.Value))
            .SetEx("max", CStr(numMax.Value))
            .SetEx("dec", CStr(numDecimals.Value))

            ' If the save fails, the dialog stays open and shows the session's last exception.
            If .Save(Nothing) Then
                DialogResult = DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
