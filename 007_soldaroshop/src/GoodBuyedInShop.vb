''' <summary>
''' Defines a kind of good, type 19, whose order lines are edited in their own dialog, always allow
''' name editing and use contract discounts. Any change to a line resets its count to 1. Removing a
''' line deletes the CashOutputs and MoneyIO rows linked to its GUID. The constructor subscribes to
''' global order accept and unaccept events. On accept, the handler adds an update that stamps the
''' linked CashOutputs rows with an apply time and user, and on unaccept, it adds an update that
''' clears them.
''' </summary>
Public Class GoodBuyedInShop : Inherits Good
#Region "Проверка разрешения на редактирование наименования товара в самом заказе"
	Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
		Return True
	End Function
#End Region
	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 19
		End Get
	End Property
	Public Overrides ReadOnly Property NameEditMode() As NameEditModes
		Get
			Return NameEditModes.external
		End Get
	End Property
#Region "Диалог редактирования строки заказа"
	''' <summary>
	''' Диалог редактирования строки заказа
	''' </summary>
	''' <param name="oe">редактируемая строка заказа</param>
	''' <returns>в случае успешного редактирования - Истина</returns>
	Public Overrides Function EditEntry(ByVal oe As OrderEntry) As Boolean
		Dim fr As New frmGoodBuyedInShop
		Return fr.Edit(oe)
	End Function
#End Region
#Region "Учет контрактных скидок"
	Public Overrides ReadOnly Property UseContractDiscounts As Boolean
		Get
			Return True
		End Get
	End Property
#End Region

	Public Overrides ReadOnly Property ShowCode As Boolean
		Get
			Return False
		End Get
	End Property

	Public Overrides ReadOnly Property ShowArticul As Boolean
		Get
			Return True
		End Get
	End Property

#Region "Удаление позиций из заказа"
	Public Overrides Function RemoveOrderEntry(oe As OrderEntry) As Boolean
		Dim sqls As New Specialized.StringCollection
		'Удаление затрат
		sqls.Add("delete from CashOutputs where [outLink] = '" + oe.GUID.ToString + "'")
		'Удаление расходов на с\с и доходов от реализации
		sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" + oe.GUID.ToString + "'")
		' Both deletes are sent as one collection, and the result of that execution is returned as
		' the removal result.
		Return Program.Session.ExecuteCollection(sqls, False)
	End Function
#End Region

	Public Overrides Sub RefreshByRemoved(this As OrderEntry, removed As OrderEntry)
		'Ничего не делаем
	End Sub

	Public Overrides Sub RefreshChanged(changed As OrderEntry)
		' Whatever count was entered, a changed line of this type ends up with count 1.
		changed.Count = 1
	End Sub

	Public Overrides ReadOnly Property Name As String
		Get
			Return "Покупные запчасти"
		End Get
	End Property

	Public Sub New()
		' Each new instance adds its own handlers, and nothing here removes them.
		AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
		AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept
	End Sub

	'Так как собственная продажа покупных запчастей не приносит прибыли....
	Private Sub OnOrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		Dim oes As String = ""
		For Each oe As OrderEntry In e.order.Items
			If oe.GoodData.Type = ID Then
				' Builds a quoted, comma-separated GUID list for the IN clause; for example, two
				' matching lines give 'g1', 'g2'.
				oes = oes & If(oes = "", "", ", ") & "'" & oe.GUID.ToString & "'"
			End If
		Next
		' An order with no lines of this type adds nothing, so an empty IN () is never produced.
		If oes <> "" Then
			Dim sqlc As New soldaro.services.SQL.classSQLCollection
			With sqlc
				' getdate() and suser_sname() are SQL Server functions, so the stamp takes the
				' server's time and login.
				.Add("[outApply]", "getdate()", True)
				.Add("[outApplyer]", "suser_sname()", True)
			End With
			' The statement is only appended to the event's SQL collection and is not executed
			' here.
			e.sqls.Add("update [dbo].[CashOutputs] " & sqlc.UpdateData & " where [outLink] in (" & oes & ")")
		End If
	End Sub

	'Так как собственная продажа покупных запчастей не приносит прибыли....
	Private Sub OnOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		Dim oes As String = ""
		For Each oe As OrderEntry In e.order.Items
			If oe.GoodData.Type = ID Then
				oes = oes & If(oes = "", "", ", ") & "'" & oe.GUID.ToString & "'"
			End If
		Next
		If oes <> "" Then
			Dim sqlc As New soldaro.services.SQL.classSQLCollection
			With sqlc
				' Clears the same two fields that the accept handler stamps.
				.Add("[outApply]", Nothing, False)
				.Add("[outApplyer]", Nothing, False)
			End With
			e.sqls.Add("update [dbo].[CashOutputs] " & sqlc.UpdateData & " where [outLink] in (" & oes & ")")
		End If
	End Sub
End Class
