''' <summary>
''' Adds one fixed good, 500010, to an order as a single unit, copying name, code, unit and prices
''' from its good data and setting the discounted price equal to the sale price, so no discount
''' applies.
''' </summary>
Public Class BrowseOcencaMaterials
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "good_browse_ocenca_materials"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Оценка: Покупные материалы"
        End Get
    End Property

    Public Overrides Sub Browse(ord As Order)

        Dim godt As New soldaro.shop.GoodData(500010)
        Dim oEntry As soldaro.shop.OrderEntry = Nothing

        If oEntry Is Nothing Then
            oEntry = New soldaro.shop.OrderEntry()
            With oEntry
                .Order = ord.ID
                .Parent = ord
                .GoodData = godt
                .Name = godt.Name
                .Code = godt.Code
                .Art = ""
                .Count = 1
                .Ed = godt.Ed
                .PrintVisible = True
                .Visible = True
                .Price = godt.LowPrice
                .SalePrice = godt.SalePrice
                .DiscountedPrice = godt.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With

            ' The entry is added only if the order's CanAddItem accepts it; otherwise Browse
            ' changes nothing.
            If ord.CanAddItem(oEntry) Then
                ord.AddItem(oEntry)
            End If

        End If

    End Sub

End Class
