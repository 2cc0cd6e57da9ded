' Shows a modal dialog whose selector is loaded for the given workat value, and returns the
' Manager picked on OK, or Nothing if the dialog closes any other way.
Imports soldaro.pos
Imports taa.ui

Public Class frmMasterSelect
   Private c_loading As Boolean = True
   Private c_workat As Integer
   Private c_selected As Manager

   Public Function SelectMaster(workat As Integer) As Manager
      c_workat = workat
      CtrlMasterSelect1.LoadMasters(workat)
      c_loading = False
      If Me.ShowDialog(PrimaryWindow) = Windows.Forms.DialogResult.OK Then
         Return c_selected
      End If
      Return Nothing
   End Function

   Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
      ' Zero means no selection, so warn and keep the dialog open.
      If CtrlMasterSelect1.SelectedMaster = 0 Then
         UI.Warning("Не выбран мастер-консультант", Nothing)
         Return
      End If
      c_selected = ManagersService.ManagerByID(CtrlMasterSelect1.SelectedMaster)
      ' An OK result lets SelectMaster return c_selected.
      DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
   End Sub

End Class
