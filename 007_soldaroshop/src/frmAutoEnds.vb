''' <summary>
''' Form that shows autos through ctrlBrowse, loading the list when it opens, opening a
''' frmGoodAutomobile editor for the selected auto and refreshing the list after an edit.
''' </summary>
Public Class frmAutoEnds

  Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub ctrlBrowse_AutoSelected(ByVal sender As Object, ByVal auto As Autos) Handles ctrlBrowse.AutoSelected
    ' A new editor form is created for each selection.
    Dim frm As New frmGoodAutomobile
    ' The list reloads only when Edit returns True.
    If frm.Edit(auto) Then ctrlBrowse.ReloadItems()
  End Sub

  Private Sub frmAutoEnds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ctrlBrowse.ReloadItems()
  End Sub
End Class
