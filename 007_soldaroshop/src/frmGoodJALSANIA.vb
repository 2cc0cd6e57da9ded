' Modal editor for a single JALSANIA order line: Edit binds the entry, fills the controls and
' shows the dialog, and btnOK_Click copies the controls back and derives the sale price.
Imports soldaro.core

''' <summary>
''' Edit dialog for one JALSANIA line; on OK it writes the fields back and sets the sale price.
''' </summary>
Public Class frmGoodJALSANIA
    Private c_oe As OrderEntry = Nothing
    Private c_loading As Boolean = True

    Friend Function Edit(oe As OrderEntry) As Boolean
        c_oe = oe

        Call LoadInfo()

        c_loading = False

        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_oe
            txtArt.Text = .Art
            txtName.Text = .Name
            numCount.Value = .Count
            numPrice.Value = .Price
            txtOrder.Text = .GetEx("yorder", "")
        End With

        ' Locked or completed orders get a view-only form; with OK disabled, the dialog cannot end
        ' with OK, so Edit returns False.
        If c_oe.Parent.LockLevel > 0 Or c_oe.Parent.Completed Then
            txtArt.ReadOnly = True
            txtName.ReadOnly = True
            txtOrder.ReadOnly = True
            numCount.Enabled = False
            numPrice.Enabled = False
            btnOK.Enabled = False
        End If
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_oe
            .Art = txtArt.Text
            .Name = txtName.Text
            .SetEx("yorder", txtOrder.Text.Trim)
            .Count = numCount.Value
            .Price = numPrice.Value

            ' The sale price is set so that cost is 75% of it: a price of 75 gives 100 before
            ' RoundPrice, and the discounted price equals it, so no discount applies.
            .SalePrice = soldaro.services.Prices.RoundPrice(.Price / (1 - 0.25))
            .DiscountedPrice = .SalePrice
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
