' Edits an order's four-character numeric "cardnumber" field in a modal dialog, and saves the
' order before the dialog closes with OK.
Imports soldaro.services
Imports lordetra.ui

Public Class frmCardSetInfo

    Private c_order As Order

    Public Function SetInfo(ByVal ord As Order) As Boolean
        c_order = ord

        txtLasts.Text = ord.GetEx("cardnumber", "")
        ' Returns True only after btnOK_Click has saved the order and set DialogResult to OK.
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub txtLasts_TextChanged(sender As Object, e As EventArgs) Handles txtLasts.TextChanged
        ' For example, "1234" can enable OK if Numbers.IsNumber accepts it, while "123" always
        ' disables it.
        If (txtLasts.TextLength = 4 AndAlso Numbers.IsNumber(txtLasts.Text)) Then btnOK.Enabled = True Else btnOK.Enabled = False
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_order
            .SetEx("cardnumber", txtLasts.Text)
            ' If saving fails, the dialog stays open and the new value is already set on the
            ' order.
            If Not .Save Then
                UI.Alert("Не удалось установить ")
                Exit Sub
            End If
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End With
    End Sub
End Class
