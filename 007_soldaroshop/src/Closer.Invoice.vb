' Defines the closing actions that can resolve discrepancy entries of a check package (WareCheck)
' against its source warehouse document. Each action has a string ID, a display Name and an
' IsMustBeMe weight computed from one ApplyData entry, and some also give a Scope. DoAction
' applies the action to a list of entries, and UnAction reverses it for the whole check. The
' shortfall formula Count - CheckCount + MaterialReturn recurs throughout: a positive value drives
' the document-based actions, and some actions only hide check entries. The document-based actions
' tag their documents with actionid and sourcecheck, so a rerun finds and rebuilds the same
' document instead of creating a second one.
Imports System.ComponentModel
Imports taa.ui
Imports soldaro.store
Imports soldaro.pos

''' <summary>
''' BeforeClose is left empty, and IsMustBeMe always returns 0, so this action never puts weight on
''' any entry by itself.
''' </summary>
Public Class CloserInvoiceActionCrossDrop
	Inherits CloserInvoiceAction
	Public Overrides Sub BeforeClose(wc As WareCheck)

	End Sub
	Public Overrides ReadOnly Property ID As String
		Get
			Return "cross"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As soldaro.shop.WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		Dim mustBeMe As Integer = 0

		Return mustBeMe
	End Function
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Перекрестные расхождения"
		End Get
	End Property
	Public Overrides Function DoAction(source As soldaro.shop.WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		' Joins the check entry IDs into a comma list, e.g. IDs 5, 8 and 9 give "5,8,9" for the IN
		' clause.
		Dim wceids As String = ""
		For Each item As WareCheckCloser.ApplyData In items
			wceids &= If(wceids = "", "", ",") & item.CheckEntryID
		Next

		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 1 where [wceID] in (" & wceids & ")")
		' Success is judged only by Session.LastException being Nothing after the update.
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		' Unhides every hidden entry of the check, not just the ones this action hid, so undoing
		' one hiding action also restores entries hidden by the other hiding actions on the same
		' check.
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 0 where [wceHidden] = 1 and [wceDocument] = " & check.ID)
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
End Class
Public Class CloserInvoiceActionDrop
	Inherits CloserInvoiceAction
	Public Overrides ReadOnly Property ID As String
		Get
			Return "drop"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As soldaro.shop.WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		Dim mustBeMe As Integer = 0

		' Weights a shortfall at 90, above every other weight in this file. For example, Count 10,
		' CheckCount 7 and MaterialReturn 0 give 3 > 0.
		If we.Count - we.CheckCount + we.MaterialReturn > 0 Then
			mustBeMe = 90
		End If

		Return mustBeMe
	End Function
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Списание с корректировочной счет-фактурой"
		End Get
	End Property
	Public Overrides Function DoAction(source As soldaro.shop.WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		' Looks up a document already built for this check by its actionid and sourcecheck tags.
		' IsNull turns a missing row into 0, which makes the WareDocument below new.
		Dim returnid As Integer = DatabaseServices.IsNull(Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments] where [wdcType] = 15 and wdEx.value('(data/actionid)[1]','varchar(20)') = 'drop' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)

		Dim doc As WareDocument = New WareDocument(returnid)

		' A new document takes its contract, warehouse and division from the source and links to
		' the check's GUID. The tags written here are what the lookup above finds on a later run.
		If doc.IsNew Then
			doc.Type = WareDocument.Types.VendorReturn
			doc.Contract = source.Contract
			doc.Link = check.GUID
			doc.Warehouse = source.Warehouse
			doc.Devision = source.Devision
			doc.Comment = "Возвраты по пакету проверки №" & check.ID & ", " & source.GetDefinition.Name & " №" & source.ID & " (" & source.ExternalNumber & ")"

			doc.SetEx("actionid", ID)
			doc.SetEx("sourcecheck", check.ID)
			doc.SetEx("sourcedocument", source.ID)

			If doc.Save Then

			Else
				UI.Error("Ошибка при создании документа возврата с КСФ: " & Session.LastException.Message)
				Return False
			End If
		Else
			' A reused document must be uncompleted before it can be cleared and refilled. If it
			' still reads as completed after the reload, the method throws rather than edit a
			' posted document.
			If doc.IsCompleted Then
				doc.UnCompleteDocument()
				doc.Reload()

				If doc.IsCompleted Then Throw New Exception("Созданный ранее документ снабжения для данного пакета проверки с №" & returnid & " уже проведен. Снимите его с проведения и повторите попытку.")
			End If

			doc.Clear()
		End If
		' FillItems loads the source entries so that item.Link can be resolved by its string key
		' below.
		source.FillItems()
		For Each item As WareCheckCloser.ApplyData In items
			' Entries with no Link, and entries without a positive shortfall, are skipped without
			' error.
			If item.Link > 0 Then
				If item.Count - item.CheckCount + item.MaterialReturn > 0 Then
					If Not source.Items.Contains(CStr(item.Link)) Then Throw New Exception($"Не найден исходный складской документ. Ссылка: {item.Link}, пакет проверки: {check.ID}")
					Dim wde As WareDocumentsEntry = source.Items(CStr(item.Link))
					' The goods definition builds the return line for the shortfall quantity, e.g.
					' 10 - 7 + 0 = 3 units, into doc. Any failure throws and stops the loop.
					If Not wde.GoodData.GetDefinition.CreateReturn(source, wde, item.Count - item.CheckCount + item.MaterialReturn, doc) Then Throw New Exception("Не удалось сформировать возврат по позиции: " & wde.Name)
				End If
			Else

			End If
		Next

		doc.CompleteDocument()
		doc.Reload()

		' The result is the completed state reread after completion, not the return value of
		' CompleteDocument.
		Return doc.IsCompleted
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		Dim returnid As Integer = DatabaseServices.IsNull(Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments] where [wdcType] = 15 and wdEx.value('(data/actionid)[1]','varchar(20)') = 'drop' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)

		' With no tagged document there is nothing to undo, so the method reports success.
		If returnid > 0 Then
			Dim drdoc As WareDocument = New WareDocument(returnid)

			If drdoc.IsCompleted Then drdoc.UnCompleteDocument()
			drdoc.Reload()

			Return Not drdoc.IsCompleted
		End If
		Return True
	End Function
	Public Overrides ReadOnly Property Scope As String
		Get
			Return "Недостача"
		End Get
	End Property
End Class
Public Class CloserInvoiceActionDropWithMoney
	Inherits CloserInvoiceAction
	Public Overrides ReadOnly Property ID As String
		Get
			Return "dropwithmoney"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As soldaro.shop.WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		Dim mustBeMe As Integer = 0

		If we.Count - we.CheckCount + we.MaterialReturn > 0 Then
			' Weights a shortfall at 30, below the 90 of CloserInvoiceActionDrop for the same
			' entry.
			mustBeMe = 30
		End If

		Return mustBeMe
	End Function
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Списание со списанием долга (не рекомендуется)"
		End Get
	End Property
	Public Overrides Function DoAction(source As soldaro.shop.WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		' Finds the document tagged for this check by actionid and sourcecheck, so a rerun refills
		' the same document.
		Dim drid As Integer = DatabaseServices.IsNull(Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments]" &
										" where [wdcType] = 12 and wdEx.value('(data/actionid)[1]','varchar(20)') = 'dropwithmoney' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)

		Dim dr As New WareDocument(drid)

		If dr.IsNew Then
			With dr
				.Type = WareDocument.Types.Drop
				.Contract = source.Contract
				.Warehouse = source.Warehouse
				.Devision = source.Devision
				.Comment = "Результаты по пакету проверки №" & check.ID & ", " & source.GetDefinition.Name & " №" & source.ID & " (" & source.ExternalNumber & ")"

				.SetEx("actionid", ID)
				.SetEx("sourcecheck", check.ID)
				.SetEx("sourcedocument", source.ID)
			End With
		Else
			If dr.IsCompleted Then
				dr.UnCompleteDocument()
				dr.Reload()

				If dr.IsCompleted Then Throw New Exception("Созданный ранее документ снабжения для данного пакета проверки с №" & drid & " уже проведен. Снимите его с проведения и повторите попытку.")
			End If

			dr.Clear()
		End If
		' Each entry becomes a line with the negated shortfall, so a shortfall of 3 gives Count
		' -3. The line also records the check ID, the link and the original name. If a line cannot
		' be added, the method throws.
		For Each it In items
			Dim drit As WareDocumentsEntry = dr.CreateItem(it.Code)
			If dr.CanAdd(drit) Then
				drit.ExSet("checkid", check.ID)
				drit.ExSet("link", it.Link)
				drit.ExSet("originalname", it.OriginalName)
				drit.Count = -(it.Count - it.CheckCount + it.MaterialReturn)
				drit.Devision = it.Devision
				dr.AddItem(drit)
			Else
				Throw New Exception("Невозможно добавить позицию [" & it.Code & "] в документ снабжения №" & dr.ID)
			End If
		Next
		dr.CompleteDocument()
		dr.Reload()

		' The money record is only booked once the document reads as completed after the reload.
		If dr.IsCompleted Then
			Dim summ As Double = 0
			For Each it As WareCheckCloser.ApplyData In items
				' Each entry adds its price times its shortfall, rounded to 2 places with midpoint
				' values away from zero. For example, price 12.5 and a shortfall of 3 add 37.5.
				summ += Math.Round(it.Price * (it.Count - it.CheckCount + it.MaterialReturn), 2, MidpointRounding.AwayFromZero)
			Next

			' Books an executed payment linked to the check GUID with the negated total (-37.5 in
			' the example above). It is dated at the check's first close, or now if that date is
			' unset.
			Dim mio As New MoneyIO With {.Link = check.GUID, .IsInput = True, .Date = If(check.FirstClose = Date.MinValue, Now, check.FirstClose), .PayDate = .Date, .Sum = -summ, .Type = MoneyIO.Types.Payment, .State = MoneyIO.States.Executed, .Devision = check.Devision, .Contract = source.Contract, .Description = "Недостача по документу №" & source.ExternalNumber & " (рег. №" & source.ID & ") от " & source.Date.ToShortDateString & ", Акт №" & check.ID}
			If mio.Save Then
				Return True
			Else

			End If

			Return False
		End If
		Return False
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		Dim drid As Integer = DatabaseServices.IsNull(Session.ExecuteScalar("select wdcID from [dbo].[WareDocuments]" &
										" where [wdcType] = 12 and wdEx.value('(data/actionid)[1]','varchar(20)') = 'dropwithmoney' and isnull(wdEx.value('(data/sourcecheck)[1]','int'),0) = " & check.ID), 0)

		If drid > 0 Then
			Dim dr As WareDocument = New WareDocument(drid)

			If dr.IsCompleted Then dr.UnCompleteDocument()
			dr.Reload()
			' Once the document is undone, the debt write-off DoAction booked goes too, as the
			' surplus-with-money action undoes its own.
			If Not dr.IsCompleted Then Session.QueryExecute("delete from [dbo].[MoneyIO] where [pioLink] = @p0", check.GUID.ToString)

			Return Not dr.IsCompleted
		End If
		Return True
	End Function
	Public Overrides ReadOnly Property Scope As String
		Get
			Return "Недостача"
		End Get
	End Property
End Class

Public Class CloserInvoiceActionDiscard
	Inherits CloserInvoiceAction
	Public Overrides ReadOnly Property ID As String
		Get
			Return "discard"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As soldaro.shop.WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		Dim mustBeMe As Integer = 0

		If we.Count - we.CheckCount + we.MaterialReturn > 0 Then
			' Weights a shortfall at only 2, so this action ranks below the drop actions for the
			' same entry.
			mustBeMe = 2
		End If

		Return mustBeMe
	End Function

	Public Overrides ReadOnly Property Name As String
		Get
			Return "Отказ в возврате"
		End Get
	End Property
	Public Overrides Function DoAction(source As soldaro.shop.WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		Dim wceids As String = ""
		For Each item As WareCheckCloser.ApplyData In items
			wceids &= If(wceids = "", "", ",") & item.CheckEntryID
		Next

		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 1 where [wceID] in (" & wceids & ")")
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		' As with the other hiding actions, this restores every hidden entry of the check.
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 0 where [wceHidden] = 1 and [wceDocument] = " & check.ID)
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
End Class
Public Class CloserInvoiceActionToWareHidden
	Inherits CloserInvoiceActionToWare
	Public Overrides ReadOnly Property Scope As String
		Get
			Return "Излишки"
		End Get
	End Property
	Public Overrides ReadOnly Property ID As String
		Get
			Return "towarehidden"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		' Weights 85 only for a surplus with no material return, e.g. Count 5 and CheckCount 7.
		' Any MaterialReturn other than 0 gives 0.
		If we.CheckCount > we.Count And we.MaterialReturn = 0 Then Return 85
		Return 0
	End Function
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Оприходовать без уведомления поставщика"
		End Get
	End Property
	Public Overrides Function DoAction(source As WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		Dim wceids As String = ""
		For Each item As WareCheckCloser.ApplyData In items
			wceids &= If(wceids = "", "", ",") & item.CheckEntryID
		Next

		' The entries are hidden first, and the inherited DoAction runs only if the update raised
		' no exception.
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 1 where [wceID] in (" & wceids & ")")
		If Session.LastException Is Nothing Then
			Return MyBase.DoAction(source, cont, check, items)
		End If
		Return False
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		' Entries are unhidden before the inherited UnAction runs. If the update fails, the
		' inherited undo is skipped and the method returns False.
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 0 where [wceHidden] = 1 and [wceDocument] = " & check.ID)
		If Session.LastException Is Nothing Then
			Return MyBase.UnAction(check)
		End If
		Return False
	End Function
End Class

Public Class CloserInvoiceActionMistake
	Inherits CloserInvoiceAction
	Public Overrides ReadOnly Property ID As String
		Get
			Return "mistake"
		End Get
	End Property
	Public Overrides Function IsMustBeMe(source As soldaro.shop.WareDocument, cont As Contract, we As WareCheckCloser.ApplyData) As Integer
		Dim mustBeMe As Integer = 0

		' Any entry with a non-empty Comment gets weight 1, the lowest nonzero weight in this
		' file, whatever its counts are.
		If we.Comment <> "" Then
			mustBeMe = 1
		End If

		Return mustBeMe
	End Function
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Ошибка в нашей номенклатуре"
		End Get
	End Property
	Public Overrides Function DoAction(source As soldaro.shop.WareDocument, cont As Contract, check As WareCheck, items As List(Of WareCheckCloser.ApplyData)) As Boolean
		Dim wceids As String = ""
		For Each item As WareCheckCloser.ApplyData In items
			wceids &= If(wceids = "", "", ",") & item.CheckEntryID
		Next

		' Only hides the entries and creates no document, like the cross and discard actions.
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 1 where [wceID] in (" & wceids & ")")
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
	Public Overrides Function UnAction(check As WareCheck) As Boolean
		Session.Execute("update [dbo].[WareCheckEntry] set [wceHidden] = 0 where [wceHidden] = 1 and [wceDocument] = " & check.ID)
		If Session.LastException Is Nothing Then Return True
		Return False
	End Function
End Class
