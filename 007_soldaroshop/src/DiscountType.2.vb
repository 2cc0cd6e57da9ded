''' <summary>
''' Base class for pluggable order discount kinds. Subclasses supply identity, creation and editing;
''' this class decides whether a discount type applies and spreads a discount's total over the
''' order's entries. UpdateDiscount takes its entries from GetApplicableList and shares the total
''' out in proportion to each entry's value. It then puts any leftover on single-count items, and
''' after that in ever smaller steps per unit. Whatever still cannot be placed is taken off the
''' discount's sum.
''' </summary>
Public MustInherit Class DiscountType
	''' <summary>
	''' Entry codes left out when a discount covers the whole order rather than one entry.
	''' </summary>
	Dim c_skipcodes() As Integer = {500001}
	Private Shared c_items As Collection

	Public MustOverride ReadOnly Property ID As Integer
	Public MustOverride ReadOnly Property Name As String
	Public Overridable ReadOnly Property Priority As Double
		Get
			Return 100
		End Get
	End Property

	Public MustOverride Function CreateDiscount(order As Order) As OrderDiscounts
	Public MustOverride Function Edit(od As OrderDiscounts) As Boolean

	Public Overridable Function Applicable(order As Order) As Boolean
		If order.Items.Count = 0 Then Return False
		' An order with no items never qualifies; otherwise the right named "ord_disc" plus the
		' type's ID must hold the text "True".
		Return pos.Rights.GetRight("ord_disc" & ID) = "True"
	End Function

	Public Overridable Function GetApplicableList(order As Order, discount As OrderDiscounts) As List(Of OrderEntry)
		Dim appList As List(Of OrderEntry) = New System.Collections.Generic.List(Of OrderEntry)()

		' A positive Entry ties the discount to one entry ID, giving at most one entry. Entries
		' with a zero or negative DiscountedPrice are left out either way.
		If discount.Entry > 0 Then
			For Each oei As OrderEntry In order.Items
				If oei.ID = discount.Entry And oei.DiscountedPrice > 0 Then
					appList.Add(oei)
					Exit For
				End If
			Next
		Else
			For Each oei As OrderEntry In order.Items
				If Not c_skipcodes.Contains(oei.Code) And oei.DiscountedPrice > 0 Then appList.Add(oei)
			Next
		End If

		Return appList
	End Function

	Public Overridable Function UpdateDiscount(order As Order, discount As OrderDiscounts) As Boolean
		Dim dsum As Double = discount.Sum
		' A zero discount returns at once and nothing is saved.
		If dsum = 0 Then Return True

		Dim appList As List(Of OrderEntry) = GetApplicableList(order, discount)
		If appList.Count = 0 Then
			discount.Sum = 0
			Return discount.Save()
		End If

		Dim totalSum As Double = 0
		For Each oei As OrderEntry In appList
			totalSum += Math.Round(oei.DiscountedPrice * oei.Count, 2, MidpointRounding.AwayFromZero)
		Next

		Dim remainingSum As Double = dsum
		Dim entries = appList.OrderByDescending(Function(oei) oei.Sum)

		For Each oei As OrderEntry In entries
			Dim esum As Double = Math.Round(oei.DiscountedPrice * oei.Count, 2, MidpointRounding.AwayFromZero)
			' Each entry's share of the total. For example, 300 out of 400 gives 0.75, so 100 ×
			' 0.75 is 75.
			Dim percent As Double = Math.Round(esum / totalSum, 10, MidpointRounding.AwayFromZero)
			Dim eSumGet As Double = 0
			If oei.Count Mod 2 > 0 And oei.Count <> 1 Then
				eSumGet = Math.Floor(dsum * percent)
			Else
				' Counts of 1 or even counts are rounded down to tens, so the 75 above becomes 70;
				' other odd counts are rounded down to whole units.
				eSumGet = Math.Floor(dsum * percent / 10) * 10
			End If

			If Math.Round(eSumGet / oei.Count, 2, MidpointRounding.AwayFromZero) > 0 Then
				If (esum < eSumGet) Then eSumGet = esum

				' The amount is applied per unit, rounded down, and only while the unit price
				' stays above zero.
				If oei.DiscountedPrice - Math.Floor(eSumGet / oei.Count) > 0 Then
					eSumGet = Math.Floor(eSumGet / oei.Count)
					oei.AppendDiscount(discount, eSumGet)
					remainingSum = Math.Round(remainingSum - Math.Floor(eSumGet * oei.Count), 2, MidpointRounding.AwayFromZero)
				End If
			End If
		Next

		If remainingSum > 0 Then
			'Try Single item
			Dim entries4single = From oei In appList
				Where oei.Count = 1
				Order By oei.DiscountedPrice Descending

			For Each oei As OrderEntry In entries4single
				If oei.DiscountedPrice - oei.Discount > remainingSum Then
					oei.AppendDiscount(discount, remainingSum)
					remainingSum = 0
					Exit For
				Else
					Dim eSumGet As Double = oei.DiscountedPrice - oei.Discount
					' This takes 0.01 off the item's full remaining headroom, so the item keeps a
					' positive price.
					If oei.DiscountedPrice - oei.Discount - eSumGet = 0 Then eSumGet -= 0.01

					oei.AppendDiscount(discount, eSumGet)
					remainingSum = Math.Round(remainingSum - eSumGet, 2, MidpointRounding.AwayFromZero)
				End If
			Next
		End If

		If remainingSum > 0 Then
			'Last chance
			Dim entries4rest = From oei In appList
				Order By oei.Count

			Dim q As Double = 1
			' The same step q is applied again while any entry accepts it. When none does, q goes
			' 1, then 0.5, down in steps of 0.1 to 0.1, then in steps of 0.01 to 0.01, and then
			' the loop stops.
			While remainingSum > 0
				Dim ready As Boolean = False

				For Each oei As OrderEntry In entries4rest
					If (remainingSum >= oei.Count * q) And (oei.DiscountedPrice > oei.Discount + q) Then
						oei.AppendDiscount(discount, q)
						remainingSum = Math.Round(remainingSum - oei.Count * q, 2, MidpointRounding.AwayFromZero)
						If remainingSum = 0 Then Exit While
						ready = True
					End If
				Next

				If Not ready And q = 1 Then
					q = 0.5
				ElseIf Not ready And q > 0.1 Then
					q = Math.Round(q - 0.1, 2, MidpointRounding.AwayFromZero)
				ElseIf Not ready And q > 0.01 Then
					q = Math.Round(q - 0.01, 2, MidpointRounding.AwayFromZero)
				ElseIf Not ready Then
					Exit While
				End If
			End While
		End If

		If remainingSum > 0 Then
			With discount
				' The discount shrinks by the part that could not be placed, and it is saved only
				' in that case.
				.Sum = discount.Sum - remainingSum

				If Not .Save() Then Return False
			End With
		End If

		Return True
	End Function

	Public Overridable Sub CreateRights(rd As pos.RightsDefinitions.RightGroup)
	End Sub

	Public Shared ReadOnly Property Types As Collection
		Get
			' The plugin service fills this on first access, using the "soldaro." prefix, and
			' every later call shares that result.
			If c_items Is Nothing Then c_items = services.Plugin.GetPluginsByType(GetType(DiscountType), "soldaro.")
			Return c_items
		End Get
	End Property

End Class
