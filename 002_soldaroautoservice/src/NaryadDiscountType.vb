Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Linq
Imports soldaro.services
Imports soldaro.pos

''' <summary>
'''     Базовый класс для скидок
''' </summary>
Public MustInherit Class NaryadDiscountType
#Region "Structures"
	Private Class DiscountResult
		''' <summary>
		'''     ID работы/детали
		''' </summary>
		Public ID As Integer = 0

		''' <summary>
		'''     Новая цена
		''' </summary>
		Public NewPrice As Double = 0

		''' <summary>
		'''     Старая цена
		''' </summary>
		Public Price As Double = 0

		''' <summary>
		'''     Количество
		''' </summary>
		Public Count As Double = 0

		''' <summary>
		'''     Чему дается скидка
		''' </summary>
		Public Type As Destinations = Destinations.Works

		''' <summary>
		'''     Сумма скидки
		''' </summary>
		Public Discount As Double = 0

		''' <summary>
		'''     Сумма строки
		''' </summary>
		Public ReadOnly Property Sum() As Double
			Get
				Return Math.Round(Price * Count, 2, MidpointRounding.AwayFromZero)
			End Get
		End Property

		'''<summary>
		''' сумма скидки
		'''</summary>
		Public ReadOnly Property DiscountSum() As Double
			Get
				Return Math.Round(Discount * Count, 2, MidpointRounding.AwayFromZero)
			End Get
		End Property
	End Class
#End Region

	''' <summary>
	'''     Назначение скидки
	''' </summary>
	Public Enum Destinations
		''' <summary>
		'''     Работы
		''' </summary>
		Works = 0

		''' <summary>
		'''     Материалы
		''' </summary>
		Materials = 1

		''' <summary>
		'''     Нераспределенная
		''' </summary>
		Both = 2
	End Enum

	Private Shared c_types As Collection

	Public MustOverride ReadOnly Property ID() As Integer

	Public MustOverride ReadOnly Property Name() As String

	''' <summary>
	'''     Чему предоставляется скидка
	''' </summary>
	Public MustOverride ReadOnly Property Destination() As Destinations

	Public Overridable Function Applicable(n As WorkNaryad) As Boolean
		' The right named nar_disc_ plus ID must hold exactly the string "True".
		Return Rights.GetRight(String.Format("nar_disc_{0}", ID)) = "True"
	End Function

	Public Overridable ReadOnly Property Priority As Integer
		Get
			Return 1000
		End Get
	End Property

	Public Overrides Function ToString() As String
		Return Name
	End Function

	Public Overridable Function GetSum(n As WorkNaryad, d As WorkNaryadDiscounts) As Double
		Dim s As Double = 0

		' Destination Both, or any other value, yields 0.
		If d.Destination = Destinations.Works Then
			Dim ws As List(Of WorkNaryadEntry) = GetWorks(n, d)
			s = ws.Select(Function(dti) dti.Sum).Sum
		ElseIf d.Destination = Destinations.Materials Then
			Dim ms As List(Of WorkNaryadMaterials) = GetMaterials(n, d)
			s = ms.Select(Function(dti) dti.Sum).Sum
		End If

		Return s
	End Function

	Public Overridable Function GetWorks(n As WorkNaryad, d As WorkNaryadDiscounts) As List(Of WorkNaryadEntry)
		Dim items As New List(Of WorkNaryadEntry)
		For Each w As WorkNaryadEntry In n.Works
			' A discount Entry of 0 covers every line; otherwise only the line with that ID is
			' covered. Lines with zero count, price or time are never discounted.
			If Not w.IsDiscarded And w.Count > 0 And w.FixedPrice > 0 And w.Time > 0 And (d.Entry = w.ID Or d.Entry = 0) Then
				items.Add(w)
			End If
		Next

		Return items
	End Function

	Public Overridable Function GetMaterials(n As WorkNaryad, d As WorkNaryadDiscounts) As List(Of WorkNaryadMaterials)
		Dim items As New List(Of WorkNaryadMaterials)
		For Each w As WorkNaryadEntry In n.Works
			For Each m As WorkNaryadMaterials In w.Materials
				' Materials with Client set, or with a zero price or count, are excluded.
				If Not m.Client And m.DiscountedPrice > 0 And m.Count > 0 And (d.Entry = m.ID Or d.Entry = 0) Then
					items.Add(m)
				End If
			Next
		Next

		Return items
	End Function

	''' <summary>
	'''     Округление вниз до второго знака
	''' </summary>
	''' <param name="src">число, которое нужно округлить</param>
	''' <returns>Округленное до второго знака</returns>
	Private Function RF(src As Double) As Double
		' Floors to two decimals, so 3.339 becomes 3.33.
		Return Math.Round(Math.Floor(src * 100) / 100, 2, MidpointRounding.AwayFromZero)
	End Function

	''' <summary>
	'''     Применяет скидку
	''' </summary>
	''' <param name="n">Наряд, к которому применяется скидка</param>
	''' <param name="sqls">Коллекция SQL-запросов</param>
	''' <returns>True в случае успешного выполнения, False в случае ошибки</returns>
	Public Overridable Function ApplyDiscount(n As WorkNaryad, d As WorkNaryadDiscounts, sqls As StringCollection) _
		As Boolean
		' Lines are sorted largest first, so when the budget runs short it is the smaller
		' lines that miss out, and leftover kopecks go to the larger lines first.
		Dim entireSum As Double = GetSum(n, d)
		Dim distributedSum As Double = 0
		Dim items As New List(Of DiscountResult)
		Dim wsum As Double = 0

		If d.Destination = Destinations.Works Then
			For Each i As WorkNaryadEntry In From dti In GetWorks(n, d) Order By (dti.Count*dti.FixedPrice*dti.Time) Descending
				items.Add(New DiscountResult() With
					{
						.ID = i.ID,
						.Count = i.Count,
						.Price = i.Time*i.FixedPrice,
						.Type = Destinations.Works
					})

				'Работы по цене без НДС
				wsum += Math.Round(i.Count*i.FixedPrice*i.Time, 2, MidpointRounding.AwayFromZero)
			Next
		ElseIf d.Destination = Destinations.Materials Then
			For Each i As WorkNaryadMaterials In From dti In GetMaterials(n, d) Order By (dti.DiscountedPrice*dti.Count) Descending
				items.Add(New DiscountResult() With
					{
						.ID = i.ID,
						.Count = i.Count,
						.Price = i.DiscountedPrice,
						.Type = Destinations.Materials
					})

				'Материалы без НДС
				wsum += Math.Round(i.Count*i.DiscountedPrice, 2, MidpointRounding.AwayFromZero)
			Next
		Else
			' No statements are added for a discount without a single target.
			Return False
		End If

		'Предварительное распределение
		For Each i As DiscountResult In items
			' Each line gets a share of the discount in proportion to its value, floored to
			' kopecks per unit. For example, a discount of 10 over three single-unit lines of
			' 30 each gives 3.33 per line, which leaves 0.01 undistributed.
			Dim singleDiscount As Double = RF((d.Sum*i.Sum)/wsum)
			singleDiscount = RF(singleDiscount/i.Count)

			' A line is skipped if its floored total would push the distributed amount past
			' the discount.
			If singleDiscount > i.Price Then singleDiscount = i.Price
			Dim discountSum As Double = RF(singleDiscount*i.Count)

			If discountSum + distributedSum <= d.Sum Then
				i.Discount += singleDiscount
				distributedSum += discountSum
			End If
		Next

		' Any remainder is first given whole to the first line with Count 1 whose price can
		' absorb it. In the 10 over 3 × 30 example, that line gets 3.34.
		If distributedSum < d.Sum Then
			'возможно в наряде только одна позиция. 
			'в таком случае, скидка при одном товаре в наряде - вся сумма скидки.
			'соответственно, проверим, если у нас 1 поз. в наряде,
			'то при округлении до 2/10коп. оно может не совпасть и мы не сможем 
			'до конца всего распределить.
			'т.к. все равно мы в цикле будем перебирать все позиции, то проверять 
			'при каждой позиции нет смысла, проверяем только $count=1
			For Each i As DiscountResult In items
				Dim discountAdd As Double = Math.Round(i.Discount + Math.Round(d.Sum - distributedSum, 2,
					MidpointRounding.AwayFromZero), 2, MidpointRounding.AwayFromZero)
				If i.Count = 1 And discountAdd <= i.Price Then
					i.Discount = discountAdd
					distributedSum = d.Sum

					Exit For
				End If
			Next

			If distributedSum < d.Sum Then
				While True
					Dim x As Boolean = False

					' Each pass adds one kopeck per unit to every line that can take it. A
					' line takes it only while the remainder covers Count × 0.01 and the
					' discount stays within the price.
					For Each i As DiscountResult In items
						' Можно добавить на count коп
						Dim discountAdd As Double = RF(i.Count*0.01)

						If (Math.Round(d.Sum - distributedSum, 2, MidpointRounding.AwayFromZero) >= discountAdd) _
							And ((i.Discount + discountAdd <= i.Price)) _
							Then
							i.Discount = RF(i.Discount + 0.01)
							distributedSum = RF(distributedSum + RF(i.Count*0.01))
							x = True
						End If
					Next

					' The loop ends once no line can take a kopeck or everything has been
					' spread.
					If Not x Or distributedSum = d.Sum Then
						Exit While
					End If
				End While

				' If kopecks are still left, for example 0.01 when every line has Count 2, the
				' discount itself is lowered to the spread amount and saved. Its total then
				' matches the sum of the line shares.
				If distributedSum < d.Sum Then
					'Скидка будет нами скорректирована
					d.Sum = distributedSum
					sqls.Add(d.SaveSQL())
				End If
			End If
		End If

		FixEntrys(items, d, sqls)

		Return True
	End Function

	Private Function GetEntry(i As DiscountResult, d As WorkNaryadDiscounts) As WorkNaryadDiscountsEntrys
		For Each e As WorkNaryadDiscountsEntrys In d.Entrys
			If e.Entry = i.ID And i.Type = e.Destination Then
				Return e
			End If
		Next

		Return Nothing
	End Function

	Private Sub FixEntrys(items As List(Of DiscountResult), d As WorkNaryadDiscounts, sqls As StringCollection)
		Dim entrys As New List(Of WorkNaryadDiscountsEntrys)
		' This list starts as a copy of all stored shares. Every line that keeps a positive
		' share is removed from it, and whatever remains is deleted in one statement. That
		' includes lines whose share fell to zero.
		entrys.AddRange(d.Entrys.ToArray())

		For Each i As DiscountResult In items
			Dim entry As WorkNaryadDiscountsEntrys = GetEntry(i, d)

			If entry Is Nothing Then
				If i.Discount > 0 Then
					entry = New WorkNaryadDiscountsEntrys(0)
					With entry
						.Destination = i.Type
						.Discount = d.ID
						.Entry = i.ID
						.Sum = i.Discount
						sqls.Add(.SaveSQL())
					End With
				End If
			Else
				If Not entry.Sum = i.Discount Then
					' Буду удалять!
					If i.Discount > 0 Then
						entrys.Remove(entry)

						Dim col As New soldaro.services.SQL.classSQLCollection
						col.Add("wndeSum", i.Discount, False)

						sqls.Add(String.Format("update [dbo].[WorkNaryadDiscountsEntrys] {0} where [wndeID] = {1}",
							col.UpdateData(), entry.ID))
					End If
				Else
					If i.Discount > 0 Then
						entrys.Remove(entry)
					End If
				End If
			End If
		Next

		' Удаляем строки
		If entrys.Count > 0 Then
			Dim tm As String = ""

			For Each e As WorkNaryadDiscountsEntrys In entrys
				tm &= (If(tm = "", "", ",")) & e.ID
			Next

			sqls.Add(String.Format("delete from [dbo].[WorkNaryadDiscountsEntrys] where [wndeID] in ({0})", tm))
		End If
	End Sub

	''' <summary>
	''' The plugin collection is loaded once and shared, keyed by the type ID as a string.
	''' </summary>
	Shared ReadOnly Property Types(id As Integer) As NaryadDiscountType
		Get
			If c_types Is Nothing Then
				c_types = Services.Plugin.GetPluginsByType(GetType (NaryadDiscountType))
			End If

			Return CType(c_types(CStr(id)), NaryadDiscountType)
		End Get
	End Property

	''' <summary>
	'''     Возвращает коллекцию типов скидок
	''' </summary>
	Shared ReadOnly Property Types() As Collection
		Get
			If c_types Is Nothing Then
				c_types = Services.Plugin.GetPluginsByType(GetType (NaryadDiscountType))
			End If

			Return c_types
		End Get
	End Property

	''' <summary>
	'''     Создание скидки
	''' </summary>
	''' <returns>True - если скидка создана</returns>
	Public MustOverride Function Create(n As WorkNaryad) As Boolean

	''' <summary>
	'''     Редактирование скидки
	''' </summary>
	''' <returns>True - если скидка отредактирована</returns>
	Public MustOverride Function Edit(d As WorkNaryadDiscounts) As Boolean
End Class
