''' <summary>
''' Тип скидки 11 - Тендерная скидка
''' </summary>
Public Class DiscountTypeTender
    Inherits DiscountTypePerPosition

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 11
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Тендерная скидка"
        End Get
    End Property

    Public Overrides Function Applicable(ByVal order As Order) As Boolean
        Dim cnt As Contract = New Contract(order.Contract)
        ' Depends on contract type 1 alone. The base rule is not consulted, unlike
        ' DiscountTypeAvito.
        Return cnt.Type = 1
    End Function

    Public Overrides Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        Dim frm As New frmDiscountTypePerPosition
        frm.Text = Name
        ' Lets the form accept values below zero. Passing Nothing means no prepared goods list is
        ' supplied.
        frm.AllowLessZero = True
        Return frm.CreateDiscount(order, Me.ID, Nothing)
    End Function

End Class
