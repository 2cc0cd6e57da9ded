' Dialog that edits an order entry's name and amount and pushes the change back to the entry's
' parent.
Imports lordetra.ui

Public Class frmGoodWareMaterial

    Private c_ore As OrderEntry

    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_ore = oe
        txtName.Text = c_ore.Name
        ' The field starts from PayPrice, but on OK the value is saved into SalePrice and
        ' DiscountedPrice.
        numSumm.Value = CDec(c_ore.PayPrice)

        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_ore
            .Name = txtName.Text
            .SalePrice = CDbl(numSumm.Value)
            .DiscountedPrice = .SalePrice
        End With
        ' ChangeItem lets the owning container react to the edited entry.
        c_ore.Parent.ChangeItem(c_ore)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
