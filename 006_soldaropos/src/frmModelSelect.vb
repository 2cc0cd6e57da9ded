''' <summary>Picks a car version from the catalogue (ModelSelect) and stores its path locally.</summary>
Public Class frmModelSelect
    Public Function SelectModification() As CarModification
        ' OK starts enabled only if the catalogue control already has a selection; otherwise
        ' FullDataSet enables it later.
        btnOK.Enabled = ctrlModel.IsSelected
        If ShowDialog(Program.PrimaryWindow) <> DialogResult.OK Then Return Nothing
        ' The chosen path must be stored before a modification is returned; on failure the error
        ' is shown and Nothing is returned.
        If Not ctrlModel.CreatePath() Then UI.Error(Program.Session.LastException, Nothing) : Return Nothing
        Return New CarModification(CInt(ctrlModel.SelectedModification.ID), Nothing)
    End Function

    Private Sub frmModelSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        ctrlModel.Startup()
    End Sub

    Private Sub ctrlModel_FullDataSet() Handles ctrlModel.FullDataSet
        btnOK.Enabled = True
    End Sub
End Class
