' Adds a shop money-out line to an order. Browse builds a one-unit OrderEntry from a fixed good,
' with an empty name and prices taken from the good, and passes it to the editor of the good's
' definition. The line reaches the order only when the order accepts it and the editor reports
' success.
Imports soldaro.pos
Public Class BrowseMoneyOutput
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "shop_moneyout"

        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Магазин: Отчисление"

        End Get
    End Property

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim gd As New GoodData(500015)
        Dim newentry As OrderEntry = Nothing

        If newentry Is Nothing Then
            newentry = New OrderEntry(0)
            With newentry
                .Order = ord.ID
                .Parent = ord
                .GoodData = gd
                .Name = ""
                .Code = gd.Code
                .Art = ""
                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = gd.LowPrice
                .SalePrice = gd.SalePrice
                .DiscountedPrice = gd.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With

            If ord.CanAddItem(newentry) Then

                ' EditEntry runs before AddItem, so a cancelled or failed edit leaves the order
                ' unchanged.
                If gd.GetDefinition.EditEntry(newentry) Then
                    ord.AddItem(newentry)
                End If
            End If
        End If
    End Sub
End Class
