' Defines the service-division good for bought-in parts. Its entries are edited in an external
' form, and the code and articul columns are hidden. It can be added only while the current
' division is a service division. Removing an entry deletes the cash output and money rows linked
' by the entry's GUID. The constructor subscribes to the global order complete and uncomplete
' events, and each handler collects the GUIDs of this good's entries in the order. It then appends
' one update that stamps or clears approval time and user on the linked CashOutputs rows.
Imports System.Collections.Specialized

Public Class GoodBuyedInService
	Inherits Good
	Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
		Return True
	End Function
	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 11
		End Get
	End Property
	Public Overrides ReadOnly Property NameEditMode As NameEditModes
		Get
			Return NameEditModes.external
		End Get
	End Property
	Public Overrides Function EditEntry(oe As OrderEntry) As Boolean
		Dim res As New frmGoodBuyedInService
		Return res.Edit(oe)
	End Function
	Public Overrides ReadOnly Property ShowCode As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overrides ReadOnly Property ShowArticul As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overrides Function CanAddToo(d As Order) As Boolean
		' Any non-service division rejects the good before the base-class checks run.
		If CurrentDevision.Type <> lordetra.services.Devision.DevisionType.Service Then Return False
		Return MyBase.CanAddToo(d)
	End Function
	Public Overrides Function RemoveOrderEntry(oe As OrderEntry) As Boolean
		Dim sqls As New StringCollection
		' Both deletes are keyed on the entry GUID and go together to ExecuteCollection, whose
		' Boolean result is returned.
		sqls.Add("delete from CashOutputs where [outLink] = '" & oe.GUID.ToString & "'")
		sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & oe.GUID.ToString & "'")
		Return Session.ExecuteCollection(sqls, False)
	End Function
	Public Overrides Sub RefreshByRemoved(this As OrderEntry, removed As OrderEntry)
	End Sub
	Public Overrides Sub RefreshLinked(this As OrderEntry, changed As OrderEntry)
	End Sub
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Покупные запчасти (сервис)"
		End Get
	End Property

	Public Sub New()
		MyBase.New
		' Every instance adds its own handlers, so each constructed instance contributes its own
		' update when an order event fires.
		AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OrderCompleteAccept
		AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OrderUnCompleteAccept
	End Sub

	Private Sub OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		Dim wo As String = ""
		For Each oe As OrderEntry In e.order.Items
			' Only entries whose good type equals this class's ID are collected; two matching
			' entries give "'g1', 'g2'".
			If oe.GoodData.Type = ID Then
				wo &= If(wo = "", "", ", ") & "'" & oe.GUID.ToString & "'"
			End If
		Next
		' With no matching entries no statement is added, so an empty IN list never occurs.
		If wo <> "" Then
			Dim SQLs As New soldaro.services.SQL.classSQLCollection
			With SQLs
				' The True flag passes getdate() and suser_sname() as server expressions, so the
				' database fills in the time and login.
				.Add("[outApply]", "getdate()", True)
				.Add("[outApplyer]", "suser_sname()", True)
			End With
			' The statement is appended to e.sqls rather than executed here.
			e.sqls.Add("update [dbo].[CashOutputs] " & SQLs.UpdateData & " where [outLink] in (" & wo & ")")
		End If
	End Sub
	Private Sub OrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
		Dim wo As String = ""
		For Each oe As OrderEntry In e.order.Items
			If oe.GoodData.Type = ID Then
				wo &= If(wo = "", "", ", ") & "'" & oe.GUID.ToString & "'"
			End If
		Next
		If wo <> "" Then
			Dim SQLs As New soldaro.services.SQL.classSQLCollection
			With SQLs
				' Nothing with False clears approval time and user on the same rows, reversing the
				' completion stamp.
				.Add("[outApply]", Nothing, False)
				.Add("[outApplyer]", Nothing, False)
			End With
			e.sqls.Add("update [dbo].[CashOutputs] " & SQLs.UpdateData & " where [outLink] in (" & wo & ")")
		End If
	End Sub


End Class
