Imports Xceed.Grid

''' <summary>
''' The goods browser's list: the goods of the catalogue with their ends in the browsing division
''' (OverrrideDevision), its warehouse and the network, narrowed by the filter row, the search box,
''' the folder tree and the callers' conditions; a double click inserts a good (InsertGood).
''' </summary>
Partial Public Class ctrlBrowserGoods
    ''' <summary>
    ''' Signature of the InsertGood event. The remote divisions menu raises it with a count of 1,
    ''' forcenew True and a price of 0.
    ''' </summary>
    Public Delegate Sub InsertGoodEventHandler(goodid As Integer, count As Integer, devision As Integer, forcenew As Boolean, price As Double, eInfo As ExtInsertGoodInformation)

    ''' <summary>
    ''' Tag of each folder tree node. Its ID is the tvParent value used to filter goods and to move
    ''' them; ToString gives the name.
    ''' </summary>
    Public Class Folder
        Public ID As Integer
        Public Name As String
        Public Parent As Integer
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>Indexes of c_goods: 0 good type, 1 ends mode, 2 search, 3 folder, 4 hard condition, 5 marker, 6 additional goods, 7 damaged.</summary>
    Private Const fType = 0, fEnds = 1, fSearch = 2, fFolder = 3, fHard = 4, fMarker = 5, fAdditional = 6, fDamaged = 7

    Public Property Manager As DevExpress.XtraBars.BarManager
    Public Property ShowCatalogs As Boolean = True
    Public Property AllowDamaged As Boolean = True

    Public Property Contract As Contract
        Get
            Return c_cont
        End Get
        Set(value As Contract)
            c_cont = value
        End Set
    End Property

    ''' <summary>
    ''' LoadGoods builds its joins from this division's ID and from the warehouse named by the
    ''' division's Warehouse.
    ''' </summary>
    Public Property OverrrideDevision As Devision
        Get
            Return c_over
        End Get
        Set(value As Devision)
            ' Nothing is ignored, so the previous division and warehouse stay in force.
            If value Is Nothing Then Return
            c_over = value
            c_overwh = New Warehouse(value.Warehouse, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Counts the rows of the last load, which never exceeds the query's top 500.
    ''' </summary>
    Public ReadOnly Property ResultCount As Integer
        Get
            Return grdItems.DataRows.Count
        End Get
    End Property

    Public Sub SetOrder(ord As Order)
        c_order = ord
        ' The division is switched only when it is known to DevisionModule.Devisions. A contract
        ' is read only when the order has one (above 0); otherwise the earlier contract, if any,
        ' keeps pricing the list.
        If DevisionModule.Devisions.ContainsKey(ord.Devision) Then OverrrideDevision = DevisionModule.Devisions(ord.Devision)
        If ord.Contract > 0 Then c_cont = New Contract(ord.Contract, Nothing)
    End Sub

    Public Sub SetCurrentGoodInDocument(gd As GoodData)
        CurrentGoodInDocument = gd
    End Sub

    Public Sub SetHardCondition(cond As String)
        ' Replaces the whole hard condition, so it does not combine with an earlier one.
        c_goods(fHard) = cond
    End Sub
    Public Sub SetHardNameCondition(name As String)
        SetHardCondition(soldaro.services.mdlSQL.GetSearchConditionByMultyField(name, "tvName"))
    End Sub
    Public Sub SetMarkerFilter(marker As Integer)
        ' A marker of 0 or less clears the condition. Otherwise only goods assigned to that marker
        ' pass.
        c_goods(fMarker) = If(marker > 0, "tvCode in (select gmaGood from [GoodMarkersAssign] where gmaMarker = " & marker & ")", "")
    End Sub
    Public Sub SetAdditionalGoodFilter(ai As AddInfo)
        ' The flag travels with each insert in the event's extra information.
        IsAdditionalGood = ai IsNot Nothing
        c_goods(fAdditional) = If(ai Is Nothing, "", "tvCode = " & ai.code)
    End Sub

    ''' <summary>Takes the callers' and the user's conditions off; RestoreFilters puts them back.</summary>
    Public Function ClearFilters() As String()
        ' Clone gives a separate array to restore later. The loop starts at 1, so the good type
        ' condition (index 0) stays while all the others are emptied.
        Dim saved = CType(c_goods.Clone(), String())
        For i = 1 To c_goods.Length - 1
            c_goods(i) = ""
        Next
        Return saved
    End Function
    Public Sub RestoreFilters(filters As String())
        ' The saved array itself becomes the conditions again. IsAdditionalGood is recomputed from
        ' its additional good slot, because ClearFilters emptied that slot.
        c_goods = filters
        IsAdditionalGood = c_goods(fAdditional) <> ""
    End Sub

    ''' <summary>
    ''' A one-off load under the type condition and the given condition only, without the filter
    ''' row. The conditions are then restored, but the grid keeps these results until the next load.
    ''' </summary>
    Public Sub ShowByCondition(cond As String)
        Dim saved = ClearFilters()
        c_goods(fHard) = cond
        LoadGoods(False)
        RestoreFilters(saved)
    End Sub

    Public Sub FocusResults()
        ' With no rows nothing is focused, so DataRows(0) is never reached on an empty list.
        If grdItems.DataRows.Count = 0 Then Return
        grdItems.Focus()
        grdItems.CurrentRow = grdItems.DataRows(0)
    End Sub

    Private Function EndsExpression() As String
        ' Division mode counts the division's own ends when c_isolated is set, otherwise the
        ' warehouse end. Warehouse mode uses the warehouse end, and any other mode the network
        ' free count. The result feeds the "> 0" ends condition.
        If rbtDev.Checked Then Return If(c_isolated, "DE.wicCount", "SE.[wioEnd]")
        If rbtWh.Checked Then Return "SE.[wioEnd]"
        Return "[freetCount]"
    End Function

    ''' <summary>Reads the goods under all conditions into the list (at most 500 rows).</summary>
    Public Sub LoadGoods()
        ' The public load also applies the filter row's current condition.
        LoadGoods(True)
    End Sub
    Private Sub LoadGoods(withUserFilters As Boolean)
        ' Without a division set beforehand, the current division and its warehouse are used.
        If c_over Is Nothing Then OverrrideDevision = DevisionServices.CurrentDevision
        InitFilterRow()
        ' Empty slots are dropped. Example: a type condition plus a search condition gives two
        ' entries, and a non-empty filter row adds a third; GetFilter turns them into the query's
        ' condition part.
        Dim conds As New List(Of String)(c_goods.Where(Function(c) c <> ""))
        If withUserFilters Then
            Dim f = c_filterrow.GetCurrentFilter()
            If f <> "" Then conds.Add(f)
        End If
        ' Left joins keep goods that have no ends, transit or reserve rows, and leave those
        ' columns null. Division ends, transit and reserves use the division ID ({0}); warehouse
        ' ends use the warehouse ID ({1}). At most 500 goods are read, in name order.
        Dim sql = String.Format("select top 500 G.*, DE.wicCount, SE.wioEnd, T.wteCount, R.wresCount from shop_GoodsBrowse G " &
            "left join shop_GoodEnds DE on DE.wicGood = G.tvCode and DE.wicDevision = {0} " &
            "left join shop_WarehouseEnds SE on SE.wioGood = G.tvCode and SE.wioWarehouse = {1} " &
            "left join shop_WareTransit T on T.wteGood = G.tvCode and T.wteDevision = {0} " &
            "left join shop_GoodReserves R on R.wresGood = G.tvCode and R.wresDevision = {0} {2} order by G.tvName", c_over.ID, c_overwh.ID, soldaro.services.mdlSQL.GetFilter(conds.ToArray))
        Dim r As SessionReader = Program.Session.ExecuteReader(sql, False, Nothing)
        ' When the query fails, the error is shown and the grid keeps its previous rows.
        If r Is Nothing Then UI.Error(Program.Session.LastException) : Return
        ' BeginInit and EndInit enclose the clear and the refill, so the grid is updated once
        ' rather than row by row.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While r.Read
            ' Maps DBNull to Nothing, so missing values show as empty cells.
            Dim n = Function(c As String) DatabaseServices.IsNull(r(c), Nothing)
            Dim row = grdItems.DataRows.AddNew()
            ' The row's Tag holds the good code. Moving to a folder, setting bonuses, the
            ' catalogue and the storage places read it from there.
            row.Tag = CInt(r("tvCode"))
            row.Cells("itmCode").Value = CInt(r("tvCode"))
            row.Cells("itmArt").Value = n("tvArt")
            row.Cells("itmName").Value = n("tvName")
            row.Cells("itmMan").Value = n("manShot")
            ' With a contract, the price comes from its GetPrice, given the low price, the sale
            ' price and the good type, each 0 when null. Without one, the sale price is shown.
            row.Cells("itmPrice").Value = If(c_cont Is Nothing, n("tvSalePrice"), c_cont.GetPrice(DatabaseServices.IsNull(r("tvLowPrice"), 0), DatabaseServices.IsNull(r("tvSalePrice"), 0), DatabaseServices.IsNull(r("tvGoodType"), 0)))
            row.Cells("itmCount").Value = If(c_isolated, n("wicCount"), n("wioEnd"))
            row.Cells("itmCountMag").Value = n("freesCount")
            row.Cells("itmCountNet").Value = n("freetCount")
            row.Cells("itmTransit").Value = n("wteCount")
            row.Cells("itmReserve").Value = n("wresCount")
            ' Free, as the division counts show it: stock less transit and reserve, when above zero.
            Dim free = CDbl(DatabaseServices.IsNull(r("wicCount"), 0)) - CDbl(DatabaseServices.IsNull(r("wteCount"), 0)) - CDbl(DatabaseServices.IsNull(r("wresCount"), 0))
            ' Example: 10 in stock, 3 in transit and 2 reserved give 5. With 4 in stock the result
            ' is -1, and the cell stays empty.
            If free > 0 Then row.Cells("itmFree").Value = free
            row.Cells("itmDamaged").Value = n("damCount")
            row.Cells("itmBonus").Value = n("tvBonusValue")
            row.Cells("itmWeight").Value = n("tvWeight")
            row.Cells("itmImgState").Value = n("tvImgStatus")
            row.Cells("itmIsLarge").Value = If(CBool(DatabaseServices.IsNull(r("tvIsLarge"), False)), img_IsLarge, Nothing)
            row.Cells("itmIsGlass").Value = If(CBool(DatabaseServices.IsNull(r("tvIsGlass"), False)), img_IsGlass, Nothing)
            Dim marked = CBool(DatabaseServices.IsNull(r("tvIsMarked"), False))
            row.Cells("itmIsMarked").Value = If(marked, img_IsMarked, Nothing)
            ' The Tag keeps the marked flag as 1 or 0 beside the image.
            row.Cells("itmIsMarked").Tag = If(marked, 1, 0)
            row.EndEdit()
        End While
        r.Close()
        grdItems.EndInit()
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' c_loading suppresses reloads while the filter row is being set up.
        If Not c_loading Then LoadGoods()
    End Sub

    Private ReadOnly Property SelectedCode As Integer
        Get
            ' When the items menu was opened from a cell, its Tag holds that cell and the cell's
            ' row is used; otherwise the current row. Anything that is not a data row gives 0.
            Dim row = TryCast(If(ctxItems.Tag IsNot Nothing, ctxItems.Tag.ParentRow, grdItems.CurrentRow), DataRow)
            Return If(row Is Nothing, 0, CInt(row.Cells("itmCode").Value))
        End Get
    End Property

#Region "Поиск и папки"
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Only Enter searches; Handled keeps the key from reaching the text box.
        If e.KeyChar <> ChrW(Keys.Enter) Then Return
        e.Handled = True
        c_lastsearch = txtSearch.Text.Trim
        ' An empty search clears the condition. Otherwise the text is matched across article,
        ' cleaned article, name and code.
        c_goods(fSearch) = If(c_lastsearch = "", "", soldaro.services.mdlSQL.GetSearchConditionByMultyField(c_lastsearch, "tvArt,tvArtClear,tvName,tvCode"))
        LoadGoods()
    End Sub
    Private Sub btnSearchByName_Click(sender As Object, e As EventArgs) Handles btnSearchByName.Click
        ' Relies on ctxItems.Tag holding the clicked cell, set when the menu was opened from a
        ' row.
        Dim row As DataRow = ctxItems.Tag.ParentRow
        txtSearch.Text = CStr(row.Cells("itmName").Value)
        c_goods(fSearch) = soldaro.services.mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "tvName")
        LoadGoods()
    End Sub
    Private Sub chkFolders_CheckedChanged(sender As Object, e As EventArgs) Handles chkFolders.CheckedChanged
        splitMain.Panel2Collapsed = Not chkFolders.Checked
        ' Checking only builds the tree, so the list is not reloaded. Unchecking clears the folder
        ' condition and reloads, because both statements after Else belong to it.
        If chkFolders.Checked Then BuildTree() Else c_goods(fFolder) = "" : LoadGoods()
    End Sub
    Private Sub treeFolder_MouseUp(sender As Object, e As MouseEventArgs) Handles treeFolder.MouseUp
        Dim nd = treeFolder.GetNodeAt(e.Location)
        If nd Is Nothing Then Return
        treeFolder.SelectedNode = nd
        ' A right click selects the node and opens the folder menu without filtering.
        If e.Button = MouseButtons.Right Then ctxFolder.Show(treeFolder, e.Location) : Return
        ' A left click shows the goods whose tvParent is this folder, that is its direct contents.
        c_goods(fFolder) = "tvParent = " & CType(nd.Tag, Folder).ID
        LoadGoods()
    End Sub
    Private Sub txtFindFolder_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFindFolder.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Return
        e.Handled = True
        ' The tree is rebuilt first. Then the first node, in depth-first order, whose text
        ' contains the typed text (case ignored) is selected and scrolled into view.
        BuildTree(True)
        For Each nd In AllNodes(treeFolder.Nodes)
            If nd.Text.IndexOf(txtFindFolder.Text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then treeFolder.SelectedNode = nd : nd.EnsureVisible() : Exit For
        Next
    End Sub
    ''' <summary>
    ''' Enumerates depth-first, each node before its children, at every level.
    ''' </summary>
    Private Iterator Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each nd As TreeNode In nodes
            Yield nd
            For Each c In AllNodes(nd.Nodes)
                Yield c
            Next
        Next
    End Function
    ''' <summary>Moves the selected goods into the folder chosen in the tree.</summary>
    Private Sub btnMoveTo_Click(sender As Object, e As EventArgs) Handles btnMoveTo.Click
        Dim nd = treeFolder.SelectedNode
        If nd Is Nothing OrElse grdItems.SelectedRows.Count = 0 Then Return
        ' Codes come from the rows' Tags, and all selected goods are moved by a single update.
        Dim ids = String.Join(",", grdItems.SelectedRows.OfType(Of DataRow).Select(Function(r) CStr(r.Tag)))
        Program.Session.Execute("update [Goods] set tvParent = " & CType(nd.Tag, Folder).ID & " where tvCode in (" & ids & ")", False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) Else LoadGoods()
    End Sub
    Private Sub rbtMode_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDev.CheckedChanged, rbtNet.CheckedChanged, rbtWh.CheckedChanged
        ' A mode switch fires for both the button turned off and the one turned on. Only the
        ' checked one rebuilds the ends condition.
        If c_loading OrElse Not CType(sender, RadioButton).Checked Then Return
        c_goods(fEnds) = "(" & EndsExpression() & ") > 0"
        LoadGoods()
    End Sub
#End Region

#Region "Контекстное меню"
    Private Sub ctxItems_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItems.Opening
        ' The menu does not open when no good is under it (code 0).
        e.Cancel = SelectedCode = 0
        ' Adding as an additional good needs a good of the document, set by
        ' SetCurrentGoodInDocument.
        btnToAdditional.Visible = CurrentGoodInDocument IsNot Nothing
    End Sub
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Clipboard.SetText(CStr(SelectedCode))
    End Sub
    Private Sub btnCopyArtBrand_Click(sender As Object, e As EventArgs) Handles btnCopyArtBrand.Click
        Dim row As DataRow = ctxItems.Tag.ParentRow
        Clipboard.SetText(CStr(row.Cells("itmArt").Value) & " " & CStr(row.Cells("itmMan").Value))
    End Sub
    Private Sub btnRegisterBarcode_Click(sender As Object, e As EventArgs) Handles btnRegisterBarcode.Click
        Dim f As New frmRegisterBarcode
        f.RegisterBarcode(SelectedCode)
    End Sub
    Private Sub btnRegisterDataMatrix_Click(sender As Object, e As EventArgs) Handles btnRegisterDataMatrix.Click
        Dim f As New frmRegisterMarkirovka
        If f.RegisterMarkirovka(SelectedCode) Then LoadGoods()
    End Sub
    Private Sub btnSizer_Click(sender As Object, e As EventArgs) Handles btnSizer.Click
        Dim f As New frmGoodSizer
        If f.MeasureGood(New GoodData(SelectedCode)) Then LoadGoods()
    End Sub
    ''' <summary>Weighs the good on the workstation's scales and stores the weight.</summary>
    Private Sub btnGetWeight_Click(sender As Object, e As EventArgs) Handles btnGetWeight.Click
        If DevisionServices.CurrentDevice.Scales = "" Then UI.Warning("Весы не подключены") : Return
        Dim w = soldaro.device.client.WeightScales.GetWeight(DevisionServices.CurrentDevice.Scales)
        ' A weight of zero or less counts as no reading, and nothing is saved.
        If w <= 0 Then UI.Warning("Весы не вернули вес") : Return
        ' The good is loaded and only its weight is replaced before Save.
        Dim gd As New GoodData(SelectedCode) With {.Weight = w}
        If gd.Save() Then LoadGoods() Else UI.Error(Program.Session.LastException)
    End Sub
    Private Sub btnSetBonuses_Click(sender As Object, e As EventArgs) Handles btnSetBonuses.Click
        Dim ids = String.Join(",", grdItems.SelectedRows.OfType(Of DataRow).Select(Function(r) CStr(r.Tag)))
        ' With no selected rows, the good under the menu is used.
        If ids = "" Then ids = CStr(SelectedCode)
        If (New frmSetBonuses).SetDiscount(ids) Then LoadGoods()
    End Sub
    Private Sub btnMovingsDevision_Click(sender As Object, e As EventArgs) Handles btnMovingsDevision.Click
        Dim f As New frmWareIO
        f.ShowMovings(SelectedCode, c_over.ID)
    End Sub
    Private Sub btnMovingAll_Click(sender As Object, e As EventArgs) Handles btnMovingAll.Click
        Dim f As New frmWareIOShops With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        f.ShowMovings(SelectedCode)
        f.Show()
    End Sub
    ''' <summary>Offers the selected good with the good of the document from now on (a manual additional good).</summary>
    Private Sub btnToAdditional_Click(sender As Object, e As EventArgs) Handles btnToAdditional.Click
        If CurrentGoodInDocument Is Nothing Then Return
        ' One batch first removes any earlier removal mark for this pair, then adds the pair to
        ' the additional goods.
        Program.Session.Execute("delete from [GoodsAdditionalRemoved] where garRemovedID = " & SelectedCode & " and garForID = " & CurrentGoodInDocument.Code & vbNewLine &
                                "insert into [GoodsAdditional] (gadAddedID, gadForID) values (" & SelectedCode & ", " & CurrentGoodInDocument.Code & ")", False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) Else UI.Alert("Товар добавлен в сопутствующие")
    End Sub
    ''' <summary>Puts the good into the open stocktake of the browsing division's warehouse, with the count the books expect.</summary>
    Private Sub btnToRevision_Click(sender As Object, e As EventArgs) Handles btnToRevision.Click
        ' Takes the newest stocktake of the warehouse that is not closed (revClosed is null).
        Dim rev = Program.Session.ExecuteScalar("select top 1 revID from [Revision] where revClosed is null and revWarehouse = " & c_overwh.ID & " order by revID desc", False, Nothing)
        If rev Is Nothing OrElse IsDBNull(rev) Then UI.Warning("Нет открытой инвентаризации по складу") : Return
        ' The expected count is the sum of the division ends of every division using this
        ' warehouse, or 0 when there are none.
        Program.Session.Execute("insert into [RevisionItems] (reiRevision, reiCode, reiCount) select " & CInt(rev) & ", " & SelectedCode & ", isnull(sum(wicCount), 0) from shop_GoodEnds inner join Devision on otdID = wicDevision where wicGood = " & SelectedCode & " and otdWarehouse = " & c_overwh.ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) Else UI.Alert("Товар добавлен в инвентаризацию №" & CInt(rev))
    End Sub
    Private Sub btnFixImage_Click(sender As Object, e As EventArgs) Handles btnFixImage.Click
        ' Status 1 is the value the image column paints as "to check".
        Program.Session.Execute("update [Goods] set tvImgStatus = 1 where tvCode = " & SelectedCode, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) Else LoadGoods()
    End Sub
    Private Sub btnQueueHistory_Click(sender As Object, e As EventArgs) Handles btnQueueHistory.Click
        Dim f As New frmGoodQueueHistory With {.Good = SelectedCode}
        f.Show(Program.PrimaryWindow)
    End Sub
    ''' <summary>Order parameters of the good (manager only): locked against automatic ordering.</summary>
    Private Sub ShowLockState(sender As Object, e As EventArgs) Handles ctxItems.Opening
        ' A second handler of the menu's opening event reads the lock flag; null counts as
        ' unlocked.
        Dim v = Program.Session.ExecuteScalar("select tvLocked from [Goods] where tvCode = " & SelectedCode, False, Nothing)
        ' If this changes Checked, the change handler writes back the value just read.
        chkLocked.Checked = CBool(DatabaseServices.IsNull(v, False))
        btnLockUnlock.Text = If(chkLocked.Checked, "Разблокировать заказ", "Заблокировать заказ")
    End Sub
    Private Sub btnLockUnlock_Click(sender As Object, e As EventArgs) Handles btnLockUnlock.Click
        ' Only flips the check box; its change handler writes the new flag to the good.
        chkLocked.Checked = Not chkLocked.Checked
    End Sub
    Private Sub chkLocked_CheckedChanged(sender As Object, e As EventArgs) Handles chkLocked.CheckedChanged
        If c_loading OrElse SelectedCode = 0 Then Return
        Program.Session.Execute("update [Goods] set tvLocked = " & If(chkLocked.Checked, 1, 0) & " where tvCode = " & SelectedCode, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException)
    End Sub
    Private Sub btnInvoiceSettings_Click(sender As Object, e As EventArgs) Handles btnInvoiceSettings.Click
        Dim gd As New GoodData(SelectedCode)
        Dim v = InputBox("Минимальный остаток для заказа", gd.Name, CStr(Program.Session.QueryValue("select tvMinEnd from [Goods] where tvCode = @p0", gd.Code)))
        ' An empty answer, which is also what Cancel returns, leaves the value as it is.
        If v = "" Then Return
        ' Val reads the leading number, or 0 when there is none. Invariant culture keeps a decimal
        ' point in the SQL.
        Program.Session.Execute("update [Goods] set tvMinEnd = " & Val(v).ToString(Globalization.CultureInfo.InvariantCulture) & " where tvCode = " & gd.Code, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException)
    End Sub
    ''' <summary>Inserts the good from the division chosen in the remote divisions menu.</summary>
    Private Sub btnMoveHere_Click(sender As Object, e As EventArgs) Handles btnMoveHere.Click
        ' The Tag is the cell set by ShowCellMenuRemote. Its row Tag gives the division, and
        ' popWHs.Tag gives the good.
        Dim cell = ctxRemoteDevision.Tag
        If cell Is Nothing Then Return
        RaiseEvent InsertGood(CInt(popWHs.Tag), 1, CInt(cell.ParentRow.Tag), True, 0, New ExtInsertGoodInformation() With {.isAdditionalGood = IsAdditionalGood})
        popWHs.HidePopup()
    End Sub
#End Region

#Region "Строки списка"
    Private Sub grdItems_CurrentRowChanged(sender As Object, e As EventArgs) Handles grdItems.CurrentRowChanged
        Dim row = TryCast(grdItems.CurrentRow, DataRow)
        ' With catalogues shown, the catalogue images follow the current row's good code.
        If ShowCatalogs AndAlso row IsNot Nothing Then catImages.SetObject(1, CInt(row.Tag))
    End Sub
    Private Sub ShowCellMenuRemote(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate4Column11.MouseUp, celldataRowTemplate4Column12.MouseUp, celldataRowTemplate4Column13.MouseUp, celldataRowTemplate4Column14.MouseUp
        ' Only a right click opens the remote divisions menu, and only when AllowRemote is set.
        If e.Button <> MouseButtons.Right OrElse Not AllowRemote Then Return
        ctxRemoteDevision.Tag = sender
        ctxRemoteDevision.Show(Cursor.Position)
    End Sub
    Private Sub ShowPriceContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column13.MouseUp
        ShowContext(sender, e)
    End Sub
    ''' <summary>Damaged copies of the good: opens the damaged goods of the order's browser.</summary>
    Private Sub celldataRowTemplate1Column115_Click(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column115.Click
        ' Acts only when the cell has a value and an order was given through SetOrder.
        If sender.Value Is Nothing OrElse c_order Is Nothing Then Return
        Dim f As New frmDamagedGoodsBrowser
        f.Browse(c_order, CInt(sender.ParentRow.Cells("itmCode").Value))
    End Sub
    ''' <summary>Draws the image state as a coloured mark: none, to check, ok.</summary>
    Private Sub celldataRowTemplate1Column117_Paint(sender As Object, e As GridPaintEventArgs) Handles celldataRowTemplate1Column117.Paint
        Dim v = CInt(DatabaseServices.IsNull(sender.Value, 0))
        ' Example: 0 draws the empty mark, 1 the warning, and 2 or any other value the ok mark.
        Dim img = If(v = 0, img_empty, If(v = 1, img_warn, img_ok))
        e.Graphics.DrawImage(img, e.DisplayRectangle.X + 2, e.DisplayRectangle.Y + 1, 16, 16)
    End Sub
    ''' <summary>Storage places of the good in the division, shown when its row is expanded.</summary>
    Private Sub detailGridTemplate1_CollapsedChanged(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim detail = DirectCast(sender, DetailGrid)
        ' Places are queried again each time the row is expanded, replacing what was there;
        ' collapsing does nothing.
        If detail.Collapsed Then Return
        detail.DataRows.Clear()
        ' Each place shows as section/shelf, limited to sections belonging to the browsing
        ' division.
        Dim r As SessionReader = Program.Session.ExecuteReader("select sec.plcTitle + '/' + polka.plcTitle as plcTitle from PlaceAssign inner join Places polka on polka.plcID = gplPlace inner join Places sec on sec.plcID = polka.plcParent where gplGood = " & CInt(detail.ParentDataRow.Tag) & " and sec.plcDevision = " & c_over.ID, False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            Dim item = detail.DataRows.AddNew()
            item.Cells("itmPlace").Value = CStr(r("plcTitle"))
            item.EndEdit()
        End While
        r.Close()
    End Sub
#End Region
End Class
