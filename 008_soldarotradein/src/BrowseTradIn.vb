''' <summary>
''' Offers a goods browser keyed "tradein" that opens a fresh trade-in form for an order, and
''' applies only to orders whose contract is a trade-in car sale, on credit or not.
''' </summary>
Public Class BrowseTradIn
    Inherits soldaro.shop.GoodBrowser

Public Overrides ReadOnly Property ID() As String
    Get
        Return "tradein"
    End Get
End Property

Public Overrides ReadOnly Property Title() As String
    Get
        Return "Автомобиль Trade-In"
    End Get
End Property

Public Overrides Sub Browse(ByVal ord As shop.Order)
    Dim f As New frmBrowseTradeIn
    f.Browse(ord)
End Sub

Public Overrides ReadOnly Property CanInternal() As Boolean
    Get
        Return True
    End Get
End Property

Public Overrides Function Applicable(ByVal ord As shop.Order) As Boolean
    Dim co As soldaro.shop.Contract = New soldaro.shop.Contract(ord.Contract, Nothing)
    ' Any other contract type makes the browser not applicable.
    Return New Integer() {shop.Contract.Types.SaleCarWithTradeIn, shop.Contract.Types.SaleCreditCarWithTradeIn}.Contains(co.Type)
End Function

End Class
