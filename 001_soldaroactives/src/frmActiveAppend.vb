''' <summary>
''' Edits one ActivesIO receipt in a modal dialog. Edit first checks the per-type append right of
''' the active built from the entry, prefills the controls only for a saved entry, then shows the
''' form. btnOK_Click rejects a zero count, copies the controls back into the entry and saves it. It
''' closes with OK only when the save succeeds, so Edit returns True just then.
''' </summary>
Public Class frmActiveAppend
    Private c_Entry As ActivesIO

    Public Function Edit(ByVal e As ActivesIO) As Boolean
        c_Entry = e
        Dim a As New Actives(e.Entry, Nothing)
        If Not soldaro.pos.Rights.GetRight("act_append_" & a.Type) = "True" Then lordetra.ui.UI.Warning("Нет доступа") : Return False
        Text &= ": " & a.Title
        If Not e.IsNew Then
            numCount.Value = CDec(e.Count)
            numPrice.Value = CDec(e.Price)
            calDate.Value = e.Date
            txtComment.Text = e.Comment
        End If
        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If numCount.Value = 0 Then lordetra.ui.UI.Warning("Не верное количество") : Exit Sub
        With c_Entry
            .Count = numCount.Value
            .Price = numPrice.Value
            .Date = calDate.Value
            .Comment = txtComment.Text
            If .Save() Then
                DialogResult = DialogResult.OK
            Else
                lordetra.ui.UI.Error("Не удалось сохранить поступление: " & Session.LastException.Message)
            End If
        End With
    End Sub
End Class
