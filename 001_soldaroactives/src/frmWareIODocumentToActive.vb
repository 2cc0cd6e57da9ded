Imports soldaro.pos
Imports soldaro.shop

Public Class frmWareIODocumentToActive
    Private WithEvents c_doc As WareDocument

    ''' <summary>
    ''' Edit only prepares the form from the document; it does not show it. A document with division
    ''' 0 takes the current division and its warehouse.
    ''' </summary>
    Public Sub Edit(ByVal doc As WareDocument)
        c_doc = doc
        If c_doc.Devision = 0 Then c_doc.Devision = DevisionServices.CurrentDevision.ID : c_doc.Warehouse = DevisionServices.CurrentDevision.Warehouse
        ' Under Mono a combo cell's value is the text picked (so the types' names are listed), and the grid ends the first edit when the window makes its BindingContext: made here beforehand.
        BindingContext = New BindingContext : colType.Items.AddRange((From t As DeviceType In DeviceType.DeviceTypes Select t.Name).ToArray)
        ' Items are loaded only for a saved document; a new one starts with an empty list.
        If Not c_doc.IsNew Then c_doc.FillItems()
        RefreshDocument()
    End Sub

    ''' <summary>
    ''' Rebuilds every control from c_doc, and each handler that changes the document calls it
    ''' afterwards. The division and manager shown come from the document's "devision" and "manager"
    ''' extra values, not from its Devision property.
    ''' </summary>
    Private Sub RefreshDocument()
        Text = c_doc.GetDefinition.Name & If(c_doc.IsNew, "", " №" & c_doc.ID)
        Dim dev As Integer = CInt(c_doc.GetEx("devision", "0"))
        lnkDevision.Text = If(dev > 0, shop.Devisions(CStr(dev)).Name, "не указано...")
        Dim mng As String = c_doc.GetEx("manager", "").ToLower
        lnkManager.Text = If(ManagersService.Managers.Contains(mng), CType(ManagersService.Managers(mng), Manager).Name, "не указан...")
        grdItems.Rows.Clear()
        For Each de As WareDocumentsEntry In c_doc.Items
            ' Entries store outgoing counts as negatives and the grid shows them positive, so
            ' Count -2 is shown as 2. Each row's Tag holds its entry, and the edit and delete
            ' handlers rely on that.
            grdItems.Rows(grdItems.Rows.Add(de.Code, de.GoodData.Name, -de.Count, de.Price, DeviceType.DeviceTypes(de.ExGet("type", "0")).Name, de.ExGet("serial", ""))).Tag = de
        Next
        ' A completed document locks the grid, the add and delete buttons and both links.
        Dim locked As Boolean = c_doc.IsCompleted
        grdItems.ReadOnly = locked : btnAdd.Enabled = Not locked : btnDelete.Enabled = Not locked
        lnkDevision.Enabled = Not locked : lnkManager.Enabled = Not locked
        ' Both share one spot, and Mono does not lay out a hidden anchored button: the one coming into view takes the place of the one in view.
        If btnAccept.Visible Then btnUnAccept.Bounds = btnAccept.Bounds Else btnAccept.Bounds = btnUnAccept.Bounds
        btnAccept.Visible = Not locked : btnUnAccept.Visible = locked
    End Sub

    Private Sub lnkDevision_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim d As shop.Devision = New shop.frmDevisionSelect().SelectDevision()
        If d Is Nothing Then Return
        ' A new division is written to the extra values and saved at once, while grid edits go
        ' through OnChangeItem instead.
        c_doc.SetEx("devision", CStr(d.ID))
        c_doc.SetEx("warehouse", CStr(d.Warehouse))
        c_doc.Save()
        RefreshDocument()
    End Sub

    Private Sub lnkManager_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkManager.LinkClicked
        Dim m As Manager = New frmManagerSelect().SelectManager()
        If m Is Nothing Then Return
        c_doc.SetEx("manager", m.UID)
        c_doc.Save()
        RefreshDocument()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim g As GoodData = New frmBrowser().SelectGood("")
        If g Is Nothing Then Return
        ' A new line starts as one unit out (count -1), in the document's division, with the type
        ' found at DeviceTypes(1).
        Dim de As WareDocumentsEntry = c_doc.CreateItem(g.Code)
        de.Devision = c_doc.Devision
        de.Count = -1
        de.ExSet("type", CStr(DeviceType.DeviceTypes(1).ID))
        ' On failure the error is shown, but the grid is still rebuilt from the document.
        If Not c_doc.AddItem(de) Then lordetra.ui.UI.Error(Session.LastException)
        RefreshDocument()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The current row's Tag is the entry to remove; the grid is then rebuilt from the
        ' remaining items.
        If grdItems.CurrentRow IsNot Nothing Then c_doc.RemoveItem(grdItems.CurrentRow.Tag) : RefreshDocument()
    End Sub

    Private Sub grdItems_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellEndEdit
        Dim r As DataGridViewRow = grdItems.Rows(e.RowIndex)
        Dim de As WareDocumentsEntry = r.Tag
        ' Reverses the display sign, so entering 3 stores -3. The type cell holds a name, which is
        ' mapped back to an ID through the first type with that name.
        de.Count = -CDbl(r.Cells(colCount.Index).Value)
        de.ExSet("type", CStr(DeviceType.DeviceTypes.Cast(Of DeviceType).First(Function(t) t.Name = r.Cells(colType.Index).Value).ID))
        de.ExSet("serial", CStr(r.Cells(colSerial.Index).Value))
        c_doc.OnChangeItem(de)
    End Sub

    Private Sub grdItems_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdItems.EditingControlShowing
        ' Under Mono F2 and Alt+Down only start the edit (no key reaches the list): the type's list opens here, once the editor stands in place.
        If TypeOf e.Control Is ComboBox Then BeginInvoke(Sub() If e.Control.Visible Then CType(e.Control, ComboBox).DroppedDown = True)
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' Acceptance needs the "devision" extra value, which only the division link sets.
        If c_doc.GetEx("devision", "") = "" Then lordetra.ui.UI.Warning("Не указано подразделение, в которое передаются активы") : Return
        ' The form is refreshed only after a successful completion; un-accepting refreshes in
        ' every case.
        If c_doc.CompleteDocument() Then RefreshDocument()
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        c_doc.UnCompleteDocument()
        RefreshDocument()
    End Sub
End Class
