''' <summary>
''' Asks for the reason a work (or a whole order) is discarded.
''' </summary>
Public Class frmNaryadEntryDiscardReason
    ''' <summary>The reason typed, or "" when cancelled.</summary>
    Public Function GetReason() As String
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) <> DialogResult.OK Then Return ""
        Return txtReason.Text.Trim
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtReason.Text.Trim = "" Then
            taa.ui.UI.Warning("Укажите причину аннулирования", Nothing)
            Return
        End If
        DialogResult = DialogResult.OK
    End Sub
End Class
