''' <summary>
''' Edits a group's name in a dialog. Edit fills the text box, shows the form modally over the
''' primary window, and returns True only when OK saved the group.
''' </summary>
Public Class frmWorkReglamentGroup
  Private c_group As WorkReglamentGroups

  Public Shadows Function Edit(ByVal wg As WorkReglamentGroups) As Boolean
    c_group = wg
    LoadInfo()

    Return (ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK)
  End Function

  Private Sub LoadInfo()
    With c_group
      txtName.Text = .Name
    End With
  End Sub


  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    With c_group
      .Name = txtName.Text.Trim()

      ' On a save failure the error is shown and the dialog stays open, so the name can be
      ' corrected.
      If .Save(Nothing) Then
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
      Else
        taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
      End If
    End With
  End Sub
End Class
