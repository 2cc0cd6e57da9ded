''' <summary>
''' Dialog that fills an existing order discount from a scanned gift card. Edit stores the discount,
''' loads its description and sum, shows the dialog modally over the primary window, and returns
''' True only on OK. While the dialog is shown it holds exclusive barcode input, which is released
''' on closing. Barcode accepts PRC-prefixed codes, loads the card and enables OK only when the card
''' has been sold. OK writes the sum, description and card details into the discount and saves it,
''' and the dialog stays open if the save fails.
''' </summary>
Public Class frmDiscountTypePresentCard
    Private _discount As soldaro.shop.OrderDiscounts
    Private _presentCard As GoodPresentCard = Nothing

    Public Function Edit(od As soldaro.shop.OrderDiscounts) As Boolean
        _discount = od
        LoadInfo()
        Return Me.ShowDialog(Global.soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With _discount
            txtComment.Text = .Description
            numSum.Text = .Sum.ToString
        End With
    End Sub


    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        ' Only the exact text "0" is rejected. Setting None keeps the modal dialog open.
        If numSum.Text = "0" Then
            lordetra.ui.UI.Warning("Не указан размер скидки", Nothing)
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If

        With _discount
            .Sum = CDbl(numSum.Text)
            .Description = txtComment.Text.Trim
            ' These card details come from the last sold card that Barcode accepted.
            .SetEx("present_card_id", _presentCard.ID)
            .SetEx("present_card_guid", _presentCard.GUID.ToString)
            .SetEx("present_card_value", _presentCard.SalePrice)

            If .Save(Nothing) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                lordetra.ui.UI.Error(Global.soldaro.pos.Program.Session.LastException, Nothing)
                ' None keeps the dialog open so the user can retry after the error.
                Me.DialogResult = System.Windows.Forms.DialogResult.None
            End If
        End With
    End Sub

    Private Delegate Sub OnBarcodeCallback(bd As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)

    Public Sub Barcode(bd As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)

        ' Scanner events may arrive off the UI thread, so Invoke reruns this method synchronously
        ' on the form's thread.
        If Me.InvokeRequired Then
            Dim d As New OnBarcodeCallback(AddressOf Barcode)
            Me.Invoke(d, New Object() {bd})
        Else
            ' Other barcodes return without being marked Handled.
            If Not bd.Barcode.StartsWith("PRC") Then Exit Sub
            bd.Handled = True

            ' Mid is 1-based, so "PRC00123" yields "00123".
            Dim sid As String = Mid(bd.Barcode, 4)
            Dim present As New soldaro.shop.GoodPresentCard(sid, Nothing)
            If present.Saled.HasValue Then
                _presentCard = present
                lbMsg.Hide()
                numSum.Text = _presentCard.SalePrice
                txtComment.Text = String.Format("Скидка по подарочной карте №{0} на сумму {1}", _presentCard.ID, _presentCard.SalePrice)
                btnOK.Enabled = True
            Else
                lordetra.ui.UI.Error(String.Format("Подарочная карта №{0} еще не продана и не может быть использован как скидка!", present.ID), Nothing)
                ' An unsold card clears any earlier selection and disables OK.
                _presentCard = Nothing
                btnOK.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmDiscountTypePresentCard_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        soldaro.pos.GlobalBarcode.DetachMonoposise()
    End Sub

    Private Sub frmDiscountTypePresentCard_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Exclusive capture starts when the dialog is shown and ends in FormClosing.
        soldaro.pos.GlobalBarcode.AttachMonopolise(Me)
    End Sub
End Class
