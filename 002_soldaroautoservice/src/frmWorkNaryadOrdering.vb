''' <summary>
''' Edits the title and place of a work stage of an order.
''' </summary>
Public Class frmWorkNaryadOrdering
    Private c_ord As WorkNaryadOrdering

    Public Function Edit(o As WorkNaryadOrdering) As Boolean
        c_ord = o
        txtTitle.Text = o.Title
        ' The stored position is clamped into 0..Maximum because assigning an out-of-range Value
        ' to a NumericUpDown throws; for example, -3 is shown as 0.
        numPosition.Value = Math.Min(Math.Max(o.Position, 0), numPosition.Maximum)
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" Then
            taa.ui.UI.Warning("Укажите наименование этапа", Nothing)
            Return
        End If
        ' The object changes only after validation. If Save fails, it keeps the new values while
        ' the dialog stays open.
        c_ord.Title = txtTitle.Text.Trim
        c_ord.Position = numPosition.Value
        If c_ord.Save(Nothing) Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
