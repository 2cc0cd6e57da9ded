''' <summary>
''' Бонусные баллы.
''' Если в заказе есть карта, то можно оплатить баллами, которые лежат на карте
''' </summary>
Public Class DiscountTypeBonuses : Inherits DiscountType
    ''' <summary>
    ''' Fixed identifier 2 returned for this discount type.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Бонусные баллы"
        End Get
    End Property

    Public Overrides Function Applicable(order As soldaro.shop.Order) As Boolean
        ' Only orders whose Card is greater than zero reach the base class check; zero or a
        ' negative value gives False without consulting the base class.
        If order.Card > 0 Then
            Return MyBase.Applicable(order)
        Else
            Return False
        End If
    End Function

    Public Overrides Function CreateDiscount(order As soldaro.shop.Order) As soldaro.shop.OrderDiscounts
        ' Creation goes to a new frmDiscountTypeBonusesCreate, and its CreateDiscount result is
        ' returned unchanged.
        Dim form As New frmDiscountTypeBonusesCreate()
        Return form.CreateDiscount(order)
    End Function

    Public Overrides Function Edit(od As soldaro.shop.OrderDiscounts) As Boolean
        ' Editing is always refused: returns False and shows nothing.
        Return False
    End Function
End Class
