''' <summary>
''' Registers the incoming-goods invoice as a warehouse document type: it picks the create and edit
''' forms from the "wh_invoice_simple" right, and it hooks the global accept and un-accept events.
''' On accept it queues SQL into the event's batch. That SQL marks the linked outgoing document as
''' applied and records each item's price as the entry's first natural low price. It then runs
''' marking-code checks and updates directly on the session. Un-accept undoes the same steps in the
''' same order. A small abstract base for journals follows, with overridable defaults.
''' </summary>
Public Class WareIODocumentInvoice

	Inherits soldaro.shop.WareIODocument

	Public Overrides Sub CreateNew()
		' Creation is blocked unless the right is exactly the string "False". Any other stored
		' value, including a missing one that is not "False", leaves only existing documents
		' usable.
		If pos.Rights.GetRight("wh_invoice_simple") <> "False" Then
			lordetra.ui.UI.Warning("Вы можете использовать только существующие документы", Nothing)
		Else
			Dim frm As New frmCreateInvoice
			frm.ShowDialog(lordetra.ui.UI.PrimaryWindow)
		End If
	End Sub

	Public Overrides ReadOnly Property CanCheck() As Boolean
		Get
			Return True
		End Get
	End Property

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 0
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Приходная накладная"
		End Get
	End Property

	Public Overrides Sub Open(ByVal doc As soldaro.shop.WareDocument)
		' Opposite test from CreateNew: "False" opens the full invoice form, and anything else
		' opens the simple form. Both forms are MDI children of the primary window.
		If pos.Rights.GetRight("wh_invoice_simple") = "False" Then
			With New soldaro.shop.frmWareIODocumentInvoice
				.MdiParent = soldaro.pos.Program.PrimaryWindow
				.OpenDocument(doc)
			End With
		Else
			With New soldaro.shop.frmWareIODocumentInvoiceSimple
				.MdiParent = soldaro.pos.Program.PrimaryWindow
				.OpenDocument(doc)
			End With
		End If
	End Sub

	Public Overrides ReadOnly Property QuickAccess() As Boolean
		Get
			Return True
		End Get
	End Property

	Public Overrides ReadOnly Property QuickKey() As System.Windows.Forms.Keys
		Get
			Return Keys.Alt + Keys.F9
		End Get
	End Property

	Public Overrides ReadOnly Property LargeImage() As System.Drawing.Image
		Get
			Return My.Resources.box_down_32
		End Get
	End Property

	Public Overrides ReadOnly Property Description() As String
		Get
			Return "Предназначен для оформления прихода товара на склад подразделения"
		End Get
	End Property

	Public Sub New()
		' Each constructed instance subscribes its own handlers to the shared events. The type
		' check against ID (0) makes every handler ignore other document types.
		AddHandler GlobalEvents.WareDocumentCompleteAccept, Sub(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)

																If e.document.Type = ID Then
																	Dim t As String
																	' "outdocid" links this invoice to an outgoing
																	' document. An empty value means there is none, and
																	' that update is skipped.
																	t = e.document.GetEx("outdocid", "")
																	If t <> "" Then
																		e.sql.Add("update outvoice.dbo.OutvoiceDocument set docApplyed = getdate() where docID = " & SqlLiteral(t))
																	End If

																	For Each ent As WareDocumentsEntry In e.document.Items
																		Dim s As services.SQL.classSQLCollection = New services.SQL.classSQLCollection
																		s.Add("oreNaturalLowPrice", ent.Price, False)
																		s.Add("oreNaturalSource", e.document.GUID, False)
																		' The "is null" filter means only the first accepted
																		' invoice sets an entry's low price and source.
																		' Later invoices leave it unchanged.
																		e.sql.Add("update OrderEntry " & s.UpdateData() & " where oreCode = " & ent.Code & " and oreNaturalLowPrice is null")
																	Next

																	' This counts active marking rows whose codes also
																	' appear in this document. Any match, including this
																	' document's own rows if they are already active,
																	' aborts the accept before activation.
																	Dim count As Integer = Program.Session.ExecuteScalar(String.Format("SELECT count(*) FROM  [de].[dbo].[GoodsMarkirovka] where gmkWareActive=1 and gmkKIZ in (SELECT gmkKIZ FROM [de].[dbo].[GoodsMarkirovka] where [gmkWareDocument] = {0}) ", e.document.ID), False, Nothing)
																	If count > 0 Then
																		Throw New Exception("Уже имеются активные коды маркировок как в данном поступлении")
																	End If
																	' Unlike the lines added to e.sql, the check and
																	' this update run at once through the session.
																	Program.Session.Execute(String.Format("UPDATE [de].[dbo].[GoodsMarkirovka] SET gmkWareActive=1 where [gmkWareDocument] = {0} ", e.document.ID), False, Nothing)
																End If
															End Sub

		AddHandler GlobalEvents.WareDocumentCompleteUnAccept, Sub(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)

																  If e.document.Type = ID Then
																	  Dim t As String
																	  t = e.document.GetEx("outdocid", "")
																	  If t <> "" Then
																		  e.sql.Add("update outvoice.dbo.OutvoiceDocument set docApplyed = null where docID = " & SqlLiteral(t))
																	  End If
																	  ' Only entries whose source is this invoice's GUID
																	  ' are cleared, which reverses the accept step for
																	  ' the entries it claimed.
																	  e.sql.Add("update OrderEntry set oreNaturalLowPrice = null, oreNaturalSource = null  where oreNaturalSource = '" & e.document.GUID.ToString() & "'")

																	  ' Un-accept is refused if any marked item from this
																	  ' document already has a sale document.
																	  Dim count As Integer = Program.Session.ExecuteScalar(String.Format("SELECT count(*) FROM [de].[dbo].[GoodsMarkirovka] where [gmkSaleDocument] is not null  and [gmkWareDocument] = {0} ", e.document.ID), False, Nothing)
																	  If count > 0 Then
																		  Throw New Exception("Документ имеет маркированные позиции которые уже проданы!")
																	  End If

																	  Program.Session.Execute(String.Format("UPDATE [de].[dbo].[GoodsMarkirovka] SET gmkWareActive=0 where [gmkWareDocument] = {0} ", e.document.ID), False, Nothing)
																  End If
															  End Sub
	End Sub

	Private Shared Function SqlLiteral(ByVal value As String) As String
		' Wraps the value in quotes and doubles embedded quotes, so a'b becomes 'a''b'.
		Return "'" & value.Replace("'", "''") & "'"
	End Function

	Public Overrides Function ParceReturn(src As soldaro.shop.WareDocument, ret As Order) As Boolean
		' The return order receives a copy of all extended XML, plus a "sourceinvoice" pointing
		' back to this document's ID.
		ret.Ex.InnerXml = src.Ex.InnerXml
		ret.SetEx("sourceinvoice", src.ID)
		Return True
	End Function

End Class

''' <summary>
''' Base for journal entries: subclasses must give an ID, a name and an open action. The other
''' members default to empty, no images, not openable and the Other quick-access mode.
''' </summary>
Public MustInherit Class WareIOJournal

	Public Enum QuickAccessMode
		Large
		Small
		Other
	End Enum
	Public MustOverride ReadOnly Property ID() As String
	Public MustOverride ReadOnly Property Name() As String
	Public MustOverride Sub OpenJournal()

	Public Overridable ReadOnly Property Description() As String
		Get
			Return ""
		End Get
	End Property

	Public Overridable ReadOnly Property LargeImage() As System.Drawing.Image
		Get
			Return Nothing
		End Get
	End Property

	Public Overridable ReadOnly Property SmallImage() As System.Drawing.Image
		Get
			Return Nothing
		End Get
	End Property

	Public Overridable ReadOnly Property CanOpen() As Boolean
		Get
			Return False
		End Get
	End Property

	Public Overridable ReadOnly Property QuickAccess() As WareIOJournal.QuickAccessMode
		Get
			Return QuickAccessMode.Other
		End Get
	End Property

End Class
