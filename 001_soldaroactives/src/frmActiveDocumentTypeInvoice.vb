' Shows one active document as an incoming-invoice window inside the primary MDI window and writes
' edits straight back to that document. Open stores the document, fills the controls through
' LoadInfo, then shows the form. The Load handler then clears c_loading, so the change handlers
' save only user edits and not the initial fill. Number, date, contract and division changes go
' through the document's Save, while the comment is written by a direct SQL update. The document's
' CompletedChanged event re-locks or unlocks the editable controls.
Imports taa.ui

Public Class frmActiveDocumentTypeInvoice
	''' <summary>
	''' WithEvents lets the CompletedChanged handler below receive this document's events.
	''' </summary>
	Private WithEvents c_doc As ActiveDocuments


	Public ReadOnly Property Document() As ActiveDocuments
		Get
			Return c_doc
		End Get
	End Property

	''' <summary>
	''' LoadInfo runs before Show, so the controls are filled while c_loading is still True, and the
	''' Load event fires only afterwards.
	''' </summary>
	Public Sub Open(ByVal doc As ActiveDocuments)
		c_doc = doc
		LoadInfo()
		Me.MdiParent = pos.PrimaryWindow
		Me.Show()
	End Sub

	Private Sub RefreshLockState()
		btnComplete.Visible = False
		btnUncomplete.Visible = False
		' Only one of the two buttons stays visible: Complete when Completed is unset, Uncomplete
		' otherwise.
		If c_doc.Completed = Nothing Then
			btnComplete.Visible = True
		Else
			btnUncomplete.Visible = True
		End If
		txtNumber.ReadOnly = c_doc.IsCompleted
		calDate.Enabled = Not c_doc.IsCompleted
		lnkChangeCont.Enabled = Not c_doc.IsCompleted
	End Sub

	Private Sub RefreshContract()
		If c_doc.Contract = Nothing Then
			lnkCont.Text = "без договора"
			lblClinet.Text = "без договора"
		Else
			Dim c As New shop.Contract(c_doc.Contract, Nothing)
			Dim cl As New shop.Client(c.Client, Nothing)
			lnkCont.Text = c.GetDefinition.Name & " №" & c.ID & " от " & c.Date.ToShortDateString
			lblClinet.Text = cl.Name & " (ИНН: " & cl.INN & ")"
		End If
	End Sub

	Private Sub RefreshDev()
		' Only a division value above Nothing (the type's default) is looked up; otherwise the
		' link shows the not-selected text.
		If c_doc.Devision > Nothing Then
			Dim _d As shop.Devision = shop.Devisions(CStr(c_doc.Devision))
			Dim _w As New pos.Warehouse(_d.Warehouse, Nothing)
			' When the warehouse and division share a name it is shown once, otherwise as
			' "warehouse / division".
			If _d.Name = _w.Name Then
				lnkWare.Text = _d.Name
			Else
				lnkWare.Text = _w.Name & " / " & _d.Name
			End If
		Else
			lnkWare.Text = "Не выбран"
		End If
	End Sub

	Private Sub LoadInfo()
		Me.Text = "Приходная накладная №" & c_doc.ID
		With c_doc
			txtNumber.Text = .InNumber
			calDate.Value = .Date
			txtComment.Text = .Comment
			.ReloadItems()
		End With
		RefreshContract()
		RefreshLockState()
		RefreshDev()
		CtrlActiveDocumentEntry1.SetDocument(c_doc)
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Starts True so the text and date changes made by LoadInfo are ignored, and stays True until
	''' the form's Load event.
	''' </summary>
	Private c_loading As Boolean = True
	Private Sub frmActiveDocumentTypeInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		c_loading = False
	End Sub

	Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCont.Click
		Dim _c As shop.Contract = (New shop.frmSelectContract).SelectContract
		' When the selector returns Nothing, the contract is cleared and saved rather than left
		' unchanged.
		If _c IsNot Nothing Then
			With c_doc
				.Contract = _c.ID
				If .Save Then
					RefreshContract()
				End If
			End With
		Else
			With c_doc
				.Contract = Nothing
				If .Save Then
					RefreshContract()
				End If
			End With
		End If
	End Sub

	Private Sub txtNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
		If c_loading = True Then Exit Sub
		With c_doc
			.InNumber = txtNumber.Text.Trim
			' On a failed save the session's last exception is shown, while the in-memory value
			' keeps the edit.
			If .Save(Nothing) = False Then UI.Error(publicdata.Session.LastException, Nothing)
		End With
	End Sub

	Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
		If c_loading = True Then Exit Sub
		With c_doc
			.Date = calDate.Value
			If .Save(Nothing) = False Then UI.Error(publicdata.Session.LastException, Nothing)
		End With
	End Sub
	Private Sub btnComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComplete.Click
		' No refresh happens here; the document's CompletedChanged event triggers
		' RefreshLockState.
		c_doc.Complete()
	End Sub

	Private Sub btnUncomplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncomplete.Click
		c_doc.UnComplete()
	End Sub

	Private Sub c_doc_CompletedChanged() Handles c_doc.CompletedChanged
		RefreshLockState()
	End Sub

	Private Sub lnkCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCont.Click
		If c_doc.Contract > Nothing Then
			Dim c As New shop.Contract(c_doc.Contract, Nothing)
			c.Open()
		End If
	End Sub

	Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
		If c_loading Then Exit Sub
		c_doc.Comment = txtComment.Text.Trim
		' The comment bypasses Save and is written with an update keyed on actdID; the in-memory
		' Comment is set first so both agree.
		Dim _s As New soldaro.services.SQL.classSQLCollection
		With _s
			.Add("actdComment", txtComment.Text.Trim, False)
		End With
		publicdata.Session.Execute("update ActiveDocuments " & _s.UpdateData & " where actdID = " & c_doc.ID, False, Nothing)
	End Sub

	Private Sub lnkWare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkWare.Click
		Dim d As shop.Devision = (New shop.frmDevisionSelect).SelectDevision
		If d IsNot Nothing Then
			With c_doc
				.Devision = d.ID
				If .Save() = True Then
					RefreshDev()
				Else
					UI.Error(publicdata.Session.LastException)
				End If
			End With
		End If
	End Sub
End Class
