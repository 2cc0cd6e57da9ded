' Builds a direct order entry from the form's typed fields and appends it to the order held in
' Order.
Imports soldaro.core

Public Class BrowseAnother
    Public Order As MemoryOrder
    ''' <summary>
    ''' Moves focus to the name box, then calls d with no arguments, so d must take none.
    ''' </summary>
    Public Sub DoSearch(ByVal txt As String, ByVal d As [Delegate])
        Me.txtName.Focus()
        d.DynamicInvoke()
    End Sub

    ''' <summary>
    ''' Order must be assigned before this runs, because AddItem is called on it directly.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim Entry As New DirectOrderEntry(0, Nothing)
        With Entry
            .Art = Me.txtArt.Text
            .Source = 2
            .Count = Me.numCount.Value
            .Name = Me.txtName.Text
            .Price = Me.numPrice.Value
            .SalePrice = Me.numSalePrice.Value
            ' Discounted and pay prices start equal to the sale price.
            .DiscountedPrice = .SalePrice
            .PayPrice = .SalePrice
            .Shipment = Me.numShipment.Value
            .SetEx("vendorname", Me.txtVendor.Text)
            .Vendor = Me.txtVendor.Text
        End With
        Order.AddItem(Entry)
    End Sub
End Class
