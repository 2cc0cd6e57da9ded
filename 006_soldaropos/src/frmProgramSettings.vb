''' <summary>
''' Lists every ProgramSettingScope from ProgramSettingScope.Settings as a top-level tree node and
''' shows the selected scope's editor docked in the second panel of splPrimary. c_selected and
''' c_control hold the scope on display and the editor it produced; changing the selection or
''' closing the form passes that editor back to SaveEditor before it is dropped, so edits are kept.
''' </summary>
Public Class frmProgramSettings
    Dim c_selected As ProgramSettingScope
    Dim c_control As Control

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()
        For Each s As ProgramSettingScope In ProgramSettingScope.Settings
            Dim nd As New TreeNode(s.Name)
            nd.Tag = s
            treeItems.Nodes.Add(nd)
        Next
    End Sub

    Private Sub treeItems_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeItems.AfterSelect
        ' Layout is suspended so that removing the old editor and adding the new one are laid out
        ' in a single pass.
        splPrimary.Panel2.SuspendLayout()
        If c_selected IsNot Nothing Then
            If c_control IsNot Nothing Then c_selected.SaveEditor(c_control)

            splPrimary.Panel2.Controls.Remove(c_control)
            c_control = Nothing
            c_selected = Nothing
            GC.Collect()
        End If

        c_selected = e.Node.Tag
        c_control = c_selected.GetEditor()
        If c_control IsNot Nothing Then
            c_control.Dock = DockStyle.Fill
            splPrimary.Panel2.Controls.Add(c_control)
        End If
        splPrimary.Panel2.ResumeLayout()
    End Sub

    Private Sub frmProgramSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BuildTree()
    End Sub

    Private Sub frmProgramSettings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If c_selected IsNot Nothing Then
            If c_control IsNot Nothing Then c_selected.SaveEditor(c_control)
        End If
    End Sub
End Class
