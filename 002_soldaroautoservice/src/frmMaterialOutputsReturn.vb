''' <summary>
''' Dialog for returning all or part of one material line: DoReturn loads the record by id, fills
''' the labels, caps the amount at its count and shows the dialog modally. btnOK_Click then builds
''' one SQL batch that deletes or reduces the line and its matching WareReserve rows, and runs it
''' through the session.
''' </summary>
Public Class frmMaterialOutputsReturn

    Private c_wnm As WorkNaryadMaterials
    Public Function DoReturn(ByVal id As Integer) As Boolean
        c_wnm = New WorkNaryadMaterials(id, Nothing)
        ' With zero count the dialog is never shown and DoReturn returns False.
        If c_wnm.Count = 0 Then
            taa.ui.UI.Warning("Нечего возвращать", Nothing)
            Return False
        End If
        ' Caps the partial amount so it can't exceed the stored count.
        numCount.Maximum = c_wnm.Count
        lblCode.Text = c_wnm.Code
        lblTitle.Text = c_wnm.Name
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ret As Double = 0
        If rbtFullReturn.Checked Then
            ret = c_wnm.Count
        ElseIf rbtPartial.Checked Then
            If numCount.Value = 0 Then
                taa.ui.UI.Warning("Укажите кол-во к возврату", Nothing)
                Return
            End If
            ret = numCount.Value
        End If

        Dim q As New Specialized.StringCollection
        ' Triggers stay off for the whole batch and are re-enabled by the last statement.
        q.Add("alter table [dbo].[WorkNaryadMaterials] disable trigger all")
        ' A partial amount equal to the count is treated as a full return, e.g. count 5, return 5
        ' deletes the row.
        If ret = c_wnm.Count Then
            q.Add(String.Format("delete from [dbo].[WorkNaryadMaterials] where [wnmID] = {0}", c_wnm.ID))
            q.Add(String.Format("delete from [dbo].[WareReserve] where [wresSource] = 2 and [wresDirectLink] = '{0}'", c_wnm.GUID.ToString))
        Else
            ' Count is lowered only while SaveSQL builds the update (5 − 2 saves 3), then restored
            ' so a failed batch leaves the object unchanged.
            Dim prevCount As Double = c_wnm.Count
            c_wnm.Count -= ret
            q.Add(c_wnm.SaveSQL)
            c_wnm.Count = prevCount
            q.Add(String.Format("update [dbo].[WareReserve] set [wresCount] -= {0} where [wresSource] = 2 and [wresDirectLink] = '" + c_wnm.GUID.ToString + "'", soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(ret)))
        End If
        q.Add("alter table [dbo].[WorkNaryadMaterials] enable trigger all")
        ' On failure the dialog stays open and shows the session's last exception.
        If PublicData.Session.ExecuteCollection(q, False) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub rbtFullReturn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFullReturn.CheckedChanged, rbtPartial.CheckedChanged
        numCount.Enabled = rbtPartial.Checked
        btnOK.Enabled = rbtPartial.Checked Or rbtFullReturn.Checked
    End Sub
End Class
