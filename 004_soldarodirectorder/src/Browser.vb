''' <summary>
''' Keeps an in-memory list of order entries and raises ItemAdd or ItemRemove when entries go
''' through AddItem or RemoveItem; changes made directly on the Items list raise nothing. Setting
''' Contract to a positive value reads a discount percent and a price base from the contract's data.
''' When either differs from the current values, it stores them, reprices every entry and raises
''' DiscountChanged. GetSumm and Sum both total the entries; only GetSumm rounds each line.
''' BrowseDirect passes an order to a new frmDirectBrowser.
''' </summary>
Public Class MemoryOrder
    Private c_items As New List(Of DirectOrderEntry)
    Public Event ItemAdd(ByVal e As DirectOrderEntry)
    Public Event ItemRemove(ByVal e As DirectOrderEntry)
    Private c_contract As Integer = 0
    Public Property Contract As Integer
        Get
            Return c_contract
        End Get
        Set(value As Integer)
            c_contract = value
            ' A zero or negative contract only stores the number, and the discount settings keep
            ' their previous values.
            If (c_contract > 0) Then
                Dim con As New shop.Contract(c_contract, Nothing)
                Dim ad As Double = 0
                Dim bp As Integer = 0
                ' Each lookup sits in an empty Catch, so a missing node or unparsable text leaves
                ' the value at 0; g24 is tried first, and g0 is used only when g24 yields 0.
                Try : ad = CDbl(con.Ex("data")("discounts")("g24")?.InnerText) : Catch ex As Exception : End Try
                If (ad = 0) Then
                    Try : ad = CDbl(con.Ex("data")("discounts")("g0")?.InnerText) : Catch ex As Exception : End Try
                End If
                Try : bp = CInt(con.Ex("data")("discounts").GetAttribute("baseprice")) : Catch ex As Exception : End Try

                ' Entries are repriced only when the percent or the base actually changes.
                If ((ad <> Me.AdditionalDiscount) Or (bp <> Me.AdditionalDiscountBase)) Then
                    Me.AdditionalDiscount = ad
                    Me.AdditionalDiscountBase = bp
                    Me.RecalcPrices()
                    RaiseEvent DiscountChanged()
                End If
            End If
        End Set
    End Property
    Public Function GetSumm() As Double
        Dim ss As Double = 0
        For Each de In c_items
            ' Each line is rounded to 2 decimals with midpoints away from zero before summing, so
            ' PayPrice 0.125 with Count 1 adds 0.13.
            ss += Math.Round(de.PayPrice * de.Count, 2, MidpointRounding.AwayFromZero)
        Next
        Return ss
    End Function

    Public Sub RecalcPrices()
        For Each de In c_items
            ' SalePrice is the base when AdditionalDiscountBase is sale, otherwise Price; base 200
            ' with discount 15 gives 200 × 85 / 100 = 170 before RoundPrice.
            de.DiscountedPrice = services.Prices.RoundPrice(If(Me.AdditionalDiscountBase = SalePriceBase.sale, de.SalePrice, de.Price) * (100 - Me.AdditionalDiscount) / 100)
            If (de.PayPrice <> de.DiscountedPrice) Then de.PayPrice = de.DiscountedPrice
        Next
    End Sub

    Public Property AdditionalDiscount As Double = 0
    Public Enum SalePriceBase As Integer
        sale = 0
        lowprice = 1
    End Enum
    Public Property AdditionalDiscountBase As SalePriceBase = SalePriceBase.sale
    Public Event DiscountChanged()

    Public ReadOnly Property Sum As Double
        Get
            Dim ss As Double
            For Each ent In c_items
                ' Unlike GetSumm, lines are not rounded here.
                ss += ent.Count * ent.PayPrice
            Next
            Return ss
        End Get
    End Property

    Default Public ReadOnly Property Item(index As Integer) As DirectOrderEntry
        Get
            Return c_items.Item(index)
        End Get
    End Property

    Public ReadOnly Property Items As List(Of DirectOrderEntry)
        Get
            Return c_items
        End Get
    End Property


    Public Sub AddItem(de As DirectOrderEntry)
        c_items.Add(de)
        RaiseEvent ItemAdd(de)
    End Sub
    Public Sub RemoveItem(de As DirectOrderEntry)
        c_items.Remove(de)
        RaiseEvent ItemRemove(de)
    End Sub
End Class
Public Class BrowseDirect
    Inherits shop.GoodBrowser

    Public Overrides Sub Browse(ord As shop.Order)
        Dim bd As New frmDirectBrowser
        bd.Browse(ord)
    End Sub

    Public Overrides Function Applicable(ord As shop.Order) As Boolean
        Return MyBase.Applicable(ord)
    End Function

    Public Overrides ReadOnly Property ID As String
        Get
            Return "direct_order_browser"
        End Get
    End Property

    Public Overrides ReadOnly Property Title As String
        Get
            Return "Товары под заказ"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.package_add
        End Get
    End Property
End Class
