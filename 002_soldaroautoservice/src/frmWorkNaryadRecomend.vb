''' <summary>
''' Edits a recommendation to the client; a saved one changes only with naryad_editrecomends.
''' </summary>
Public Class frmWorkNaryadRecomend
    Private c_r As WorkNaryadRecomends

    Public Function Edit(r As WorkNaryadRecomends) As Boolean
        c_r = r
        ' The stored Priority and ClientAnswer are used as indexes into these shared lists, so
        ' they must be valid positions; an index past the end throws.
        cmbLevel.Items.AddRange(WorkNaryadRecomends.RecomendLevel)
        cmbAnswer.Items.AddRange(WorkNaryadRecomends.ClientFeedbacks)
        txtMemo.Text = r.Memo
        cmbLevel.SelectedIndex = r.Priority
        cmbAnswer.SelectedIndex = r.ClientAnswer
        numPrice.Value = CDec(r.Price)
        ' A NotifyClient equal to the default Date counts as "not set": the picker stays unchecked
        ' and keeps its own value.
        dtNotify.Checked = r.NotifyClient <> Nothing
        If r.NotifyClient <> Nothing Then dtNotify.Value = r.NotifyClient
        ' For a saved recommendation, the text, level and price are locked unless the right reads
        ' exactly "True". The client answer and the notify date stay editable.
        If r.ID <> 0 AndAlso soldaro.pos.Rights.GetRight("naryad_editrecomends") <> "True" Then
            txtMemo.ReadOnly = True : cmbLevel.Enabled = False : numPrice.Enabled = False
        End If
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtMemo.Text.Trim = "" Then
            taa.ui.UI.Warning("Укажите текст рекомендации", Nothing)
            Return
        End If
        With c_r
            .Memo = txtMemo.Text.Trim : .Priority = cmbLevel.SelectedIndex : .ClientAnswer = cmbAnswer.SelectedIndex
            ' An unchecked picker stores Nothing; a checked one stores the date with its time
            ' dropped.
            .Price = numPrice.Value : .NotifyClient = If(dtNotify.Checked, dtNotify.Value.Date, Nothing)
            If .Save() Then
                DialogResult = DialogResult.OK
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
