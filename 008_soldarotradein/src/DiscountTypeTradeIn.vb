' Registers a trade-in discount type. A dialog form builds each new discount, and existing
' discounts of this type cannot be edited.
Imports soldaro.shop

Public Class DiscountTypeTradeIn
    Inherits DiscountType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 300
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Скидка Trade-In"
        End Get
    End Property

    Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
        Dim frm As New frmDiscountTypeTradeIn
        Return frm.CreateDiscount(order)
    End Function

    Public Overrides Function Edit(od As OrderDiscounts) As Boolean
        ' Returning False reports that no edit took place.
        Return False
    End Function
End Class
