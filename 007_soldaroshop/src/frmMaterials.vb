''' <summary>
''' Window that hosts CtrlMaterials1: it calls Init on that control when the form loads and
''' LoadItems when Refresh is clicked, and the Close button closes the form.
''' </summary>
Public Class frmMaterials

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMaterials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CtrlMaterials1.Init()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.CtrlMaterials1.LoadItems()
    End Sub
End Class
