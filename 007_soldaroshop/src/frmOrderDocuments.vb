' Shows a filterable grid of order documents and lets the user print, configure, sign, mark as
' output or returned, accept, delete and inspect them. Every filter control writes one slot of
' c_filter, and LoadItems calls SetFilter, passes the whole array to mdlSQL.GetFilter and rebuilds
' the grid from shop_OrderDocuments. Each grid row carries a RowData tag. The right-click handler
' copies that tag into ctxItem.Tag, and the context-menu buttons read it to reload the document by
' id before acting. The c_loading flag stops the filter handlers from reloading while the Load
' handler is still setting up the controls.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmOrderDocuments
    ''' <summary>
    ''' Tag object for each grid row: the document id, its type id, and the grid row itself, so menu
    ''' actions can update cells in place without a reload.
    ''' </summary>
    Private Class RowData
        Public id, pt As Integer
        Public row As Xceed.Grid.DataRow
    End Class

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Can be called before the form is shown, because c_filter is filled when the object is
    ''' created; the first LoadItems in the Load handler then limits the list to this contract
    ''' through slot 6.
    ''' </summary>
    Public Sub SetContract(ByVal id As Integer)
        Text = "Документы по договору №" & id
        c_filter(6) = "oddContract = " & id
    End Sub

    ''' <summary>
    ''' One WHERE fragment per filter source, combined by mdlSQL.GetFilter. Slots: 0 type, 1
    ''' organisation, 2 date range, 3 output status, 5 text search, 6 contract, 7 warehouse, 8 grid
    ''' filter row, 9 unsigned, 10 not accepted. An empty string means no condition from that
    ''' source.
    ''' </summary>
    Private ReadOnly c_filter() As String = New String() {"", "", "", "", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Stays True until the end of the Load handler, so that setting SelectedIndex or dates during
    ''' setup does not start a reload for each control.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Comma-separated ids of the organisations from LoadOrgs; slot 1 reuses it when "all
    ''' organisations" is selected.
    ''' </summary>
    Dim all_org_ids = ""

    ''' <summary>
    ''' Rebuilds the filter slots that come straight from control state (date, warehouse, unsigned,
    ''' not accepted). It runs before every grid load and report, so these slots always match the
    ''' controls at that moment.
    ''' </summary>
    Private Sub SetFilter()
        'фИЛЬТРУЕМ ПО ДАТЕ
        c_filter(2) = "oddDate between '" + calBegin.Value.ToShortDateString() & "' and '" & calEnd.Value.ToShortDateString() & " 23:59:59'"
        ' With one warehouse chosen, the division column would show the same value on every row,
        ' so it is hidden while the warehouse filter is on.
        If TypeOf cmbWarehouse.SelectedItem Is Warehouse Then
            Dim wrh = CType(cmbWarehouse.SelectedItem, Warehouse)
            c_filter(7) = "whID = " + wrh.ID.ToString()
            itmDev.Visible = False
        Else
            c_filter(7) = ""
            itmDev.Visible = True
        End If
        ' Collects the ids of official document types; for example, official types 2 and 5 give
        ' "oddType in (2,5) and oddReturned is null". The same test, official type with no return
        ' date, colours rows khaki in LoadItems.
        If chkUnsigned.Checked Then
            Dim types = ""
            For Each dType As DocumentType In Program.DocumentTypes
                If dType.IsOfficial Then
                    types = types + If(types = "", "", ",") + dType.ID.ToString()
                End If
            Next
            c_filter(9) = "oddType in (" & types & ") and oddReturned is null"
        Else
            c_filter(9) = ""
        End If
        If chkAccept.Checked Then
            c_filter(10) = "[oddAccepted] is null"
        Else
            c_filter(10) = ""
        End If
    End Sub

    Private Sub LoadWarehouse()
        ' Fills the warehouse combo through a callback over the reader, in order by name; index 0
        ' is then selected.
        Program.Session.ExecuteReader("select * from warehouse order by whName", Sub(reader)
                                                                                     Dim wrh As Warehouse
                                                                                     While reader.Read()
                                                                                         wrh = New Warehouse(reader)
                                                                                         cmbWarehouse.Items.Add(wrh)
                                                                                     End While
                                                                                 End Sub, 60)
        cmbWarehouse.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clears and refills the whole grid from the current filters. BeginInit/EndInit wrap the
    ''' refill so the grid redraws once and not once per row.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim reader = Program.Session.ExecuteReader("select * from shop_OrderDocuments " & mdlSQL.GetFilter(c_filter) & " order by oddID", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While reader.Read()
            row = grdItems.DataRows.AddNew()
            ' The RowData is stored on the row tag so the double-click, context menu and number
            ' edit handlers can find the document id and type from any cell.
            Dim rd = New RowData() With {.id = reader.Item("oddID"), .pt = reader.Item("oddType")}
            rd.row = CType(row.Cells.Item("itmID").ParentRow, Xceed.Grid.DataRow)
            row.Tag = rd
            row.Cells.Item("itmID").Value = CInt(reader.Item("oddID"))
            Dim dType = CType(Program.DocumentTypes(CStr(reader.Item("oddType"))), DocumentType)
            row.Cells.Item("itmType").Value = dType.Name
            ' Client, organisation and contract are filled only when the document is linked to a
            ' contract. Without one these cells stay empty.
            If Not IsDBNull(reader.Item("oddContract")) Then
                row.Cells.Item("itmClient").Value = CStr(reader.Item("clName"))
                row.Cells.Item("itmOrg").Value = CStr(reader.Item("orgName"))
                row.Cells.Item("itmContract").Value = CInt(reader.Item("oddContract"))
            End If
            ' Sum and tax show only when the sum is positive, so zero or NULL sums leave both
            ' cells blank. Tax is shown only if it is also above zero.
            If Not IsDBNull(reader.Item("odlSumm")) AndAlso reader.Item("odlSumm") > 0 Then
                row.Cells.Item("itmSumm").Value = CDbl(reader.Item("odlSumm"))
                If reader.Item("odlNalogSumm") > 0 Then row.Cells.Item("itmNalog").Value = CDbl(reader.Item("odlNalogSumm"))
            End If
            row.Cells.Item("itmNumber").Value = CInt(reader.Item("oddNumber"))
            row.Cells.Item("itmCreated").Value = CDate(reader.Item("oddCreated"))
            row.Cells.Item("itmDate").Value = CDate(reader.Item("oddDate"))
            row.Cells.Item("itmAuthor").Value = CStr(reader.Item("mngName"))
            If Not IsDBNull(reader.Item("oddOutputed")) Then row.Cells.Item("itmOuputed").Value = CDate(reader.Item("oddOutputed"))
            If Not IsDBNull(reader.Item("whShotName")) Then row.Cells.Item("itmDev").Value = CStr(reader.Item("whShotName"))
            ' The signed column shows the return date. An official document with no return date is
            ' highlighted khaki.
            If Not IsDBNull(reader.Item("oddReturned")) Then
                row.Cells.Item("itmSigned").Value = CDate(reader.Item("oddReturned"))
            Else
                If dType.IsOfficial Then row.BackColor = Color.Khaki
            End If
            If Not IsDBNull(reader.Item("oddAccepted")) Then row.Cells.Item("itmBuh").Value = CDate(reader.Item("oddAccepted"))
            If Not IsDBNull(reader.Item("oddAcceptResult")) Then
                row.Cells.Item("itmCheckResult").Value = CStr(reader.Item("oddAcceptResult"))
            End If

            If Not IsDBNull(reader.Item("odlGoodsSumm")) Then
                row.Cells.Item("itmGoods").Value = CDbl(reader.Item("odlGoodsSumm"))
            End If
            If Not IsDBNull(reader.Item("odlWorksSumm")) Then
                row.Cells.Item("itmWorks").Value = CDbl(reader.Item("odlWorksSumm"))
            End If
            If Not IsDBNull(reader.Item("odlGoodsLow")) Then
                row.Cells.Item("itmBase").Value = CDbl(reader.Item("odlGoodsLow"))
            End If
        End While
        reader.Close()
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' Adds every document type in order by name. cmbType_SelectedIndexChanged treats index 0 as
    ''' "no type filter".
    ''' </summary>
    Private Sub LoadDocumentTypes()
        For Each dt As DocumentType In (From dto In Program.DocumentTypes.Cast(Of Object)() Select docType = CType(dto, DocumentType) Order By docType.Name)
            cmbType.Items.Add(dt)
        Next
        cmbType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index 0 is the "all organisations" entry. Even then slot 1 limits rows to the listed
    ''' organisations; for example, ids 3 and 7 give " orgID in (3, 7) ".
    ''' </summary>
    Private Sub LoadOrgs()
        Dim dt As Organisation
        cmbOrgs.Items.Add("Все организации")
        For Each dt In Organisation.GetOrgs(True)
            cmbOrgs.Items.Add(dt)
            all_org_ids &= If(all_org_ids = "", dt.ID, ", " & dt.ID)
        Next
        cmbOrgs.SelectedIndex = 0
        c_filter(1) = $" orgID in ({all_org_ids}) "
    End Sub

    Private WithEvents c_filterrow As exceed.FilterRow

    ''' <summary>
    ''' Enables buttons and columns from the user's rights, fills the combos, loads the grid once,
    ''' then attaches the column filter row. It clears c_loading last, so only changes made after
    ''' setup reload the grid.
    ''' </summary>
    Private Sub frmOrderDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnSetSigned.Enabled = (pos.Rights.GetRight("doc_cansetsigned") = "True")
        btnEdit.Enabled = pos.Rights.GetRight("doc_editatt") = "True"
        btnOutputSign.Enabled = pos.Rights.GetRight("sd_allowmanualoutput") = "True"
        btnReturnDocument.Enabled = pos.Rights.GetRight("sd_allowmanualoutput") = "True"
        btnDelete.Enabled = pos.Rights.GetRight("doc_delete") = "True"
        btnDK.Enabled = (pos.Rights.GetRight("reg_viewrecs") = "True")
        itmBase.Visible = pos.Rights.GetRight("sd_jrn_baseprice") = "True"
        btnPrintList.Enabled = pos.Rights.GetRight("doc_reestr") = "True"
        ' The summary row totalling the money columns is added only for users who have the totals
        ' right.
        If pos.Rights.GetRight("doc_sumstotal") = "True" Then
            services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm,itmNalog,itmGoods,itmWorks,itmBase")
        End If

        LoadDocumentTypes()
        LoadOrgs()
        cmbStatus.SelectedIndex = 0
        calBegin.Value = Today
        LoadWarehouse()
        LoadItems()
        ' The filter row is created after the first load. Each entry maps a grid column to the SQL
        ' column that GetCurrentFilter uses for that column's condition.
        c_filterrow = New exceed.FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "oddID")
            .AddTextField("itmType", "dscName")
            .AddDirectInteger("itmNumber", "oddNumber")
            .AddRangeDate("itmDate", "oddDate")
            .AddRangeDouble("itmSumm", "odlSumm")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmOrg", "orgName")
            .AddTextField("itmDev", "whName")
            .AddRangeDate("itmCreated", "oddCreated")
            .AddDirectInteger("itmContract", "oddContract")
        End With
        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Double-clicking the id cell opens the document's view through its type definition, but only
    ''' if that type says it can print this document.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        Dim rd = CType(sender.ParentRow.Tag, RowData)
        Dim dType = CType(Program.DocumentTypes(CStr(rd.pt)), DocumentType)
        Dim doc = New OrderDocument(rd.id, Nothing)
        If doc.TypeDefinition().CanPrint(doc) Then
            doc.TypeDefinition().Show(doc)
        End If
    End Sub

    Private Sub btnLinks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLinks.Click
        Dim dType = CType(Program.DocumentTypes(CStr(ctxItem.Tag.pt)), DocumentType)
        Dim doc = New OrderDocument(CInt(ctxItem.Tag.id), Nothing)
        Dim frm = New frmDocumentLinks()
        frm.ShowLinks(doc)
    End Sub

    ''' <summary>
    ''' Right-click on a data cell opens the document menu for that row. The document is reloaded so
    ''' the sign and output items show its current state, not the possibly stale grid values.
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column14.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pnt = Cursor.Position
            ' Moves the menu to the cell's left edge and the row's bottom. For example, cursor Y
            ' 500, e.Y 8 and row height 20 give 500 - (8 - 20) = 512.
            pnt.X = pnt.X - e.X
            pnt.Y = pnt.Y - (e.Y - sender.ParentRow.Height)
            Dim rd = CType(sender.ParentRow.Tag, RowData)
            Dim doc = New OrderDocument(rd.id, Nothing)
            If doc.SignDate <> Nothing Then
                btnSetSigned.Text = "Убрать пометку о подписании"
            Else
                btnSetSigned.Text = "Поставить пометку о подписании"
            End If
            ' An output document offers "return" in place of "output", and editing is turned off.
            ' This Enabled value replaces the one set from rights in the Load handler.
            If doc.Outputed <> Nothing Then
                btnReturnDocument.Visible = True
                btnOutputSign.Visible = False
                btnEdit.Enabled = False
            Else
                btnReturnDocument.Visible = False
                btnOutputSign.Visible = True
                btnEdit.Enabled = True
            End If
            ' The row's RowData is kept on the menu so the menu item handlers know which document
            ' was clicked.
            With ctxItem
                .Tag = sender.ParentRow.Tag
                .Show(pnt)
            End With
        End If
    End Sub

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShow.Click
        Dim dType = CType(Program.DocumentTypes(CStr(ctxItem.Tag.pt)), DocumentType)
        Dim doc = New OrderDocument(CInt(ctxItem.Tag.id), Nothing)
        If doc.TypeDefinition().CanPrint(doc) Then
            doc.TypeDefinition().Show(doc)
        End If
    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click
        Dim dType = CType(Program.DocumentTypes(CStr(ctxItem.Tag.pt)), DocumentType)
        Dim doc = New OrderDocument(CInt(ctxItem.Tag.id), Nothing)
        If doc.TypeDefinition().CanConfig(doc) Then
            doc.TypeDefinition().Config(doc)
        End If
    End Sub

    ''' <summary>
    ''' Checks the right again at click time, then marks the document as output. On success only
    ''' this row's output cell is updated from the saved value.
    ''' </summary>
    Private Sub btnOutputSign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutputSign.Click
        Dim rd = CType(ctxItem.Tag, RowData)
        If Not CBool(pos.Rights.GetRight("sd_allowmanualoutput")) Then
            ui.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim doc = New OrderDocument(rd.id, Nothing)
        If doc.Outputed <> Nothing Then
            ui.Warning("Выбранный документ уже имеет пометку о выдаче", Nothing)
        Else
            If doc.MakeOutput() Then
                rd.row.Cells("itmOuputed").Value = doc.Outputed
            Else
                ' The failure message ends with the session's last exception text if there is one,
                ' and with a plain period if not.
                Dim stx = "."
                If Program.Session.LastException IsNot Nothing Then stx = ": " & Program.Session.LastException.Message
                ui.Alert("Не удалось пометить документ как выданный" & stx, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears the type condition; any other item filters by that type's id.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub
        If cmbType.SelectedIndex = 0 Then
            c_filter(0) = ""
        Else
            Dim dt = CType(cmbType.SelectedItem, DocumentType)
            c_filter(0) = "oddType = " & dt.ID
        End If
        LoadItems()
    End Sub

    Private Sub cmbOrgs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOrgs.SelectedIndexChanged
        If c_loading Then Exit Sub
        If cmbOrgs.SelectedIndex = 0 Then
            c_filter(1) = $" orgID in ({all_org_ids}) "
        Else
            Dim org = CType(cmbOrgs.SelectedItem, Organisation)
            c_filter(1) = "orgID = " & org.ID
        End If
        LoadItems()
    End Sub

    Private Sub calEnd_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Index 0 shows all documents, 1 only those not yet output, and 2 only output ones. Any other
    ''' index leaves slot 3 unchanged.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatus.SelectedIndexChanged
        If c_loading Then Exit Sub
        If cmbStatus.SelectedIndex = 0 Then
            c_filter(3) = ""
        ElseIf cmbStatus.SelectedIndex = 1 Then
            c_filter(3) = "[oddOutputed] is NULL"
        ElseIf cmbStatus.SelectedIndex = 2 Then
            c_filter(3) = "[oddOutputed] is not NULL"
        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' Enabled at load from the manual-output right, but checked here against the return right. On
    ''' success the output cell is refreshed from the document.
    ''' </summary>
    Private Sub btnReturnDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReturnDocument.Click
        Dim rd = CType(ctxItem.Tag, RowData)
        If Not CBool(pos.Rights.GetRight("sd_allowreturn")) Then
            ui.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim doc = New OrderDocument(rd.id, Nothing)
        If doc.Outputed = Nothing Then
            ui.Warning("Выбранный документ еще не имеет пометку о выдаче", Nothing)
        Else
            If doc.MakeReturn() Then
                rd.row.Cells("itmOuputed").Value = doc.Outputed
            Else
                Dim stx = "."
                If Program.Session.LastException IsNot Nothing Then stx = ": " & Program.Session.LastException.Message
                ui.Alert("Не удалось вернуть документ" & stx, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes all selected rows in one statement. The SQL also requires oddOutputed to be NULL, so
    ''' selected documents that are already output stay in the database. The grid reloads only if
    ''' the session reports no exception.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim ids = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows()
            Dim rd = CType(row.Tag, RowData)
            ids += If(ids = "", "", ",") & rd.id
        Next
        If ids = "" Then Exit Sub
        If ui.QuestionImportant("Вы действительно хотите удалить выбранные документы?", Nothing) Then
            Program.Session.Execute("delete from [dbo].[OrderDocuments] where [oddID] in (" & ids & ") and [oddOutputed] is NULL", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty search box clears slot 5. Otherwise mdlSQL builds one condition that matches the
    ''' text against the id, contract, client, contract title and manager columns.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(5) = ""
        Else
            c_filter(5) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "oddID,oddContract,clName,contTitle,mngName")
        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' When the user leaves the number cell, the typed text goes through Val (non-numeric text
    ''' gives 0) and the document is saved with that number at once.
    ''' </summary>
    Private Sub EditNumber(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column12.EditLeft
        Dim rd = CType(sender.ParentRow.Tag, RowData)
        Dim doc = New OrderDocument(rd.id, Nothing)
        doc.Number = Val(sender.Value)
        doc.Save(Nothing)
    End Sub

    ''' <summary>
    ''' Calls SetFilter again so that the report gets the same WHERE text as the grid, with the
    ''' current control values, through its "filter" parameter.
    ''' </summary>
    Private Sub btnPrintList_Click(sender As Object, e As EventArgs) Handles btnPrintList.Click
        SetFilter()
        Dim report = New Reporting.frmReport

        Dim params = New Collection
        params.Add(New Reporting.frmReport.ReportSettings.ReportParams("filter", mdlSQL.GetFilter(c_filter)))
        report.LoadReport(".\reports\repDocumentReestr.rpt", Program.Session, params)
        report.MdiParent = pos.Program.PrimaryWindow
        report.Show()
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the search. Handled stops the key from reaching the text box.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' The result of the edit dialog is not used, and the grid is not reloaded afterwards.
        Dim doc = New OrderDocument(CInt(ctxItem.Tag.id), Nothing)
        Dim frm = New frmDocumentEdit
        If frm.Edit(doc) Then
        End If
    End Sub

    Private Sub cmbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWarehouse.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Loads the linked orders only when a document's detail grid is expanded, and loads them again
    ''' on every expand, keyed by the parent row's document id.
    ''' </summary>
    Private Sub detailOrders_CollapsedChanged(sender As Object, e As EventArgs) Handles detailOrders.CollapsedChanged
        Dim gr = CType(sender, Xceed.Grid.DetailGrid)
        If gr.Collapsed Then Exit Sub
        Dim reader = Program.Session.ExecuteReader("select * from shop_OrderDocumentLinks where odlDocument = " & CType(gr.ParentDataRow, Xceed.Grid.DataRow).Cells("itmID").Value, False, Nothing)
        gr.BeginInit()
        gr.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While reader.Read()
            row = gr.DataRows.AddNew()
            row.Tag = reader.Item("odlID")
            row.Cells("ordID").Value = CInt(reader.Item("ordID"))
            row.Cells("ordDate").Value = CDate(reader.Item("ordDate"))
            row.Cells("ordSumm").Value = CDbl(reader.Item("ordSumm"))
            row.Cells("ordAuthor").Value = CStr(reader.Item("mngName"))
            row.Cells("ordComment").Value = CStr(reader.Item("ordComment"))
            row.Cells("ordWH").Value = CStr(reader.Item("whName"))
            row.Cells("ordDev").Value = CStr(reader.Item("otdName"))
            ' Orders whose division warehouse differs from the current division's warehouse are
            ' drawn in blue.
            If reader.Item("otdWarehouse") <> DevisionServices.CurrentDevision.Warehouse Then
                row.ForeColor = System.Drawing.Color.RoyalBlue
            End If
            If Not IsDBNull(reader.Item("ordCompleted")) Then
                row.Cells("ordCompleted").Value = CDate(reader.Item("ordCompleted"))
            End If
            row.EndEdit()
        End While
        reader.Close()
        gr.EndInit()
    End Sub

    ''' <summary>
    ''' Double-clicking any cell of a linked order opens that order by the id in its ordID cell.
    ''' </summary>
    Private Sub OpenOrder(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick, celldataRowTemplate2Column15.DoubleClick, celldataRowTemplate2Column16.DoubleClick, celldataRowTemplate2Column17.DoubleClick
        Dim id = CInt(sender.ParentRow.Cells("ordID").Value)
        Dim ord = New [shop].Order(id, Nothing)
        ord.OpenMe()
    End Sub

    ''' <summary>
    ''' Stores the filter row's combined condition in slot 8 and reloads. Updates during setup are
    ''' ignored.
    ''' </summary>
    Private Sub c_filterrow_FilterUpdated(sender As exceed.FilterRow) Handles c_filterrow.FilterUpdated
        If c_loading Then Exit Sub
        c_filter(8) = c_filterrow.GetCurrentFilter()
        LoadItems()
    End Sub

    ''' <summary>
    ''' LoadItems reads the checkbox through SetFilter, so no filter slot is set here.
    ''' </summary>
    Private Sub chkUnsigned_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnsigned.CheckedChanged
        LoadItems()
    End Sub

    ''' <summary>
    ''' Toggles the signed mark. Only removing it asks for confirmation, and on failure the
    ''' session's last exception message is shown. The grid row is not refreshed here.
    ''' </summary>
    Private Sub btnSetSigned_Click(sender As Object, e As EventArgs) Handles btnSetSigned.Click
        Dim rd = CType(ctxItem.Tag, RowData)
        If Not CBool(pos.Rights.GetRight("doc_cansetsigned")) Then
            ui.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim doc = New OrderDocument(rd.id, Nothing)
        If doc.IsSigned Then
            If Not ui.QuestionImportant($"Вы действительно хотите убрать пометку о подписании с документа {doc.TypeDefinition().Name} №{doc.ID}?", Nothing) Then Exit Sub
            If Not doc.SetUnSigned() Then
                ui.Error("Ошибка: " & Program.Session.LastException.Message, Nothing)
            End If
        Else
            If Not doc.SetSigned() Then
                ui.Error("Ошибка: " & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub chkAccept_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccept.CheckedChanged
        LoadItems()
    End Sub

    ''' <summary>
    ''' Takes the acceptance mark off an accepted document: the accepted date becomes NULL and the
    ''' result text records that the mark was cancelled. A document that is not accepted gets an
    ''' error message.
    ''' </summary>
    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        Dim rd = CType(ctxItem.Tag, RowData)
        If Not CBool(pos.Rights.GetRight("doc_cancontrol")) Then
            ui.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim doc = New OrderDocument(rd.id, Nothing)
        If doc.IsAccepted Then
            If Not ui.QuestionImportant($"Вы действительно хотите убрать пометку о принятии с документа {doc.TypeDefinition().Name} №{doc.ID}?", Nothing) Then Exit Sub
            Dim cols = New services.SQL.classSQLCollection
            cols.Add("oddAcceptResult", "Пометка аннулирована", False)
            cols.Add("[oddAccepted]", Nothing, False)
            Program.Session.Execute("update [dbo].[OrderDocuments] " & cols.UpdateData() & " where [oddID] = " & doc.ID, False, Nothing)
            If Program.Session.LastException IsNot Nothing Then
                ui.Error($"Ошибка: <b>{Program.Session.LastException.Message}</b>", Nothing)
            End If
        Else
            ui.Error("Документ еще не принят", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the register records for this document, found by its GUID and not by its numeric id.
    ''' </summary>
    Private Sub btnDK_Click(sender As Object, e As EventArgs) Handles btnDK.Click
        Dim doc = New OrderDocument(CInt(ctxItem.Tag.id), Nothing)
        frmRegistersByObject.ShowRegisterByObject(doc.GUID)
    End Sub
End Class
