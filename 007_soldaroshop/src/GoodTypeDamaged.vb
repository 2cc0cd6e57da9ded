''' <summary>
''' Handles stock checks and stock movements for marked-down goods, and describes the good type with
''' ID 29, whose name can't be edited, whose count can and whose code is hidden. Each new instance
''' subscribes shared handlers to three global order events. Before completion, an order holding any
''' entry with Code 500027 is checked by a stored procedure, and each row it returns cancels the
''' order with a shortfall message. On accept, every such entry queues an insert into GoodsDamagedIO
''' with a negated count. On un-accept, one delete of every row linked to the order GUID is queued.
''' </summary>
Public Class GoodTypeDamaged
	Inherits Good

	Public Sub New()
		AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeCompleted
		AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OrderCompleteAccept
		AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OrderUnCompleteAccept
	End Sub

  Private Shared Sub OrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
		' A handler earlier in the chain has already cancelled, so the stock check is skipped.
		If e.cancel = True Then Exit Sub
		Dim found = False
		For Each ore As OrderEntry In e.ord.Items
			If ore.Code = 500027 Then
				found = True
				Exit For
			End If
		Next
		If found Then
			Dim rs = Program.Session.ExecuteReader(String.Format("exec dbo.damaged_CheckEnds {0}", e.ord.ID))
			Do While rs.Read
				e.exceptions.Add(New Exception(String.Format("На складе уцененных товаров не достаточно товара <b>{1}</b> (рег. №{0}) в кол-ве <b>{2:n}</b> ед.", rs("gdmID"), rs("gdmName"), rs("lost"))))
				' Every returned row adds its own exception, so all shortfalls are reported
				' together rather than only the first.
				e.cancel = True
			Loop
			rs.Close()
		End If
	End Sub
	Private Shared Sub OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		For Each ore As OrderEntry In e.order.Items
			If ore.Code = 500027 Then
				Dim q As New services.SQL.classSQLCollection
				With q
					.Add("[gdioLink]", e.order.GUID)
					.Add("[gdioItem]", ore.GetEx("damagedid", 0))
					' The stock is written as outgoing, so an entry with Count 3 records -3.
					.Add("[gdioCount]", -ore.Count)
					.Add("[gdioDevision]", ore.Devision)
					.Add("[gdioComment]", String.Format("Реализация №{0} от {1}", e.order.ID, e.order.Date.ToShortDateString()))
				End With
				' The statement is only queued in e.sqls; running it is left to whoever raised the
				' event.
				e.sqls.Add("insert into [dbo].[GoodsDamagedIO] " & q.InsertData())
			End If
		Next
	End Sub
	Private Shared Sub OrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		Dim found = False
		For Each ore As OrderEntry In e.order.Items
			If ore.Code = 500027 Then
				found = True
				Exit For
			End If
		Next
		' One delete by order GUID removes every row the accept handler inserted, however many
		' entries there were.
		If found Then e.sqls.Add(String.Format("delete from [dbo].[GoodsDamagedIO] where [gdioLink] = '{0}'", e.order.GUID.ToString))
	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 29
		End Get
	End Property
	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Уцененный товар"
		End Get
	End Property
	Public Overrides ReadOnly Property NameEditMode() As Good.NameEditModes
		Get
			Return Good.NameEditModes.none
		End Get
	End Property
	Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
		Return False
	End Function
	Public Overrides ReadOnly Property CanEditCount() As Boolean
		Get
			Return True
		End Get
	End Property
	Public Overrides ReadOnly Property EntryType() As Good.EntryTypes
		Get
			Return Good.EntryTypes.etGood
		End Get
	End Property
	Public Overrides ReadOnly Property ShowCode() As Boolean
		Get
			Return False
		End Get
	End Property

End Class
