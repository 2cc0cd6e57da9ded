''' <summary>
''' Discount type with ID 0 for a fixed-sum discount. CreateDiscount makes a new OrderDiscounts for
''' the given order and returns it only when the edit is confirmed, otherwise Nothing. Edit opens
''' frmDiscountTypeSum, and the new record keeps its default Type 0, which equals this ID.
''' </summary>
Public Class DiscountTypeSum
	Inherits DiscountType

	Public Sub New()

	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 0
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Суммовая скидка"
		End Get
	End Property

	Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
		Dim od As New OrderDiscounts(0, Nothing)
		od.Order = order.ID
		If od.Edit Then
			Return od
		Else
			Return Nothing
		End If
	End Function

	Public Overrides Function Edit(od As OrderDiscounts) As Boolean
		Dim frm As New frmDiscountTypeSum
		Return frm.Edit(od)
	End Function

End Class
