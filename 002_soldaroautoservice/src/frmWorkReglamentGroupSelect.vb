''' <summary>
''' Shows a modal picker of work groups for one reglament ID and returns the chosen group, or
''' Nothing when it is closed without a choice.
''' </summary>
Public Class frmWorkReglamentGroupSelect
    Private c_selected As WorkReglamentGroups = Nothing

    Public Function SelectGroup(ByVal regid As Integer) As WorkReglamentGroups
        Call CtrlReglamentWorksGroups1.LoadGroups(regid)
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub CtrlReglamentWorksGroups1_SelectGroup(ByVal g As WorkReglamentGroups) Handles CtrlReglamentWorksGroups1.SelectGroup
        c_selected = g
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub HyperlinkLabelControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HyperlinkLabelControl1.Click
        ' The hyperlink returns a fresh unsaved group (ID 0) instead of an existing one, still
        ' with an OK result.
        c_selected = New WorkReglamentGroups(0)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
