Imports taa.ui

Partial Public Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Документы"

    Private Sub documents_CollapsedChanged(sender As System.Object, e As System.EventArgs) Handles documents.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = sender
        If grd.Collapsed Then Exit Sub

        ' Loads the documents linked to the expanded order through the OrderDocumentLinks table;
        ' the parent order row's Tag holds the order ID used in the subquery.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from shop_OrderDocuments where oddID in (select odlDocument from [dbo].[OrderDocumentLinks] where odlOrder = " & grd.ParentDataRow.Tag & ")", False, Nothing)

        ' Rows are cleared and refilled on every expand, so collapsing and re-expanding reloads
        ' the documents from the database.
        grd.DataRows.Clear()
        Dim doc As Xceed.Grid.DataRow
        While reader.Read
            doc = grd.DataRows.AddNew
            ' The row Tag keeps the document ID; ShowDoc and DocumentContext later read it back
            ' through the cell's ParentRow.
            doc.Tag = reader("oddID")
            With doc.Cells
                .Item("docNumber").Value = CType(reader("oddNumber"), Integer)
                .Item("docDate").Value = CType(reader("oddDate"), DateTime)
                .Item("docCont").Value = CType(reader("oddContract"), Integer)
                ' The type code in oddType is looked up in Program.DocumentTypes so the grid shows
                ' the type's Name rather than the raw code.
                Dim dType As DocumentType = Program.DocumentTypes.Item(CType(reader("oddType"), String))
                .Item("docType").Value = dType.Name
                .Item("docAuthor").Value = CType(reader("mngName"), String)
                .Item("docID").Value = CType(reader("oddID"), Integer)
                ' A NULL oddOutputed means the document has not been output yet, and the cell
                ' stays empty.
                If Not IsDBNull(reader("oddOutputed")) Then _
                    .Item("itmOutputed").Value = CType(reader("oddOutputed"), DateTime)
                ' EndEdit commits the filled cell values to the new detail row before the next row
                ' is added.
                doc.EndEdit()
            End With
            doc = Nothing
        End While
        reader.Close()
    End Sub

    Private Sub ShowDoc(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick
        ' Builds a fresh OrderDocument from the document ID in the row Tag, and lets the
        ' document's type definition decide how to display it.
        Dim doc As New OrderDocument(CInt(sender.ParentRow.tag), Nothing)
        doc.TypeDefinition.Show(doc)
    End Sub

    ''' <summary>
    ''' Handles right-clicks on the document detail cells and opens the shared document context menu
    ''' for that row.
    ''' </summary>
    Private Sub DocumentContext(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate2Column1.MouseUp, celldataRowTemplate2Column11.MouseUp, celldataRowTemplate2Column12.MouseUp, celldataRowTemplate2Column13.MouseUp, celldataRowTemplate2Column14.MouseUp, celldataRowTemplate2Column15.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ScreenPosition As Point = System.Windows.Forms.Cursor.Position
            ' Subtracting e.X moves the menu to the cell's left edge, and subtracting e.Y minus
            ' the row height puts it just below the row; for example, a cursor at (500, 300) with
            ' e at (40, 8) and a row height of 20 gives (460, 312).
            ScreenPosition.X = ScreenPosition.X - e.X
            ScreenPosition.Y = ScreenPosition.Y - (e.Y - sender.ParentRow.Height)
            With ctxDocuments
                ' The menu's Tag holds a document freshly loaded for this click, and every context
                ' menu handler below reads it from there.
                .Tag = New OrderDocument(CInt(sender.ParentRow.Tag), Nothing)
                .Show(ScreenPosition)
            End With
        End If
    End Sub

    Private Sub ctxDocuments_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ctxDocuments.Opening
        Dim doc As OrderDocument = ctxDocuments.Tag
        ' A set Outputed date means the document has already been output, so deleting it is
        ' blocked and the same button switches to returning it; the return is allowed only when
        ' the right sd_allowreturn reads the string "True".
        If doc.Outputed <> Nothing Then
            btnDeleteDoc.Enabled = False
            btnMakeOutput.Text = "Вернуть документ"
            btnMakeOutput.Enabled = (soldaro.pos.Rights.GetRight("sd_allowreturn") = "True")
        Else
            btnMakeOutput.Enabled = True
            btnDeleteDoc.Enabled = True
            btnMakeOutput.Text = "Пометить как выданный"
        End If
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim doc As OrderDocument = ctxDocuments.Tag
        ' Delegates printing to the document's type definition and passes 1 and True as its
        ' arguments.
        doc.TypeDefinition.Print(doc, 1, True)
    End Sub

    Private Sub btnMakeOutput_Click(sender As System.Object, e As System.EventArgs) Handles btnMakeOutput.Click
        Dim doc As OrderDocument = ctxDocuments.Tag
        ' Repeats the Outputed check made when the menu opened, so the button either returns the
        ' document or marks it as output.
        If doc.Outputed <> Nothing Then
            If doc.MakeReturn = False Then
                Dim msg As String = "."
                ' The alert adds the session's last exception message when there is one, and
                ' otherwise ends the sentence with a period.
                If Program.Session.LastException IsNot Nothing Then msg = ": " & Program.Session.LastException.Message
                UI.Alert("Не удалось вернуть документ" & msg, Nothing)
            End If
        Else
            If doc.MakeOutput = False Then
                Dim msg As String = "."
                If Program.Session.LastException IsNot Nothing Then msg = ": " & Program.Session.LastException.Message
                UI.Alert("Не удалось пометить документ как выданный" & msg, Nothing)
            End If
        End If
    End Sub

    Private Sub btnLinkedRealisations_Click(sender As System.Object, e As System.EventArgs) Handles btnLinkedRealisations.Click
        Dim doc As OrderDocument = ctxDocuments.Tag
        ' Slot 7 of the filter array normally holds the filter row's filter; it is saved, replaced
        ' with a filter for the orders linked to this document, used for one LoadItems call and
        ' then restored, so later reloads use the user's filter again.
        Dim lastFilter As String = c_filter(7)
        c_filter(7) = "ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument]= " & doc.ID & ")"
        LoadItems()
        c_filter(7) = lastFilter
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Dim ed As New frmDocumentEdit
        Dim itm As OrderDocument = CType(ctxDocuments.Tag, OrderDocument)
        ed.Edit(itm)
    End Sub

    Private Sub btnDeleteDoc_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim doc As OrderDocument = ctxDocuments.Tag
        ' The DELETE only matches the document while oddOutputed is NULL, so an output document is
        ' left in place even if this handler runs.
        If UI.QuestionImportant("Вы действительно хотите удалить выбранные документы?", Nothing) Then
            Program.Session.Execute("delete from [dbo].[OrderDocuments] where [oddID] in (" & doc.ID & ") and [oddOutputed] is NULL", False, Nothing)
            ' Failure is detected by checking the session's LastException after Execute runs.
            If Program.Session.LastException IsNot Nothing Then
                UI.Error("Не удалось удалить документ: " & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

#End Region

    Private Sub cmbView_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbView.SelectedIndexChanged
        ' c_loading suppresses reloads while the form is being set up; the same guard appears in
        ' the filter and checkbox handlers below.
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' The filter is stored before the c_loading check, so a filter set during loading still
        ' applies at the next LoadItems.
        c_filter(7) = sender.GetCurrentFilter
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnDK_Click(sender As System.Object, e As System.EventArgs) Handles btnDK.Click
        Dim doc As OrderDocument = ctxDocuments.Tag
        soldaro.pos.frmRegistersByObject.ShowRegisterByObject(doc.GUID)
    End Sub

    Private Sub chkReserved_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkReserved.CheckedChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub chkNulled_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkNulled.CheckedChanged
        If c_loading Then Exit Sub
        If chkNulled.Checked Then
            ' An empty slot 13 adds no condition, so deleted orders appear; otherwise orders with
            ' an ordDeleted date are filtered out.
            c_filter(13) = ""
        Else
            c_filter(13) = "ordDeleted is null"
        End If
        LoadItems()
    End Sub

    Private Sub cmbCompleted_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCompleted.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnClose_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        LoadItems()
    End Sub

    ''' <summary>
    ''' Soft-deletes the selected orders after checking, item by item, that each of them may be
    ''' removed.
    ''' </summary>
    Private Sub btnDelete_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        Dim lines As String = ""
        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Only top-level order rows are processed; rows inside a document DetailGrid are
            ' skipped.
            If Not CType(r, Xceed.Grid.Row).AmbientParent.GetType.Equals(GetType(Xceed.Grid.DetailGrid)) Then
                ' Builds a comma-separated ID list for the SQL IN clauses; for example, rows
                ' tagged 5 and 9 give "5, 9".
                lines &= (If(lines = "", "", ", ")) & CType(r, Xceed.Grid.DataRow).Tag
                Dim order As Order = New Order(CType(r.Tag, Integer), Nothing)
                If order.FillItems() Then
                    For Each item As OrderEntry In order.Items
                        ' The first item that CanRemoveItem rejects aborts the whole operation,
                        ' before anything is sent to the server.
                        If Not order.CanRemoveItem(item) Then
                            UI.Error("Позиция: " & item.Name & " в реализации №" & order.ID & " не позволяет его удалить.", Nothing)
                            Return
                        End If
                    Next
                End If
            End If
        Next

        ' An empty list means no order row was selected, so nothing is asked or executed.
        If lines = "" Then Return
        If Not UI.QuestionImportant("Вы действительно хотите удалить выбранные реализации?", Nothing) Then Return

        Dim collection As New System.Collections.Specialized.StringCollection
        ' The first three statements are server-side guards that raise error 50000 for orders that
        ' are completed or locked, that have linked documents, or that are reserved; they come
        ' before the updates so that these orders are rejected before any data changes.
        collection.Add("if exists(select * from Orders where ordID in (" & lines & ") and (ordCompleted Is Not null Or ordLockLevel > 0)) " & vbCrLf & _
                       "begin" & vbCrLf & _
                       "Throw 50000, 'Удаление проведенных или отписанных реализаций не допустимо', 1;" & vbCrLf & _
                       "return" & vbCrLf & _
                       "end")
        collection.Add("if exists(select * from Orders" & vbCrLf & _
                       "            " & vbTab & vbTab & vbTab & "inner join OrderDocumentLinks on odlOrder = ordID" & vbCrLf & _
                       "                                where ordID in (" & lines & ")) " & vbCrLf & _
                       "begin" & vbCrLf & _
                       "Throw 50000, 'Удаление реализаций с документами не допустимо. Перед удалением реализации необходимо удалить документы.', 1;" & vbCrLf & _
                       "return" & vbCrLf & _
                       "end")
        collection.Add("if exists(select * from Orders where ordID in (" & lines & ") and ordReserved is not null) " & vbCrLf & _
                       "begin" & vbCrLf & _
                       "Throw 50000, 'Удаление зарезервированных реализаций не допустима. Перед удалением необходимо снять реализацию с резерва.', 1;" & vbCrLf & _
                       "return" & vbCrLf & _
                       "end")
        ' Orders that were included in a deleted order are detached from it by clearing
        ' ordIncluded.
        collection.Add("Update Orders set [ordIncluded] = NULL " & _
                                " where [ordIncluded] in (" & lines & ")")
        ' Orders are marked deleted with the current server time and login rather than removed,
        ' which is why chkNulled can show them again.
        collection.Add("update Orders set ordDeleted = getdate(), ordDeleter = suser_sname() where ordID in (" & lines & ")")
        collection.Add("Update Contract set [contDocumentLink] = NULL where [contDocumentLink] in (" & lines & ")")
        ' Work orders that share a GUID with a deleted order have their completion date and
        ' completer cleared.
        collection.Add("Update WorkNaryad set wknCompleted = null, wknCompleter = null where [wknGUID] in (select ordGUID from Orders where ordID in (" & lines & "))")

        ' On success the journal reloads; on failure the session's last exception is shown.
        If Program.Session.ExecuteCollection(collection, False) Then
            LoadItems()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Builds a three-level tree of towns, warehouses and divisions from a single result set, which
    ''' must be ordered by townID and then whID, because a new town or warehouse node is created
    ''' only when that ID changes from the previous row.
    ''' </summary>
    Private Sub FillTree(reader As soldaro.services.Session.ReaderArgs)
        Dim lastTowns As TreeNode = Nothing
        ' Starting at -1 ensures the first row always creates a town node.
        Dim lastTown As Integer = -1
        Dim lastWarehouse As TreeNode = Nothing
        Dim lastWarehouseId As Integer = 0
        treeObject.BeginUpdate()
        While reader.Read
            If reader("townID") <> lastTown Then
                lastTown = reader("townID")
                ' The town is built from the underlying reader, while the warehouse and division
                ' objects take the reader arguments directly.
                Dim town As New Towns(reader.Reader)
                lastTowns = New TreeNode(town.Title)
                lastTowns.Tag = town
                treeObject.Nodes.Add(lastTowns)
            End If
            If reader("whID") <> lastWarehouseId Then
                lastWarehouseId = reader("whID")
                Dim wh As New Warehouse(reader)
                lastWarehouse = New TreeNode(CStr(reader("whName")))
                lastWarehouse.Tag = wh
                lastTowns.Nodes.Add(lastWarehouse)
            End If

            Dim devision As New Devision(reader)
            Dim devisionNode As New TreeNode(devision.Name)
            devisionNode.Tag = devision
            ' Each row adds one division under the most recently created warehouse node.
            lastWarehouse.Nodes.Add(devisionNode)
        End While
        ' BeginUpdate and EndUpdate bracket the loop so the tree redraws once instead of once for
        ' every added node.
        treeObject.EndUpdate()
    End Sub

End Class
