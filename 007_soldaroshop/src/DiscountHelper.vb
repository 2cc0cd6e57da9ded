''' <summary>
''' Wraps one Order, kept in a WithEvents field so this class can handle its events.
''' </summary>
Public Class DiscountHelper

	Public Sub New(ord As Order)
		c_order = ord
	End Sub

	Private WithEvents c_order As Order

End Class
