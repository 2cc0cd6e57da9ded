' Shows direct-order entries from direct_Journal in an Xceed grid and runs actions on them. The
' query's WHERE clause is built by mdlSQL.GetFilter from the five-slot c_filter array. Slot 0
' holds the text search or single-order condition, slot 1 the active or date-range condition, slot
' 2 the warehouse, division or author picked in the tree, slot 3 the ready-to-issue condition and
' slot 4 the grid filter row's condition. Each filter change writes its slot and calls LoadItems,
' which rebuilds slot 1 first. c_loading stays True until the Load handler has run its first
' LoadItems, so control events raised during setup do not reload. Context-menu commands reach the
' clicked cell through ctxItem.Tag, which ShowContext sets, and use the row Tag, the dieID.
Imports System.Data.SqlClient
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports taa.ui

Public Class frmJournal

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds slot 1 of c_filter. In active mode the dates are ignored and an entry stays if its
    ''' issued count (cioCount, null as 0) is below the ordered count and it is not stopped, or if
    ''' ioCount is positive. Otherwise cmbDates picks the date column: index 0 creation date, 1 stop
    ''' date, 2 status date. Any other index keeps the creation date.
    ''' </summary>
    Private Sub SetFilter()
        If Me.chkActive.Checked = True Then
            c_filter(1) = "((isnull(cioCount, 0) < [dieCount] and [dieStop] is null) or ([ioCount] > 0))"

        Else
            Dim sWhere As String = "[dioCreateDate]"

            Select Case Me.cmbDates.SelectedIndex
                Case 0
                    sWhere = "[dioCreateDate]"

                Case 1
                    sWhere = "[dieStop]"

                Case 2
                    sWhere = "[dieStatusDate]"

            End Select

            ' The time 23:59:59 is appended to the end date so the whole last day is included,
            ' e.g. 1st to 3rd becomes between '1st' and '3rd 23:59:59'. Both dates are formatted
            ' with the current culture's short date pattern.
            c_filter(1) = sWhere & " between '" & Me.calBegin.Value.ToShortDateString & "' and '" & Me.calEnd.Value.ToShortDateString & " 23:59:59'"

        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the whole grid. SetFilter runs first so slot 1 matches the controls, rows come back
    ''' ordered by dioID, and the grid is cleared and refilled between BeginInit and EndInit.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()

        Dim rdr As SessionReader = Session.ExecuteReader("select * from direct_Journal " & mdlSQL.GetFilter(c_filter) & " order by [dioID]", False, Nothing)

        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        While rdr.Read()
            ' The vendor is looked up by dieSource, and only its Name is shown.
            Dim vendor As soldaro.directorder.GoodVendor = GoodVendors(CStr(rdr!dieSource))

            With grdItems.DataRows.AddNew
                ' The row Tag keeps dieID. Stop, delete, drop and every context-menu command read
                ' the entry id back from it.
                .Tag = rdr!dieID

                .Cells("itmID").Value = CInt(rdr!dieID)

                .Cells("itmSource").Value = vendor.Name
                .Cells("itmArt").Value = CStr(rdr!dieArt)
                .Cells("itmName").Value = CStr(rdr!dieName)

                .Cells("itmCount").Value = CDbl(rdr!dieCount)

                .Cells("itmWH").Value = CStr(rdr!whName)

                .Cells("itmVendor").Value = CStr(rdr!dieVendor)
                .Cells("itmContType").Value = CStr(rdr!contTypeName)


                .Cells("itmCont").Value = CInt(rdr!dioContract)
                ' If a contact id is linked, the client name is shown, or placeholder text when
                ' that client row is gone. If no contact id is linked, the free-text dioContacts
                ' is shown.
                If Not IsDBNull(rdr!dioContactID) Then
                    If Not IsDBNull(rdr!clName) Then
                        .Cells("itmContact").Value = CStr(rdr!clName)

                    Else
                        .Cells("itmContact").Value = "<УДАЛЕН>"
                    End If

                Else
                    .Cells("itmContact").Value = CStr(rdr!dioContacts)

                End If

                ' Reserved entries are marked. An entry that needs a reserve but has none yet gets
                ' a khaki row.
                If Not IsDBNull(rdr!dieReserved) Then
                    .Cells("itmReserve").Value = "Да"

                Else
                    If CBool(rdr!dieNeedReserve) Then
                        .BackColor = Color.Khaki
                    End If

                End If

                .Cells("itmStatus").Value = CStr(rdr!dieStatusEx)

                If Not IsDBNull(rdr!dieStatusDate) Then
                    ' Whole days the entry has been in its current status, e.g. a status date
                    ' three days ago gives 3.
                    .Cells("itmInState").Value = CInt(DateDiff(DateInterval.Day, CDate(rdr!dieStatusDate), Now))
                End If

                ' ioCount is shown only when nonzero: green when positive, orange-red when
                ' negative.
                If Not IsDBNull(rdr!ioCount) Then
                    If rdr!ioCount <> 0 Then
                        With .Cells("itmOutputed")
                            .Value = CDbl(rdr!ioCount)

                            If .Value > 0 Then
                                .BackColor = Color.YellowGreen
                            Else
                                .BackColor = Color.OrangeRed
                            End If

                        End With
                    End If
                End If

                If Not IsDBNull(rdr!cioCount) Then
                    If rdr!cioCount <> 0 Then
                        .Cells("itmOuted").Value = CDbl(rdr!cioCount)
                    End If
                End If

                If Not IsDBNull(rdr!dieStop) Then
                    .Cells("itmStopped").Value = My.Resources.bullet_delete
                End If

                ' Only for payable orders. dolg is the balance minus the value of goods counted. A
                ' negative result is shown as debt, a positive one as advance, and zero leaves
                ' both cells empty.
                If CBool(rdr!dioCanPay) Then
                    Dim dolg As Double = 0
                    Dim goodsCount As Double = 0

                    ' For an entry that is not stopped, only a positive ioCount counts and the
                    ' cost is rounded to 2 places. Balance 1000, ioCount 3, price 250 gives 1000 -
                    ' 750 = 250 advance. For a stopped entry, cioCount is used without rounding.
                    If IsDBNull(rdr!dieStop) Then
                        'Если заказ не остановлен то дорасчитываем
                        goodsCount += If(DatabaseServices.IsNull(rdr!ioCount, 0) > 0, DatabaseServices.IsNull(rdr!ioCount, 0), 0)
                        dolg = DatabaseServices.IsNull(rdr!balBalance, 0) - Math.Round(goodsCount * rdr!diePayPrice, 2, MidpointRounding.AwayFromZero)
                    Else
                        'Берем только уже выданное
                        goodsCount = DatabaseServices.IsNull(rdr!cioCount, 0)
                        dolg = DatabaseServices.IsNull(rdr!balBalance, 0)
                        If goodsCount > 0 Then
                            'что то выдано
                            dolg -= goodsCount * rdr!diePayPrice
                        End If
                    End If
                    'доплата = предоплата - выполненные

                    If dolg < 0 Then
                        ' The sign is flipped for display: balance 500 and cost 750 give dolg
                        ' -250, shown as 250 debt.
                        .Cells("itmDolg").Value = -dolg
                    ElseIf dolg > 0 Then
                        .Cells("itmAvance").Value = dolg
                    End If
                End If

                .Cells("itmPrice").Value = CDbl(rdr!diePayPrice)
                .Cells("itmShipment").Value = CInt(rdr!dieShipment)
                .Cells("itmOrder").Value = CInt(rdr!dieOrder)
                .Cells("itmRunned").Value = CDate(rdr!dioCreateDate)

                .Cells("itmAuthor").Value = CStr(rdr!mngName)
            End With
        End While
        rdr.Close()

        grdItems.EndInit()
    End Sub
    ''' <summary>
    ''' Slot 2 starts as the current division, so the first load shows only that division. A tree
    ''' click or ShowOrder replaces it.
    ''' </summary>
    Private c_filter() As String = {"", "", "otdID = " & CStr(DevisionServices.CurrentDevision.ID), "", ""}
    Private WithEvents c_filterrow As FilterRow

    ''' <summary>
    ''' Rights arrive as strings: the buttons are enabled, and the vendor column shown, only for the
    ''' exact value "True".
    ''' </summary>
    Private Sub frmJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnDelete.Enabled = (Rights.GetRight("direct_delete") = "True")
        btnStop.Enabled = (Rights.GetRight("direct_stop") = "True")
        itmVendor.Visible = (Rights.GetRight("direct_showvendor") = "True")

        ' The SelectedIndexChanged this raises is ignored because c_loading is still True.
        cmbDates.SelectedIndex = 2

        itmPrice.ReadOnly = (Rights.GetRight("direct_changeprice") <> "True")

        BuildTree()

        ' Each filter-row column is mapped to a SQL column. FilterUpdated then writes the combined
        ' condition into slot 4.
        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "dieID")
            .AddDirectInteger("itmOrder", "dioID")

            .AddTextField("itmContact", "clName")

            .AddDirectInteger("itmCont", "[dioContract]")

            .AddTextField("itmName", "[dieName]")
            .AddTextField("itmArt", "[dieArt]")


        End With

        LoadItems()
        ' From here on, control events reload the grid.
        c_loading = False
    End Sub

    ''' <summary>Shows the journal narrowed to one order, whichever division holds it (a scanned order code).</summary>
    Public Sub ShowOrder(id As Integer)
        ' Slot 2 is cleared so the order is found in any division. Slot 0 is overwritten, which
        ' drops a previous text search.
        c_filter(0) = "dioID = " & id : c_filter(2) = ""
        Show() : Activate()
        ' LoadItems runs here only after the Load handler has finished and set c_loading to False.
        If Not c_loading Then LoadItems()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The search text is matched across the listed columns and written to slot 0, replacing
        ' any order filter set by ShowOrder.
        c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "[dieName],[dieArt],dieID,dioID,[dioContacts],[dioContract]")

        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter starts the search. Marking the key handled keeps it from being processed further
        ' by the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()

        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private c_loading As Boolean = True
    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then Exit Sub

        ' The date controls are disabled in active mode because SetFilter ignores them then.
        calBegin.Enabled = Not chkActive.Checked
        calEnd.Enabled = Not chkActive.Checked
        cmbDates.Enabled = Not chkActive.Checked

        LoadItems()
    End Sub

    ''' <summary>
    ''' After confirmation, dieStop is set to server time for all selected entries in one statement.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        If Not UI.Question("Вы действительно хотите остановить выбранные заказы?", Nothing) Then Exit Sub

        Dim updates As New SQL.classSQLCollection
        With updates
            .Add("[dieStop]", "getdate()", True)
        End With


        Dim ids As String = ""
        ' Rows are collected apart from SelectedRows so they are removed only after the update,
        ' and not while that list is being iterated.
        Dim items As New Collection
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows()
            ids &= If(ids = "", "", ",") & row.Tag

            items.Add(row)
        Next

        ' With no selection, no statement is sent.
        If ids = "" Then Exit Sub

        Session.Execute("update DirectOrderEntry " + updates.UpdateData + " where dieID in (" & ids & ")", False, Nothing)

        ' On a failed update the rows stay in the grid.
        If Session.LastException IsNot Nothing Then Exit Sub

        For Each row As Xceed.Grid.DataRow In items
            row.Remove()
        Next

        items = Nothing
    End Sub

    ''' <summary>
    ''' Right-click on any of three cells opens ctxItem and keeps the cell in its Tag. Subtracting
    ''' the mouse offset puts X at the cell's left edge. Adding the row height puts Y at the bottom
    ''' of the row.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos As Point = Cursor.Position
            pos.X -= e.X
            pos.Y -= (e.Y - sender.ParentRow.Height)

            With ctxItem
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Entries are marked with deletion time and the server login in dieDeleted and dieDeleter, not
    ''' removed from the table. The flow is the same as stop.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Not UI.Question("Вы действительно хотите безвозвратно удалить выбранные заказы?", Nothing) Then Exit Sub

        Dim updates As New SQL.classSQLCollection
        With updates
            .Add("dieDeleted", "getdate()", True)
            .Add("dieDeleter", "suser_sname()", True)
        End With


        Dim ids As String = ""
        Dim items As New Collection
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows()
            ids &= If(ids = "", "", ",") & row.Tag

            items.Add(row)
        Next

        If ids = "" Then Exit Sub

        Session.Execute("update DirectOrderEntry " + updates.UpdateData + " where dieID in (" & ids & ")", False, Nothing)

        If Session.LastException IsNot Nothing Then Exit Sub

        For Each row As Xceed.Grid.DataRow In items
            row.Remove()
        Next

        items = Nothing
    End Sub

    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    ''' <summary>
    ''' Fills treeObject with the current-manager node and then warehouses with their divisions,
    ''' limited by the journal-view right. "self" uses a condition that is never true, so only the
    ''' manager node appears. An unlisted value leaves the condition empty.
    ''' </summary>
    Private Sub BuildTree()
        Dim c_treefilter() As String = {"", ""}

        Select Case Rights.GetRight("shop_journalview")
            Case "self"
                c_treefilter(0) = "1 = 2"
            Case "devision"
                c_treefilter(0) = "otdID = " & CStr(DevisionServices.CurrentDevision.ID)
            Case "shop"
                c_treefilter(0) = "otdWarehouse = " & CStr(DevisionServices.CurrentDevision.Warehouse)
            Case "all"
                c_treefilter(0) = ""
        End Select

        Dim rdr As SessionReader = Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
                                                     " inner join [dbo].[Devision] on otdWarehouse = whID " & _
                                                     mdlSQL.GetFilter(c_treefilter) & _
                                                     " order by [whShotName], otdName", False, Nothing)

        treeObject.Nodes.Add(New TreeNode("Мои заказы") With {.Tag = ManagersService.CurrentManager})

        Dim w_node As TreeNode = Nothing
        Dim tmpWH As Integer = 0

        While rdr.Read
            ' Rows come sorted by warehouse short name, so a change of whID starts a new warehouse
            ' node and adds the finished one.
            If rdr!whID <> tmpWH Then
                tmpWH = rdr!whID

                If Not w_node Is Nothing Then
                    treeObject.Nodes.Add(w_node)
                End If

                Dim wh As New Warehouse(rdr)
                w_node = New TreeNode(CStr(rdr!whName)) With {.Tag = wh}
            End If

            Dim dev As New shop.Devision(rdr)
            Dim d_node As New TreeNode(dev.Name) With {.Tag = dev}

            w_node.Nodes.Add(d_node)

        End While
        rdr.Close()

        ' The last warehouse node is still pending after the loop and is added here.
        If Not w_node Is Nothing Then
            treeObject.Nodes.Add(w_node)
        End If
    End Sub

    ''' <summary>
    ''' A left click sets slot 2 from the node Tag's type: a warehouse, division or author (manager
    ''' UID) condition. A node without a Tag clears it. A click on empty space restores the
    ''' rights-based default, where "self" means the current manager's own orders. The grid reloads
    ''' only when the condition changes.
    ''' </summary>
    Private Sub treeObject_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim t_node As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
            treeObject.SelectedNode = t_node

            Dim newFilt As String = ""

            If Not t_node Is Nothing Then
                Dim nodeTag As Object = t_node.Tag

                If nodeTag Is Nothing Then

                ElseIf TypeOf (nodeTag) Is Warehouse Then
                    newFilt = "otdWarehouse = " & nodeTag.ID

                ElseIf TypeOf (nodeTag) Is shop.Devision Then
                    newFilt = "otdID = " & nodeTag.ID

                ElseIf TypeOf (nodeTag) Is soldaro.pos.Manager Then
                    newFilt = "dioAuthor = '" & nodeTag.UID & "'"

                End If

            Else

                Select Case Rights.GetRight("shop_journalview")
                    Case "self"
                        newFilt = "dioAuthor = '" & ManagersService.CurrentManager.UID & "'"
                    Case "devision"
                        newFilt = "otdID = " & CStr(DevisionServices.CurrentDevision.ID)
                    Case "shop"
                        newFilt = "otdWarehouse = " & CStr(DevisionServices.CurrentDevision.Warehouse)
                    Case "all"
                        newFilt = ""
                End Select

            End If

            If newFilt <> c_filter(2) Then
                c_filter(2) = newFilt

                LoadItems()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the status cell opens the status history for the row's dieID.
    ''' </summary>
    Private Sub ShowHistory(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column16.DoubleClick
        Dim hist As New frmStatusHistory
        hist.ShowHistory(sender.ParentRow.Tag)
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        ' The context-menu cell is passed as sender, so the same ParentRow.Tag path works.
        ShowHistory(ctxItem.Tag, Nothing)
    End Sub

    Private Sub btnPayments_Click(sender As Object, e As EventArgs) Handles btnPayments.Click
        Dim mon As New frmPayments
        mon.ShowMoney(ctxItem.Tag.ParentRow.Tag)
    End Sub

    Private Sub btnAddPayment_Click(sender As Object, e As EventArgs) Handles btnAddPayment.Click
        ' The grid reloads only when the payment dialog reports a saved payment.
        If New frmCreatePayment().AddPayment(ctxItem.Tag.ParentRow.Tag) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnOrderBlank_Click(sender As Object, e As EventArgs) Handles btnOrderBlank.Click
        Dim frm As New Reporting.frmReport

        Dim report As New Collection
        ' The entry is loaded by dieID to get its order id, which the report receives as
        ' "orderid".
        Dim dirItem As New DirectOrderEntry(ctxItem.Tag.ParentRow.Tag, Nothing)
        report.Add(New Reporting.frmReport.ReportSettings.ReportParams("orderid", dirItem.Order))

        frm.LoadReport(".\reports\repDirectOrder.rpt", Session, report)

        With frm
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub ShowInfo(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column117.DoubleClick
        Dim orderInfo As New frmOrderInfo

        ' The order id is read from the row's itmOrder cell, not from the Tag.
        orderInfo.ShowInfo(sender.ParentRow.Cells("itmOrder").Value)
    End Sub

    Private Sub btnIO_Click(sender As Object, e As EventArgs) Handles btnIO.Click
        Dim x As New frmEntryWareIO

        x.ShowHistory(ctxItem.Tag.ParentRow.Tag)
    End Sub

    Private Sub chkReadyToOut_CheckedChanged(sender As Object, e As EventArgs) Handles chkReadyToOut.CheckedChanged
        If c_loading Then Exit Sub

        ' Slot 3 keeps only entries with a positive ioCount. An unchecked box clears the slot.
        c_filter(3) = If(chkReadyToOut.Checked, "isnull([ioCount], 0) > 0", "")
        LoadItems()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        pos.Help.ShowTopic(4)
    End Sub

    Private Sub cmbDates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDates.SelectedIndexChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    Private Sub celldataRowTemplate1Column14_ValidationError(sender As Object, e As Xceed.Grid.CellValidationErrorEventArgs) Handles celldataRowTemplate1Column14.ValidationError

    End Sub

    ''' <summary>
    ''' Runs when editing of the price cell ends. The right is checked again, a negative price is
    ''' clamped to 0, and the value is written to both PayPrice and DiscountedPrice. The grid is not
    ''' reloaded.
    ''' </summary>
    Private Sub EditPrice(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        If Rights.GetRight("direct_changeprice") <> "True" Then Exit Sub

        Dim dirItem As New DirectOrderEntry(sender.ParentRow.Tag, Nothing)

        Dim price As Double = sender.Value
        If price < 0 Then price = 0

        With dirItem
            .PayPrice = price
            .DiscountedPrice = price

            If Not .Save(Nothing) Then
                UI.Error("Не удалось сохранить новую цену", Nothing)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds a reclamation prefilled from the entry, its order and the order's contract, then
    ''' opens the reclamation editor. The count and sale price are the entry's own. The Ex data
    ''' copies the entry's, with keys added for the entry id, art, name, code, maximum count and a
    ''' direct-return flag.
    ''' </summary>
    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        If Rights.GetRight("reclam_fromorder") <> "True" Then
            UI.Error("Нет доступа", Nothing)
            Exit Sub
        End If

        Dim dirItem As New DirectOrderEntry(ctxItem.Tag.ParentRow.Tag, Nothing)

        Dim aOrder As New DirectOrder(dirItem.Order, Nothing)
        Dim cont As New shop.Contract(aOrder.Contract, Nothing)

        Dim reclam As New shop.Reclamations(0, Nothing)

        With reclam
            .Devision = aOrder.Devision
            .Date = Now()

            .Art = dirItem.Art
            .Code = 500019
            .Name = dirItem.Name
            .Ex.InnerXml = dirItem.Ex.InnerXml
            .Client = cont.Client
            .Realisation = 0
            .Count = dirItem.Count
            .SalePrice = dirItem.PayPrice
            .IsSTO = False
            .ReplaceState = 1

            Dim offset As Double = CDbl(dirItem.GetEx("returnoffset", 0))

            .SetEx("maxcount", dirItem.Count)
            .SetEx("directid", dirItem.ID)
            .SetEx("art", dirItem.Art)
            .SetEx("name", dirItem.Name)
            .SetEx("code", dirItem.GetEx("code", ""))
            .SetEx("directreturn", "1")

            ' The comment carries the order number, creation date and the author's name.
            .Comment = "Товары под заказ №" & aOrder.ID & " от " & aOrder.CreateDate.ToShortDateString & ", " & ManagersService.Managers(aOrder.Author).Name
        End With

        If New shop.frmReclamation().Edit(reclam) Then
            Debug.Print("reclamation edit success")
        End If

    End Sub

    Private Sub ctxItem_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItem.Opening
        ' This command is enabled unless the right is exactly "False", so a missing or other value
        ' enables it.
        btnCloseAsDrop.Enabled = (Rights.GetRight("direct_droptocont") <> "False")
    End Sub

    ''' <summary>
    ''' Passes the selected dieIDs as a comma-separated list to frmCloseAsDrop. The grid is not
    ''' reloaded afterwards, whatever the result.
    ''' </summary>
    Private Sub btnCloseAsDrop_Click(sender As Object, e As EventArgs) Handles btnCloseAsDrop.Click
        Dim ids As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & row.Tag
        Next

        If ids = "" Then Exit Sub

        If New frmCloseAsDrop().DoDrops(ids) Then
        End If

    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' Slot 4 takes the filter row's current condition, then the grid reloads.
        c_filter(4) = c_filterrow.GetCurrentFilter

        LoadItems()
    End Sub
End Class
