' Defines two warehouse document types that plug into shared document events through handlers
' added in their constructors; each handler acts only when the event's document type equals the
' class's ID. The vendor-return type cannot be created by hand, and its completion is rejected
' unless the contract applies to invoices. The write-off type checks before completion that every
' entry shares one division that has an "inventarisations" contract. On accept it adds a money
' record linked to the document's GUID, and on unaccept it deletes that record. Both steps go into
' the event's SQL list.
Imports soldaro.services.SQL

Public Class WareIODocumentVendorReturn
	Inherits WareIODocument

	Public Overrides ReadOnly Property Description() As String
		Get
			Return "Документ возврата недостачи по поставке"
		End Get
	End Property

	''' <summary>
	''' Only shows a warning; no document is saved here.
	''' </summary>
	Public Overrides Sub CreateNew()
		lordetra.ui.UI.Warning("Возвратная накладная формирируется на основании результатов проверки приходных накладных", Nothing)
	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 9
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Возврат поставщику"
		End Get
	End Property

	Public Overrides Sub Open(ByVal doc As WareDocument)
		Dim frm As New frmWareIODocumentVendorReturn
		frm.Open(doc)
	End Sub

	Public Sub New()
		AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf GlobalEvents_WareDocumentBeforeComplete
		AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf GlobalEvents_WareDocumentCompleteAccept
	End Sub

	''' <summary>
	''' Cancels completion and adds an error when the contract's application is anything other than
	''' invoices.
	''' </summary>
	Private Sub GlobalEvents_WareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
		If e.document.Type = ID Then
			If e.contract.GetDefinition.ContractApplication <> ContractType.ContractApplications.caInvoices Then
				e.cancel = True
				e.exceptions.Add(New Exception("Возврат поставщику возможен только по договорам поставки"))
			End If
		End If
	End Sub

	Private Sub GlobalEvents_WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
		If e.document.Type = ID Then
		End If
	End Sub

End Class

Public Class WareIODocumentUbitki
	Inherits WareIODocument

	''' <summary>
	''' A new document with ID 0 and this type is opened only if Save returns True.
	''' </summary>
	Public Overrides Sub CreateNew()
		Dim doc As New WareDocument(0, Nothing) With {.Type = ID}
		If doc.Save(Nothing) Then Open(doc)
	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 11
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Пересортица/списание/убытки"
		End Get
	End Property

	Public Overrides Sub Open(ByVal doc As WareDocument)
		Dim frm As New frmWareIODocumentCorrect With {.Text = Name, .UseSalePrice = True}
		With frm
			.btnImport.Visible = False
			.browseGoods.ShowNullsInDevision = True
			.OpenDocument(doc)
		End With
	End Sub

	Public Sub New()
		AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf GlobalEvents_WareDocumentBeforeComplete
		AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf GlobalEvents_WareDocumentCompleteAccept
		AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf GlobalEvents_WareDocumentCompleteUnAccept
	End Sub

	''' <summary>
	''' Checks run in order: empty document, mixed divisions, missing inventarisations contract. The
	''' mixed-division check cancels but does not return, so the contract error can also be
	''' reported.
	''' </summary>
	Private Sub GlobalEvents_WareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
		If e.document.Type = ID Then
			If e.document.Items.Count = 0 Then
				e.cancel = True
				e.exceptions.Add(New Exception("Документ пуст"))
				Exit Sub
			End If
			' The entry at index 1 sets the reference division that every other entry must match.
			Dim devisionID As Integer = CType(e.document.Items(1), WareDocumentsEntry).Devision
			For Each de As WareDocumentsEntry In e.document.Items
				If de.Devision <> devisionID Then
					e.cancel = True
					e.exceptions.Add(New Exception("Документ списания не может содержать позиции одновременно по нескольким отделам"))
					Exit For
				End If
			Next

			Dim d As New Devision(devisionID)
			If d.GetEx("inventarisations", "") = "" Then
				e.cancel = True
				e.exceptions.Add(New Exception("Для отдела " & d.Name & " не определен договор результатов инвентаризаций"))
				Exit Sub
			End If

			' Moves the document to the division's warehouse and division before it completes.
			e.document.Warehouse = d.Warehouse
			e.document.Devision = d.ID
		End If
	End Sub

	''' <summary>
	''' Total is Count × Price summed over entries, rounded to two places away from zero. For
	''' example, 2 × 12.5 + 1 × 0.125 = 25.125 gives 25.13.
	''' </summary>
	Private Sub GlobalEvents_WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
		If e.document.Type = ID Then
			Dim dv As Integer = CType(e.document.Items(1), WareDocumentsEntry).Devision
			Dim d As New Devision(dv)

			Dim money As New MoneyIO(0, Nothing)
			Dim sum As Double

			For Each de As WareDocumentsEntry In e.document.Items
				sum += de.Count * de.Price
			Next

			With money
				.Link = e.document.GUID
				' Converts the stored "inventarisations" value to the contract ID; the
				' before-complete check keeps it non-empty.
				.Contract = CInt(d.GetEx("inventarisations", ""))
				.Date = e.document.Date
				.PayDate = e.document.Date
				.IsInput = True
				.IsManual = False
				.State = MoneyIO.States.Executed
				.Type = 1
				.Sum = System.Math.Round(sum, 2, MidpointRounding.AwayFromZero)
				.Description = Name & " №" & e.document.ID & If(e.document.Comment = "", "", ", ") & e.document.Comment
			End With
			' The money insert joins the event's SQL batch instead of being executed here.
			e.sql.Add(money.SaveSQL())
			e.document.Warehouse = d.Warehouse
			e.document.Devision = d.ID

			Dim sql As New classSQLCollection
			With sql
				.Add("wdcWarehouse", d.Warehouse, False)
				.Add("wdcDevision", d.ID, False)
			End With
			' Writes the new warehouse and division to the document's row by its wdcID.
			e.sql.Add("update WareDocuments " & sql.UpdateData() & " where wdcID = " & e.document.ID)
		End If
	End Sub

	Private Sub GlobalEvents_WareDocumentCompleteUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
		If e.document.Type = ID Then
			' Reverses the accept step by deleting every money row whose link matches this
			' document's GUID.
			e.sql.Add("delete from MoneyIO where pioLink = '" & e.document.GUID.ToString & "'")
		End If
	End Sub

End Class
