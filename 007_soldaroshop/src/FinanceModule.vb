''' <summary>
''' Collects finance movements for an order. RequestFinanceByOrder creates an empty list, passes it
''' by reference to event handlers so they can fill it, and returns the list, which stays empty when
''' no handlers exist.
''' </summary>
Public Module FinanceModule

	Public Class FinanceMove
		Public Source As String = ""
		Public Description As String = ""
		Public Sum As Double = 0
		Public Contract As Integer = 0
	End Class

	Public Delegate Sub RequestFinanceMovingsByOrderEventHandler(ord As Order, ByRef e As List(Of FinanceMove))
	Public Event RequestFinanceMovingsByOrder As RequestFinanceMovingsByOrderEventHandler

	Public Function RequestFinanceByOrder(ord As Order) As List(Of FinanceMove)

		RequestFinanceByOrder = New List(Of FinanceMove)
		RaiseEvent RequestFinanceMovingsByOrder(ord, RequestFinanceByOrder)

	End Function

End Module
