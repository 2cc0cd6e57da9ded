''' <summary>
''' Edits a material of a regulation work.
''' </summary>
Public Class frmWorkReglamentMaterial
    Private c_m As WorkReglamentMaterials

    ''' <summary>
    ''' Shows the title and the optional flag. Returns True only after the changes were saved
    ''' through btnOK.
    ''' </summary>
    Public Function Edit(m As WorkReglamentMaterials) As Boolean
        c_m = m
        txtTitle.Text = m.Title
        chkOptional.Checked = m.Optional
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" Then
            taa.ui.UI.Warning("Укажите наименование материала", Nothing)
            Return
        End If
        ' The object is updated after validation. If Save fails, it keeps the new values, the last
        ' session error is shown and the form stays open.
        c_m.Title = txtTitle.Text.Trim
        c_m.Optional = chkOptional.Checked
        If c_m.Save() Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
