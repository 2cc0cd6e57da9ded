' Builds a direct order: vendor catalogs go onto the search toolbar, the chosen vendor's browser
' control is hosted in the lower split panel, and the grid mirrors the items of a MemoryOrder. The
' order's ItemAdd, ItemRemove and DiscountChanged events drive the grid rows. Grid edits write
' back into the DirectOrderEntry kept in each row's Tag, then redraw that row. Contract changes
' set c_order.Contract and call RefreshContract, which shows or collapses the search panel.
' BuildVendors runs on Load and picks the default vendor used by the Enter key.
Imports taa.ui
Imports Xceed.Grid
Imports soldaro.shop
Imports soldaro.exceed.Grid.DataGridControl

Public Class frmOrder
    ''' <summary>
    ''' Declared WithEvents so the ItemAdd, ItemRemove and DiscountChanged handlers below keep the
    ''' grid in step with this single order.
    ''' </summary>
    Private WithEvents c_order As New MemoryOrder
    ''' <summary>
    ''' Per-vendor settings, looked up by the vendor ID as a string and passed to both
    ''' GoodVendor.Enabled and CreateBrowser.
    ''' </summary>
    Private c_settings As New soldaro.shop.DatabaseServices.DynamicDatabaseCollection(5)

    ''' <summary>
    ''' The hosted browser and its vendor; it is reused while the same vendor is clicked again and
    ''' recreated when the vendor changes.
    ''' </summary>
    Private c_activecontrol As Control
    Private c_activevendor As GoodVendor

    Public Delegate Sub SearchCompleteCallback()

    ''' <summary>
    ''' Walks the vendors in ascending Priority. Quick-access vendors go straight onto the toolbar,
    ''' and the rest go into the "other" drop-down, which is added only if it has items. An item is
    ''' visible only when the user's right string equals "True".
    ''' </summary>
    Private Sub BuildVendors()
        Dim othermenu As New ToolStripDropDownButton With {.Text = "Другие"}

        For Each VendorItem As GoodVendor In (From vi As GoodVendor In GoodVendorModule.GoodVendors Order By vi.Priority)
            Dim itm As New ToolStripMenuItem With {.Text = VendorItem.Name, .Tag = VendorItem, .Enabled = VendorItem.Enabled(c_settings(CStr(VendorItem.ID))), .Image = VendorItem.Icon}
            itm.Visible = pos.Rights.GetRight("direct_ven" & VendorItem.ID) = "True"
            AddHandler itm.Click, AddressOf RunSearch

            If VendorItem.QuickAccess Then
                toolSearch.Items.Add(itm)
                ' The first quick-access item in priority order becomes the Enter-key target and
                ' is shown in bold; later ones leave the Tag unchanged.
                If txtSearch.Tag Is Nothing Then
                    txtSearch.Tag = itm
                    itm.Font = New Font(itm.Font, FontStyle.Bold)
                End If
            Else
                othermenu.DropDownItems.Add(itm)
            End If
        Next

        If othermenu.DropDownItems.Count > 0 Then
            toolSearch.Items.Add(othermenu)
        End If
    End Sub

    ''' <summary>
    ''' The clicked menu item's Tag supplies the vendor. The old browser is removed and disposed
    ''' before a new one is created, so only one is ever hosted.
    ''' </summary>
    Private Sub RunSearch(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim vnd As GoodVendor = sender.Tag

        If c_activevendor IsNot vnd Then
            If c_activecontrol IsNot Nothing Then
                splPrimary.Panel2.Controls.Remove(c_activecontrol)
                c_activecontrol.Dispose()
                c_activecontrol = Nothing
            End If

            c_activecontrol = vnd.CreateBrowser(c_order, c_settings(CStr(vnd.ID)))
            splPrimary.Panel2.SuspendLayout()
            splPrimary.Panel2.Controls.Add(c_activecontrol)
            c_activecontrol.Dock = DockStyle.Fill
            c_activecontrol.BringToFront()
            splPrimary.Panel2.ResumeLayout()

            c_activevendor = vnd
        End If
        lblSearch.Text = "Поиск """ & txtSearch.Text & """  в каталоге - " & vnd.Name & ", пожалуйста, подождите..."
        ' The toolbar stays disabled and the browser hidden until SearchComplete runs; DoEvents
        ' lets the wait label repaint first.
        toolSearch.Enabled = False
        c_activecontrol.Hide()
        Application.DoEvents()
        ' Late-bound call: the browser must have a DoSearch(String, SearchCompleteCallback)
        ' method, or this fails at run time.
        CObj(c_activecontrol).DoSearch(txtSearch.Text.Trim(), New SearchCompleteCallback(AddressOf SearchComplete))
    End Sub

    Public Sub RunSearch()

    End Sub

    Public Sub SearchComplete()
        ' The callback may come from another thread, so it re-enters itself on the UI thread
        ' through Invoke before touching any controls.
        If Me.InvokeRequired Then
            Dim d As New SearchCompleteCallback(AddressOf SearchComplete)
            Me.Invoke(d)
        Else
            c_activecontrol.Show()
            toolSearch.Enabled = True
        End If
    End Sub

    Private Sub RefreshContract()
        ' Any contract ID of zero or less collapses the search panel, so searching is only
        ' possible once a contract is set.
        If c_order.Contract > 0 Then
            Dim cnt As New Contract(c_order.Contract)
            Dim cli As New Client(cnt.Client)
            lnkContract.Text = cnt.GetDefinition.Name & " №" & cnt.ID & ", " & cli.Name
            splPrimary.Panel2Collapsed = False
        Else
            lnkContract.Text = "Не указан договор"
            splPrimary.Panel2Collapsed = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BuildVendors()

        c_order.Contract = DevisionServices.CurrentDevision().SaleContract
        ' The bank button is enabled only when an acquiring contract ID above zero exists.
        btnSetBank.Enabled = DevisionServices.GetEquaringContract() > 0

        ' The price column is editable only with the change-price right.
        itmPrice.ReadOnly = pos.Rights.GetRight("direct_changeprice") <> "True"
        RefreshContract()
    End Sub

    ''' <summary>
    ''' Fills one row from its Tag entry. The sum is PayPrice times Count, for example 150 × 3 =
    ''' 450. The shipment cell is left untouched when Shipment is zero or less, and Source is looked
    ''' up as a string key.
    ''' </summary>
    Private Sub DrawRow(ByVal r As DataRow)
        Dim data As DirectOrderEntry = r.Tag
        With r
            .Cells("itmArt").Value = data.Art
            .Cells("itmName").Value = data.Name
            .Cells("itmCount").Value = data.Count
            .Cells("itmPrice").Value = data.PayPrice
            .Cells("itmSumm").Value = data.PayPrice * data.Count
            If data.Shipment > 0 Then
                .Cells("itmShip").Value = data.Shipment
            End If

            Dim vnd As GoodVendor = GoodVendorModule.GoodVendors(CStr(data.Source))
            .Cells("itmSource").Value = vnd.Name
        End With
    End Sub

    Private Sub RefreshItems()
        ' A discount change can alter every price, so all rows are rebuilt rather than patched.
        grdItems.DataRows.Clear()
        Dim data As DirectOrderEntry

        For Each data In c_order.Items
            Dim row = grdItems.DataRows.AddNew()

            row.Tag = data

            DrawRow(row)

            row.EndEdit()
        Next

        RefreshSum()
    End Sub

    Private Sub c_order_DiscountChanged() Handles c_order.DiscountChanged
        RefreshItems()
    End Sub

    Private Sub c_order_ItemAdd(ByVal e As DirectOrderEntry) Handles c_order.ItemAdd
        ' Appends a single row instead of rebuilding the whole grid.
        Dim row = grdItems.DataRows.AddNew()
        row.Tag = e
        DrawRow(row)
        row.EndEdit()

        RefreshSum()
    End Sub

    Private Sub RefreshSum()
        lblSumm.Text = FormatNumber(c_order.Sum)
    End Sub

    Private Sub c_order_ItemRemove(ByVal e As DirectOrderEntry) Handles c_order.ItemRemove
        ' Rows are matched to the entry by reference; the first match is removed and the loop
        ' stops.
        For Each row As DataRow In grdItems.DataRows
            If row.Tag Is e Then
                row.Remove()
                RefreshSum()
                Exit For
            End If
        Next
    End Sub

    Private Sub CheckCount(ByVal sender As Object, ByVal e As Xceed.Grid.LeavingEditEventArgs) Handles celldataRowTemplate1Column12.LeavingEdit
        ' Cancelling keeps the editor open, so counts of zero or below are never committed.
        If e.NewValue <= 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub EditCount(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column12.EditLeft
        ' Only committed edits reach the entry; the total is recomputed, then the row is redrawn
        ' so its sum cell follows the new count.
        If e.Commited Then
            Dim itm As DirectOrderEntry = sender.ParentRow.Tag

            itm.Count = sender.Value
            RefreshSum()
            DrawRow(sender.ParentRow)
        End If
    End Sub

    Private Sub DeleteHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp, celldataRowTemplate1Column13.KeyUp, celldataRowTemplate1Column14.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete is ignored while a cell is being edited. Here only the order is told; the
            ' grid row itself goes away in c_order_ItemRemove when the order raises ItemRemove.
            If grdItems.CurrentCell IsNot Nothing AndAlso Not grdItems.CurrentCell.IsBeingEdited Then
                c_order.RemoveItem(sender.ParentRow.Tag)
            End If
        End If
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Marks the Enter key as handled so it is not passed on, then fires the default
            ' vendor's click, which runs RunSearch.
            e.Handled = True
            If txtSearch.Tag IsNot Nothing Then
                txtSearch.Tag.PerformClick()
            End If
        End If
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim slc As New frmSelectContract
            ' The chooser is limited to visible contract types that are not closed. A Nothing
            ' result, such as a cancelled dialog, leaves the contract unchanged.
            slc.SetCondition("contType in (" & ContractType.GetVisibleTypes & ") and contClosed is null")

            Dim def = slc.SelectContract()

            If def IsNot Nothing Then
                c_order.Contract = def.ID
                RefreshContract()
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens the contract context menu at the mouse pointer.
            ctxContract.Show(Cursor.Position)
        End If
    End Sub

    Private Sub btnToWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToWork.Click
        If c_order.Items.Count = 0 Then
            UI.Alert("Пустой заказ нет смысла запускать в работу")
        Else
            ' The form closes only when the wizard reports that the order was run.
            If New frmRunOrderWizard().RunOrder(c_order) Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub btnEditContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditContract.Click
        If c_order.Contract = 0 Then
            UI.Error("В заказе установлен не верный договор")
        Else
            Dim cnt As New Contract(c_order.Contract)
            ' Configuration is offered only when the contract's definition allows it, and a new
            ' Order(0) is passed along with the contract.
            If cnt.GetDefinition.CanConfig Then
                cnt.GetDefinition.Config(New Order(0), cnt)
            End If
        End If
    End Sub

    Private Sub btnSetSaleContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSaleContract.Click
        c_order.Contract = DevisionServices.CurrentDevision().SaleContract
        RefreshContract()
    End Sub

    Private Sub btnSetBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetBank.Click
        ' Switches the order to the division's acquiring contract; the button is enabled only when
        ' that ID is above zero.
        c_order.Contract = DevisionServices.GetEquaringContract()
        RefreshContract()
    End Sub

    Private Sub EditPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        ' Works like EditCount, but writes PayPrice back to the entry before recomputing the total
        ' and redrawing the row.
        If e.Commited Then
            Dim itm As DirectOrderEntry = sender.ParentRow.Tag

            itm.PayPrice = sender.Value
            RefreshSum()
            DrawRow(sender.ParentRow)
        End If
    End Sub

End Class
