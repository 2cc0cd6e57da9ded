' A modal dialog for editing an inspection order line. Edit stores the entry, LoadInfo copies its
' extra fields and pay price into the controls, and then the form is shown. On OK the input is
' checked, written back to the entry and reported to the parent through ChangeItem, so Edit
' returns True only when OK closed the dialog.
Imports lordetra.ui

Public Class frmGoodOcencaEntryEdit

    Dim c_ore As OrderEntry
    Public Function Edit(ByVal oe As OrderEntry) As Boolean

        c_ore = oe
        LoadInfo()

        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function

    Private Sub LoadInfo()
        txtModel.Text = c_ore.GetEx("ocencaplace", "")
        cmbUser.Text = c_ore.GetEx("ocencauser", "")
        txtInvoice.Text = c_ore.GetEx("ocencainv", "")
        ' A missing value defaults to 0; NumericUpDown throws if the stored value lies outside its
        ' Minimum/Maximum.
        numPrePrice.Value = CDbl(c_ore.GetEx("ocencapreprice", 0))
        numSumm.Value = CDec(c_ore.PayPrice)
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If txtModel.TextLength < 5 Then
            UI.Warning("Уточните место проведения осмотра", Nothing)
            Exit Sub
        End If
        If cmbUser.Text.Length < 5 Then
            UI.Warning("Не указан специалист проводящий осмотр", Nothing)
            Exit Sub
        End If
        ' The statement number is required only for a paid inspection; with a sum of 0 an empty
        ' field passes.
        If (numSumm.Value > 0) And (txtInvoice.TextLength < 3) Then
            UI.Warning("Укажите номер заявления", Nothing)
            Exit Sub
        End If
        With c_ore
            .SetEx("ocencaplace", txtModel.Text)
            .SetEx("ocencauser", cmbUser.Text)
            .SetEx("ocencainv", txtInvoice.Text)
            .SetEx("ocencapreprice", numPrePrice.Value)
            ' Sale and discounted price both take the entered sum, so the line carries no
            ' discount.
            .SalePrice = numSumm.Value
            .DiscountedPrice = numSumm.Value
            ' Called after all fields are set so the parent sees the final values.
            .Parent.ChangeItem(c_ore)
        End With
        ' This DialogResult is what makes the ShowDialog call in Edit return OK.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmGoodOcencaEntryEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub numPrePrice_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPrePrice.ValueChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
End Class
