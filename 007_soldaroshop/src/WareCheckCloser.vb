' Defines two warehouse document kinds, a cache of per-destination reduce counts for a stock
' check, and a plugin framework for closing stock checks. Each document kind subscribes a shared
' handler to the global document-accept event. When an accepted document has that kind's type code
' (12 or 13) and its contract allows internal balance, the handler queues SQL for a negative
' internal money record equal to the document's total. Closers are found as plugins and chosen by
' source type through GetCloser. They read a check's discrepancies through GetResults, and
' reopening deletes linked money and ware records and clears the closed marker.
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui
Imports System.Collections.Generic

Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Collections.Specialized

Public Class WareIODocumentInvoicer
	Inherits WareIODocument

	''' <summary>
	''' Manual creation is refused with an alert instead of opening an editor.
	''' </summary>
	Public Overrides Sub CreateNew()
		UI.Alert("Формирование документа данного типа не доступно", Nothing)
	End Sub

	Public Sub New()
		' The handler runs for every accepted document and filters itself by type code 12, which
		' matches ID below.
		AddHandler soldaro.shop.GlobalEvents.WareDocumentCompleteAccept, AddressOf GetSupplyMixDocumentEvent
	End Sub
	Private Shared Sub GetSupplyMixDocumentEvent(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
		If e.document.Type <> 12 Then
			Return
		End If
		' AndAlso short-circuits, so GetDefinition is called only when the document has a
		' contract; documents without a contract, or whose contract disallows internal balance,
		' get no money record.
		If Not (e.document.Contract > 0 AndAlso e.contract.GetDefinition().CanInternalBalance) Then
			Return
		End If
		Dim MutualMoneyCash As Double = 0
		For Each wde As soldaro.shop.WareDocumentsEntry In e.document.Items
			MutualMoneyCash += Math.Round(wde.Count * wde.Price, 2, MidpointRounding.AwayFromZero)
		Next
		With New soldaro.shop.MoneyIOInternal(0, Nothing)

			.Date = e.document.Date
			.Contract = e.document.Contract
			.Devision = e.document.Devision
			' The document GUID links this money record to the document that produced it.
			.Link = e.document.GUID
			.Manual = False
			.Summ = -Math.Round(MutualMoneyCash, 2, MidpointRounding.AwayFromZero)
			.Description = "Гашение документа снабжения №" & e.document.ID
			' Only SQL text is queued into the batch carried by the event arguments; nothing is
			' written here, so the record exists only if that batch is executed.
			e.sql.Add(.SaveSQL())
		End With
	End Sub

	Public Overrides ReadOnly Property Description() As String
		Get
			Return "Документ отдела снабжения. Содержит корректировки склада по процессам снабжения."
		End Get
	End Property
	Public Overrides ReadOnly Property QuickAccess() As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overrides ReadOnly Property ID() As Integer
		Get
			' Must stay equal to the type code tested in GetSupplyMixDocumentEvent.
			Return 12
		End Get
	End Property
	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Документ снабжения"
		End Get
	End Property
	Public Overrides Sub Open(ByVal doc As soldaro.shop.WareDocument)
		With New frmWareIODocumentInvoicer()
			.OpenMe(doc)
		End With
	End Sub
End Class


Public Class WareIODocumentInvoceNoMoney
	Inherits WareIODocumentInvoice

	Public Sub New()
		AddHandler soldaro.shop.GlobalEvents.WareDocumentCompleteAccept, AddressOf GetSupplyMixDocumentEvent
	End Sub

	''' <summary>
	''' Same computation as the type-12 handler, but it reacts only to type code 13 and uses its own
	''' description.
	''' </summary>
	Private Shared Sub GetSupplyMixDocumentEvent(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
		If e.document.Type <> 13 Then
			Return
		End If
		If Not (e.document.Contract > 0 AndAlso e.contract.GetDefinition().CanInternalBalance) Then
			Return
		End If
		Dim MutualMoneyCash As Double = 0
		For Each wde As soldaro.shop.WareDocumentsEntry In e.document.Items
			MutualMoneyCash += Math.Round(wde.Count * wde.Price, 2, MidpointRounding.AwayFromZero)
		Next
		With New soldaro.shop.MoneyIOInternal(0, Nothing)

			.Date = e.document.Date
			.Contract = e.document.Contract
			.Devision = e.document.Devision
			.Link = e.document.GUID
			.Manual = False
			.Summ = -Math.Round(MutualMoneyCash, 2, MidpointRounding.AwayFromZero)
			.Description = "Гашение при проведении прихода без оплаты №" & e.document.ID
			e.sql.Add(.SaveSQL())
		End With
	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			' Matches the type code 13 filtered by the handler above.
			Return 13
		End Get
	End Property
	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Приходная накладная (без оплаты)"
		End Get
	End Property

	Public Overrides ReadOnly Property LargeImage() As System.Drawing.Image
		Get
			Return Nothing
		End Get
	End Property
	Public Overrides ReadOnly Property QuickAccess() As Boolean
		Get
			Return False
		End Get
	End Property
End Class

Public Class WareCheckReduceCache

	''' <summary>
	''' Keyed by entry ID as a string; each value is an EntryItem whose collection maps destination
	''' ID, as a string, to a count.
	''' </summary>
	Private c_items As New Collection
	Public ReadOnly Property Items() As Collection
		Get
			Return c_items
		End Get
	End Property
	''' <summary>
	''' Returns 0 when either the entry or the destination is absent, so a missing row reads the
	''' same as a stored zero.
	''' </summary>
	Public Function GetCount(ByVal entry As Integer, ByVal shop As Integer) As Double
		If Not c_items.Contains(CStr(entry)) Then
			Return 0
		End If
		Dim itm As EntryItem = c_items(CStr(entry))
		If Not itm.Items.Contains(CStr(shop)) Then
			Return 0
		End If
		Return CDbl(itm.Items(CStr(shop)))
	End Function

	Public Sub New(ByVal check As soldaro.shop.WareCheck)
		' One query loads every reduce row whose entry belongs to the given check.
		Dim dr As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * " & _
			"from [dbo].[WareCheckEntryReduce] " & _
			"where [wcerEntry] in (select [wceID] from [dbo].[WareCheckEntry] where [wceDocument] = " & check.ID & ")",
			False, Nothing)
		Dim itm As EntryItem

		While dr.Read()
			' The EntryItem is created on the first row for an entry, so later rows for that entry
			' are added to it.
			If Not c_items.Contains(CStr(dr("wcerEntry"))) Then
				Dim ie As New EntryItem
				ie.Entry = dr("wcerEntry")
				c_items.Add(ie, CStr(ie.Entry))
			End If
			itm = c_items(CStr(dr("wcerEntry")))
			' A second row with the same entry and destination makes Collection.Add raise an
			' error, so each pair may appear only once.
			itm.Items.Add(dr("wcerCount"), CStr(dr("wcerDestination")))
		End While
		dr.Close()
	End Sub

	Public Class EntryItem
		Public Entry As Integer
		Public Items As New Collection
	End Class


End Class

Public MustInherit Class WareCheckCloser
	''' <summary>
	''' Filled on first access to Closers and kept in a shared field afterwards.
	''' </summary>
	Private Shared c_closers As Collection
	Public MustOverride ReadOnly Property ID() As String
	Public MustOverride ReadOnly Property Name() As String
	Public MustOverride ReadOnly Property HandledTypes() As Integer()
	Public MustOverride Function DoClose(ByVal wc As soldaro.shop.WareCheck) As Boolean
	Public MustOverride Function DoOpen(ByVal wc As soldaro.shop.WareCheck) As Boolean

	''' <summary>
	''' Returns the first closer, in collection order, whose HandledTypes contains the type, or
	''' Nothing; if two closers declare the same type, the earlier one wins.
	''' </summary>
	Public Shared Function GetCloser(ByVal sourcetype As Integer) As WareCheckCloser
		For Each closer As WareCheckCloser In WareCheckCloser.Closers
			If closer.HandledTypes.Contains(sourcetype) Then
				Return closer
			End If
		Next
		Return Nothing
	End Function

	Public Shared ReadOnly Property Closers() As Collection
		Get
			If c_closers Is Nothing Then
				c_closers = soldaro.services.Plugin.GetPluginsByType(GetType(WareCheckCloser))
			End If
			Return c_closers
		End Get
	End Property
	''' <summary>
	''' Selects only entries needing action: linked entries whose expected count differs from the
	''' counted sum (a missing count counts as 0), entries with a positive return quantity, and
	''' entries with a comment.
	''' </summary>
	Public Shared Function GetResults(ByVal packet As soldaro.shop.WareCheck) As List(Of ApplyData)
		Dim dr As SessionReader = Program.Session.ExecuteReader("select * " & _
			"from [warecheck_Entry] " & _
			" left outer join [dbo].[warecheck_Counts] on [wccEntry] = [wceID] " & _
			" where [wceDocument] = " & packet.ID & " and (([wceCount] <> ISNULL([wccSum], 0) and wceLink <> 0) or wceToReturn > 0 or wceComment <> '')",
			False, Nothing)

		Dim r As New List(Of ApplyData)
		While dr.Read()
			Dim itm As New ApplyData

			With itm
				.CheckEntryID = dr("wceID")
				.Link = dr("wceLink")
				' Expected minus counted, rounded to two places; e.g. wceCount 10 and wccSum 7.5
				' give 2.5, and with no count row it is the full 10.
				.ReturnCount = Math.Round(dr("wceCount") - DatabaseServices.IsNull(dr("wccSum"), 0), 2, MidpointRounding.AwayFromZero)
				.Devision = dr("wceDevision")
				.Code = dr("wceCode")
				' Article and name are filled only when a catalogue code is present; otherwise
				' they keep their empty defaults.
				If Not IsDBNull(dr("tvCode")) Then
					.Art = dr("tvArt")
					.Name = dr("tvName")
				End If
				.OriginalName = dr("wceName")
				' Document count and price are read only for linked entries; unlinked entries keep
				' 0.
				If .Link > 0 Then
					.Count = dr("wdeCount")
					.Price = dr("wdePrice")
				End If
				If Not IsDBNull(dr("tvSalePrice")) Then
					.SalePrice = dr("tvSalePrice")
				Else
					.SalePrice = 0
				End If

				.MaterialReturn = dr("wceToReturn")
				If Not IsDBNull(dr("wccSum")) Then
					.CheckCount = dr("wccSum")
				Else
					.CheckCount = 0
				End If
				.Comment = dr("wceComment")
			End With
			r.Add(itm)
		End While
		dr.Close()
		Return r
	End Function

	''' <summary>
	''' Shared event, so one subscription receives closings from every closer; handlers receive sqls
	''' and can add statements to it.
	''' </summary>
	Public Shared Event PacketClose(ByVal packet As soldaro.shop.WareCheck, ByVal results As List(Of ApplyData), ByVal sqls As StringCollection)
	''' <summary>
	''' An override must call this base method, or PacketClose is not raised.
	''' </summary>
	Public Overridable Sub PacketReady(ByVal packet As soldaro.shop.WareCheck, ByVal results As List(Of ApplyData), ByVal sqls As StringCollection)
		RaiseEvent PacketClose(packet, results, sqls)
	End Sub
	''' <summary>
	''' Empty by default; an override can add SQL to sqls.
	''' </summary>
	Public Overridable Sub PacketUnReady(ByVal packet As soldaro.shop.WareCheck, ByVal sqls As StringCollection)

	End Sub

	Public ReadOnly Property CanClose() As Boolean
		Get
			' The right key is built from the closer ID, e.g. wh_check_close_moving, and the right
			' must equal the string True exactly.
			Return soldaro.pos.Rights.GetRight("wh_check_close_" & ID) = "True"
		End Get
	End Property

	''' <summary>
	''' One row produced by GetResults, plus the action chosen for it and that action's settings.
	''' </summary>
	Public Class ApplyData


		Public Property Link As Integer

		Public Property CheckEntryID As Integer = 0

		''' <summary>
		''' Если связано
		''' </summary>
		Public ReadOnly Property IsLinked As Boolean
			Get
				Return Me.Link > 0
			End Get
		End Property
		''' <summary>
		''' количество
		''' </summary>
		Public Property CheckCount As Double = 0

		''' <summary>
		''' Количество для перемещения
		''' </summary>
		Public Property ReturnCount As Double = 0

		''' <summary>
		''' Вернуть
		''' </summary>
		Public Property MaterialReturn As Double = 0

		''' <summary>
		''' Комментарий
		''' </summary>
		Public Property Comment As String = ""

		''' <summary>
		''' Комментарий переноса
		''' </summary>
		Public Property OverComment As String = ""

		''' <summary>
		''' Информация по позиции
		''' </summary>
		Public Property Code As Integer = 0
		Public Property Art As String = ""
		Public Property Name As String = ""
		Public Property OriginalName As String = ""
		Public Property Count As Double = 0
		Public Property Price As Double = 0
		Public Property SalePrice As Double = 0
		Public Property Devision As Integer = 0

		Public Property SelectedAction As CloserInvoiceAction

		Public Property ActionConfig As CloserInvoiceAction.ConfigData
	End Class
End Class
Public Class WareCheckCloserMoving
	Inherits WareCheckCloser

	Public Overrides ReadOnly Property HandledTypes() As Integer()
		Get
			' Only source type 1 is routed to this closer by GetCloser.
			Return New Integer() {1}
		End Get
	End Property

	Public Overrides ReadOnly Property ID() As String
		Get
			Return "moving"
		End Get
	End Property
	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Перемещение"
		End Get
	End Property

	Public Overrides Function DoClose(ByVal wc As soldaro.shop.WareCheck) As Boolean
		With New frmWareCheckCloserMoving()

			' The form's result is converted to Boolean, and the check is reloaded only on
			' success.
			If CType(.CloseCheck(wc), Boolean) Then
				wc.Reload()
				Return True
			Else
				Return False
			End If
		End With
	End Function

	Public Overrides Function DoOpen(ByVal wc As soldaro.shop.WareCheck) As Boolean
		Dim sqls As New StringCollection
		With sqls
			' Money and ware records linked to the check GUID are deleted before the closed marker
			' and closer are cleared; all three statements go in one collection.
			.Add("delete from MoneyIO where pioLink = '" & wc.GUID.ToString & "'")
			.Add("delete from WareIO where wioLink = '" & wc.GUID.ToString & "'")
			.Add("update [dbo].[WareCheck] set [wchClosed] = null, [wchCloser] = null where [wchID] = " & wc.ID)
		End With
		If Program.Session.ExecuteCollection(sqls, False) Then
			wc.Reload()
			Return True
		Else
			' On failure, the session's last exception is shown and the check is not reloaded.
			UI.Error(Program.Session.LastException, Nothing)
			Return False
		End If
	End Function
End Class
