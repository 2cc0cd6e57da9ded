' Runs a quick-sale window over a single Order of the quick-sale type. On load, InitOrder ties the
' order to the division's warehouse and sale contract, saves it and builds the bonus helper. Goods
' then arrive from the good browser, the additional-goods panel or scanned barcodes, and all of
' them pass through InsertTo. The order's item events keep the Xceed grid in step, and each grid
' row's Tag holds its OrderEntry. Line and card changes also push the order view to the customer
' monitor, and closing deletes the order row if it has neither entries nor document links.
Imports lordetra.ui
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports soldaro.pos
Imports lordetra.kladrapi
Imports System.Text
Public Class frmQuickSale
    ''' <summary>
    ''' Created with ID 0, and its Created, item, refill and sum events are handled below; every
    ''' part of the form reads and writes this one object.
    ''' </summary>
    Private WithEvents c_order As Order = New Order(0, Nothing)
    ''' <summary>
    ''' Built in InitOrder after the order has been saved; its HaveBonuses decides whether the card
    ''' controls are shown at all.
    ''' </summary>
    Private WithEvents c_helper As BonusHelper
    Private c_contract As Contract
    Private c_loading As Boolean = True
    Private c_salepoints As Collection = New Collection()
    Private c_devision As Collection = New Collection()
    ''' <summary>
    ''' Warehouse of the order's division, set in InitOrder; RefreshCardBalance passes its ID to the
    ''' card statistics query, so the balance can only be refreshed after InitOrder.
    ''' </summary>
    Private c_ordwarehouse As Warehouse
    ''' <summary>
    ''' Put into the marking column by DrawOrderEntry: this image when a marked line has a mark ID,
    ''' the error image below when it has none.
    ''' </summary>
    Private img_IsMarked As Image = My.Resources.datamatrix
    Private img_IsMarkedError As Image = My.Resources.datamatrix_error
    Private c_queryext As String = ""
    Private c_adddocumentimage As Image = My.Resources.bullet_add
    ''' <summary>
    ''' Set just before closing after a successful completion, so FormClosing leaves the customer
    ''' monitor view as it is.
    ''' </summary>
    Private c_nochangemon As Boolean = False

    ''' <summary>
    ''' Builds a caption with &lt;b&gt; tags from the first row of card_GetStat for the order's card
    ''' and warehouse; with no card, or no row returned, the caption is emptied.
    ''' </summary>
    Private Sub RefreshCardBalance()
        If c_order.Card > 0 Then
            Dim rd As soldaro.services.SessionReader = Session.ExecuteReader(String.Format("exec dbo.card_GetStat {0}, {1}", c_order.Card, c_ordwarehouse.ID))
            If rd.Read() Then
                Dim l As String = ""

                ' Available and in-active-orders amounts are listed only under a positive full
                ' balance, and each is appended only when positive; full=120, current=0, used=20
                ' gives the full amount followed by the active-orders part only.
                If rd("full") > 0 Then
                    l = "На счету <b>" & CDbl(rd("full")) & "</b> баллов."
                    If rd("current") > 0 Then
                        l = l & " Из них доступно к списанию <b>" & CDbl(rd("current")) & "</b>."
                    End If
                    If rd("used") > 0 Then
                        l = l & " В активных заказах <b>" & CDbl(rd("used")) & "</b>."
                    End If
                Else
                    l = "на счету пусто"
                End If
                ' The default dark colour is reset on every refresh so a colour from an earlier
                ' card does not linger.
                lblCardBalance.ForeColor = Color.FromArgb(0, 32, 31, 53)
                ' The RFM type picks the colour: 1 to 3 green, 4 and 5 dark orange, 6 and above
                ' red; 0 or below keeps the default colour and adds no RFM name. For example,
                ' rfm_type 5 gives dark orange.
                If CInt(rd("rfm_type")) > 0 Then
                    If CInt(rd("rfm_type")) < 4 Then
                        lblCardBalance.ForeColor = Color.Green
                    Else
                        If CInt(rd("rfm_type")) < 6 Then
                            lblCardBalance.ForeColor = Color.DarkOrange
                        Else
                            lblCardBalance.ForeColor = Color.Red
                        End If
                    End If
                    l = l & " <b>" & soldaro.pos.Cards.RFMName(CInt(rd("rfm_type"))) & "</b>"
                End If
                ' Issue information is appended only when card_outer is not empty.
                If rd("card_outer") <> "" Then
                    l = l & " выдана: " & rd("card_outer")
                End If
                lblCardBalance.Text = l
            Else
                lblCardBalance.Text = ""
            End If
            rd.Close()
        Else
            lblCardBalance.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' When the helper has no bonuses, the link, its label and the balance are hidden, and nothing
    ''' here shows them again. Otherwise the link shows the card number padded to six digits (42
    ''' becomes 000042), or a phone mask when the card has no number, followed by the client's full
    ''' name.
    ''' </summary>
    Private Sub RefreshCard()
        If c_helper.HaveBonuses Then
            If c_order.Card > 0 Then
                Dim c As soldaro.pos.Cards = New Cards(c_order.Card)
                Dim cl As Client = New Client(c.Client)
                If c.Number > 0 Then
                    lnkCard.Text = c.Number.ToString.PadLeft(6, "0"c)
                Else
                    ' Mid is 1-based, so the mask keeps phone characters 7-8 and 9-10.
                    lnkCard.Text = "(***) ***-" & Mid(cl.Phone, 7, 2) & "-" & Mid(cl.Phone, 9, 2)
                End If
                lnkCard.Text = lnkCard.Text & ", " & cl.FullName
                RefreshCardBalance()
            Else
                lnkCard.Text = "Без бонусной карты"
                lblCardBalance.Text = ""
            End If
        Else
            lnkCard.Visible = False
            Label4.Visible = False
            lblCardBalance.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A left click opens the card assignment dialog with monitor action and parameters for this
    ''' order; a chosen card sets card, client and getter and saves. A right click drops the context
    ''' menu just under the link: subtracting e.X moves to the link's left edge, and e.Y minus
    ''' Height moves to its bottom edge.
    ''' </summary>
    Private Sub lnkCard_MouseUp(sender As Object, e As MouseEventArgs) Handles lnkCard.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim frm As soldaro.pos.frmCardAssign = New soldaro.pos.frmCardAssign()
            frm.MonitorAction = "order"
            frm.MonitorParams = "id=" & c_order.ID
            Dim c As soldaro.pos.Cards = frm.GetCard
            If c IsNot Nothing Then
                With c_order
                    .Card = c.ID
                    .Client = c.Client
                    .Getter = c.Client
                    If Not .Save() Then
                        UI.Error(Session.LastException)
                    Else
                        RefreshCard()
                    End If
                End With
            End If
            ' The monitor is refreshed whether or not a card was chosen.
            RefreshMonitor()
        ElseIf e.Button = MouseButtons.Right Then
            Dim p As Point = Cursor.Position
            p.X -= e.X
            p.Y -= e.Y - sender.Height
            ctxCard.Show(p)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the card leaves client and getter as they were; the display and monitor are
    ''' refreshed only when the save succeeds, and a failed save shows nothing.
    ''' </summary>
    Private Sub btnDropCard_Click(sender As Object, e As EventArgs) Handles btnDropCard.Click
        c_order.Card = 0
        If c_order.Save Then
            RefreshCard()
            RefreshMonitor()
        End If
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        Dim frm As soldaro.pos.frmCardsIO = New soldaro.pos.frmCardsIO()
        frm.ShowMovings(c_order.Card)
    End Sub

    ''' <summary>
    ''' Every item in the card menu acts on a card, so all four are disabled while Card is 0.
    ''' </summary>
    Private Sub ctxCard_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxCard.Opening
        btnDropCard.Enabled = (c_order.Card > 0)
        btnHistory.Enabled = (c_order.Card > 0)
        btnActiveOrders.Enabled = (c_order.Card > 0)
        btnCashback.Enabled = c_order.Card > 0
    End Sub

    ''' <summary>
    ''' Opens the orders journal filtered to uncompleted orders that have an OrderDiscounts row of
    ''' type 2 linked to this card's GUID.
    ''' </summary>
    Private Sub btnActiveOrders_Click(sender As Object, e As EventArgs) Handles btnActiveOrders.Click
        Dim c As soldaro.pos.Cards = New Cards(c_order.Card)
        Dim frm As frmOrdersJournal = New frmOrdersJournal()
        With frm
            .ClearFilters()
            .SetCondition(String.Format("(ordID in (select [ordisOrder] from [dbo].[OrderDiscounts] where [ordisType] = 2 and [ordisLink] = '{0}') and [ordCompleted] is null)", c.GUID.ToString))
            .MdiParent = PrimaryWindow
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Must run before anything uses c_ordwarehouse, c_contract or c_helper. It points the good
    ''' browser and the order at the order's division, sets the contract's client as both client and
    ''' getter, and saves the order as a quick sale dated now. The bonus helper is then built over
    ''' the saved order.
    ''' </summary>
    Public Sub InitOrder()
        Dim d As Devision = Devisions(c_order.Devision)
        c_ordwarehouse = New Warehouse(d.Warehouse)
        c_contract = New Contract(d.SaleContract)
        goodBrowser.OverrrideDevision = d
        goodBrowser.Contract = c_contract
        With txtDevision
            .Tag = d
            .Text = c_ordwarehouse.Name & " / " & d.Name
        End With
        lblAuthor.Text = ManagersService.CurrentManager.Name
        With c_order
            .Contract = d.SaleContract
            .Client = c_contract.Client
            .Getter = c_contract.Client
            .Type = Order.OrderType.quicksale
            .Date = Now
            .Save()
        End With
        c_helper = New BonusHelper(c_order)
        RefreshCard()
        ' The additional-goods panel starts hidden and reappears only when a search after adding
        ' lines finds offers.
        HideAdditionGoods()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' c_loading turns False only once InitOrder has finished.
    ''' </summary>
    Private Sub frmQuickSale_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitOrder()
        c_loading = False
    End Sub

    ''' <summary>
    ''' Adds one unit of a good and returns the affected line, or Nothing when a check refuses it.
    ''' Devision 0 means choose automatically, forcenew skips merging, price 0 means look the price
    ''' up, md carries scanned marking data, and isAdditional tags the line as taken from the
    ''' additional panel.
    ''' </summary>
    Private Function InsertTo(goodid As Integer, forcenew As Boolean, devision As Integer, price As Double, Optional ByVal md As soldaro.pos.GlobalBarcode.MarkirovkaData = Nothing, Optional ByVal isAdditional As Boolean = False) As OrderEntry
        Dim o As OrderEntry = New OrderEntry(0, Nothing)
        o.Count = 0
        Dim gd As GoodData = New GoodData(goodid)
        ' The automatic choice reads stock rows for the current division's warehouse. No rows
        ' gives the current division and one row gives that row's division. With several rows, the
        ' current division wins if present, else the first row: rows 5 and 7 with current 7 give
        ' 7, with current 3 give 5.
        If devision = 0 Then
            Dim ends As New List(Of EndsData)()
            Dim r As soldaro.services.SessionReader = Session.ExecuteReader("exec dbo.shop_getendsbywh " & DevisionServices.CurrentDevision.Warehouse & ", " & goodid)
            Do While r.Read()
                ends.Add(New EndsData With {.Devision = r("wicDevision"), .Count = r("wicCount")})
            Loop
            r.Close()
            If ends.Count = 0 Then
                devision = DevisionServices.CurrentDevision.ID
            Else
                If ends.Count = 1 Then
                    devision = ends(0).Devision
                Else
                    Dim ourfound As Boolean = False
                    For Each ed As EndsData In ends
                        If ed.Devision = DevisionServices.CurrentDevision.ID Then
                            ourfound = True
                            Exit For
                        End If
                    Next
                    If ourfound Then
                        devision = DevisionServices.CurrentDevision.ID
                    Else
                        devision = ends(0).Devision
                    End If
                End If
            End If
        End If
        Dim found As Boolean = False
        ' Merging adds one to an existing line with the same code and division instead of creating
        ' a new one, but only for unmarked goods, since each marked line holds a single MarkID.
        If Not forcenew Then
            If c_order.Items IsNot Nothing Then
                If Not gd.GetIsMarked Then
                    For Each j As OrderEntry In c_order.Items
                        If j.Code = goodid And j.Devision = devision Then
                            o = j
                            found = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
        With o
            If Not found Then
                .GoodData = gd
                .Code = gd.Code
                .Art = gd.Art
                .Name = gd.Name
                ' Price takes the good's low price and SalePrice the chosen selling price; the
                ' contract's GetPrice derives the discounted price from both.
                .Price = gd.LowPrice
                ' Lookup order for a zero price: the current division's warehouse price first,
                ' then the good's sale price.
                If price = 0 Then
                    price = DevisionServices.CurrentDevision.GetWarehousePrice(.Code)
                    If price = 0 Then
                        price = gd.SalePrice
                    End If
                End If
                .SalePrice = price
                .DiscountedPrice = c_contract.GetPrice(.Price, .SalePrice, 0)
                .Devision = devision
                ' Marking XML is copied into the line's Ex only for a new line.
                If md IsNot Nothing Then
                    .Ex.InnerXml = md.Ex.InnerXml
                End If
            End If
            ' A new line starts at 0, so it ends at 1; a merged line grows by one.
            .Count += 1
            If isAdditional Then
                .SetEx("isAdditional", "1")
            Else
                ' A line not inserted as additional, whose good is currently offered in the
                ' additional panel, is flagged wasInAdditional.
                If CtrlAdditionalGoods1.haveInAdditional(gd.Code) Then .SetEx("wasInAdditional", "1")
            End If

        End With
        ' Checks for marked goods, in order: the mark already in the document, an empty KIZ or
        ' zero Id, and already sold. Each failure shows an error and adds nothing.
        If o.IsMarked Then
            If md IsNot Nothing Then
                Dim wasfound As Boolean = False
                For Each item As OrderEntry In c_order.Items
                    If item.MarkID = md.Id Then
                        wasfound = True
                        Exit For
                    End If
                Next

                If wasfound Then
                    UI.Error("Этот код маркировки уже содержится в документе")
                    Return Nothing
                End If
                If md.KIZ = "" Or md.Id = 0 Then
                    UI.Error(String.Format("Эта позиция является маркированной но КИЗ {0} не найден по приходу!", md.RAWData))
                    Return Nothing
                End If
                If md.SaleDocumentID <> 0 Then
                    UI.Error(String.Format("Позиция с данным кодом маркировки числится проданной в документе #{0}!", md.SaleDocumentID))
                    Return Nothing
                End If
                ' A scanned mark first goes to an existing non-system line of the same good that
                ' has no mark yet; that line is changed and Nothing is returned, so no new line
                ' appears. The raw code is stored as Base64 of its ASCII bytes.
                If md.Id <> 0 Then
                    For Each item As OrderEntry In c_order.Items
                        If Not item.GoodData.IsSystem Then
                            If item.GoodData.Code = gd.Code And item.MarkID = 0 Then
                                item.MarkID = md.Id
                                item.SetEx("datamatrixcode", Convert.ToBase64String(Encoding.ASCII.GetBytes(md.RAWData)))
                                If c_order.CanChangeItem(item) Then
                                    c_order.ChangeItem(item)
                                End If
                                Return Nothing
                            End If
                        End If
                    Next
                End If
                o.SetEx("datamatrixcode", Convert.ToBase64String(Encoding.ASCII.GetBytes(md.RAWData)))
                o.MarkID = md.Id
            End If
            ' Still inside the marked branch, a service-type good is refused with a hint to use
            ' the Add button.
            If o.GoodData.Type = Good.Types.service Then
                UI.Warning("Товар под заказ нужно добавлять через кнопку 'Добавить'!")
                Return Nothing
            End If
        End If
        ' An unsaved order is saved first so the line can carry the order's ID.
        If c_order.IsNew Then
            If Not c_order.Save() Then
                UI.Error("Не удалось сохранить документ.")
                Return Nothing
            End If
        End If
        o.Order = c_order.ID
        ' New lines go through CanAddItem and AddItem, merged ones through CanChangeItem and
        ' ChangeItem; when the order refuses, the line is still returned but not stored.
        If Not found Then
            If c_order.CanAddItem(o) Then
                c_order.AddItem(o)
            End If
        Else
            If c_order.CanChangeItem(o) Then
                c_order.ChangeItem(o)
            End If
        End If
        Return o
    End Function

    ''' <summary>
    ''' Fills a grid row from the OrderEntry in its Tag, falling back to the good's name when the
    ''' line's name is empty. On marked lines the count is read-only and the marking image depends
    ''' on MarkID. Sum is PayPrice times Count (2.5 at 40 gives 100), and CInt rounds halves to
    ''' even, so bonuses 3.5 times 3 = 10.5 show 10.
    ''' </summary>
    Private Sub DrawOrderEntry(r As Xceed.Grid.DataRow)
        Dim oe As OrderEntry = r.Tag
        With r
            .Cells("basCode").Value = oe.Code
            .Cells("basName").CellViewerManager = New EditorWrapper
            .Cells("basName").Value = If(oe.Name = "", oe.GoodData.Name, oe.Name)
            .Cells("basCount").Value = oe.Count
            If oe.IsMarked Then
                .Cells("basCount").ReadOnly = True
                If oe.MarkID <> 0 Then
                    .Cells("basIsMarked").Value = img_IsMarked
                Else
                    .Cells("basIsMarked").Value = img_IsMarkedError
                End If

            End If
            .Cells("basPrice").Value = oe.PayPrice
            .Cells("basSumm").Value = oe.PayPrice * oe.Count
            .Cells("basSerial").Value = oe.Serial
            If oe.Bonuses > 0 Then
                .Cells("itmBonuses").Value = CInt(oe.Bonuses * oe.Count)
            Else
                .Cells("itmBonuses").Value = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds every row from a fresh FillItems inside BeginInit and EndInit, and does nothing for
    ''' an order never saved; unlike ReloadItems it neither ends each row's edit nor refreshes the
    ''' monitor.
    ''' </summary>
    Public Sub RefreshOrderEntry()
        If c_order.IsNew Then : Exit Sub : End If
        c_order.FillItems()
        grdBasket.BeginInit()
        grdBasket.DataRows.Clear()
        For Each oe As OrderEntry In c_order.Items

            Dim r As Xceed.Grid.DataRow = grdBasket.DataRows.AddNew
            r.Tag = oe
            DrawOrderEntry(r)
        Next
        grdBasket.EndInit()
    End Sub

    ''' <summary>
    ''' Once the order exists, the convert and complete buttons appear, the browser is bound to the
    ''' order, the order is locked and the caption shows its ID.
    ''' </summary>
    Private Sub c_order_Created(sender As Object) Handles c_order.Created
        btnConvert.Visible = True
        btnComplete.Visible = True
        sepTop1.Visible = True
        goodBrowser.SetOrder(c_order)
        c_order.Lock()
        Me.Text = "Быстрая реализация №" & c_order.ID
    End Sub

    ''' <summary>
    ''' Each added line gets a new row, then the monitor and the additional-goods search are
    ''' refreshed.
    ''' </summary>
    Private Sub c_order_OnItemAdded(oe As OrderEntry) Handles c_order.OnItemAdded
        Dim r As Xceed.Grid.DataRow = grdBasket.DataRows.AddNew
        r.Tag = oe
        DrawOrderEntry(r)
        r.EndEdit()
        RefreshMonitor()
        RefreshAdditionGoods()
    End Sub

    ''' <summary>
    ''' The row is matched by reference identity of its Tag, so only the same OrderEntry object is
    ''' redrawn.
    ''' </summary>
    Private Sub c_order_OnItemChanged(oe As OrderEntry) Handles c_order.OnItemChanged
        For Each r As Xceed.Grid.DataRow In grdBasket.DataRows
            If r.Tag Is oe Then
                DrawOrderEntry(r)
                Exit For
            End If
        Next
        RefreshMonitor()
    End Sub

    ''' <summary>
    ''' Scans from the last row back and removes the first row whose Tag is this entry; with no
    ''' match it warns that the line was removed but not found in the list.
    ''' </summary>
    Private Sub c_order_OnItemRemoved(oe As OrderEntry) Handles c_order.OnItemRemoved
        Dim i As Integer = grdBasket.DataRows.Count - 1
        For j As Integer = i To 0 Step -1
            Dim r As Xceed.Grid.DataRow = grdBasket.DataRows(j)
            If r.Tag Is oe Then
                r.Remove()
                RefreshMonitor()
                RefreshAdditionGoods()
                Return
            End If
        Next
        UI.Warning("Позиция удалена, но не найдена в текщем списке.")
    End Sub

    Private Sub c_order_OnOrderItemsRefill(s As Order) Handles c_order.OnOrderItemsRefill
        ReloadItems()
    End Sub

    Private Sub c_order_SumChanged(sender As Order) Handles c_order.SumChanged
        ' The order total is shown with two decimals.
        lblPrice.Text = FormatNumber(sender.GetSumm(), 2)
    End Sub

    ''' <summary>
    ''' Only committed count edits apply: negatives become 0 and the rest is rounded to two
    ''' decimals, so -3 gives 0 and 1.256 gives 1.26.
    ''' </summary>
    Private Sub celldataRowTemplate2Column12_EditLeft(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column12.EditLeft
        If Not e.Commited Then
            Exit Sub
        End If
        Dim oe As OrderEntry = sender.ParentRow.Tag
        If c_order.CanChangeItem(oe) Then
            oe.Count = Math.Round(Math.Max(sender.Value, 0), 2)
            c_order.ChangeItem(oe)
            DrawOrderEntry(sender.ParentRow)
        End If
    End Sub

    ''' <summary>
    ''' The Delete key on any of the four cells removes the line, but only while the cell is not
    ''' being edited; the browser's current good is then cleared.
    ''' </summary>
    Private Sub DeleteRow_KeyUp(sender As Object, e As KeyEventArgs) Handles celldataRowTemplate2Column14.KeyUp, celldataRowTemplate2Column13.KeyUp, celldataRowTemplate2Column12.KeyUp, celldataRowTemplate2Column2.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim cl As Xceed.Grid.Cell = sender
            If Not cl.IsBeingEdited Then
                Dim r As Xceed.Grid.DataRow = cl.ParentRow
                If c_order.CanRemoveItem(r.Tag) Then
                    c_order.RemoveItem(r.Tag)
                    goodBrowser.SetCurrentGoodInDocument(Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks the count edit before it starts when the order does not allow changing the line.
    ''' </summary>
    Private Sub celldataRowTemplate2Column12_EnteringEdit(sender As Object, e As Xceed.Grid.EnteringEditEventArgs) Handles celldataRowTemplate2Column12.EnteringEdit
        Dim oe As OrderEntry = sender.ParentRow.Tag
        If Not c_order.CanChangeItem(oe) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Pending changes are saved, then the order is reloaded to catch completion by another user
    ''' before completing it through its type definition. On success the form closes with the
    ''' monitor kept and a new quick-sale window opens for the current division; otherwise the error
    ''' list is shown and this form stays open.
    ''' </summary>
    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click
        ' Проводим документ
        If c_order.Changed Then
            If Not c_order.Save Then
                UI.Error("Не удалось сохранить изменения в заказе, попробуйте повторить попытку позднее")
                Exit Sub
            End If
        End If
        c_order.QuickReload()
        If c_order.Completed Then
            UI.Error("Данная реализация была проведена другим пользователем")
        Else
            Dim t As OrderType = c_order.GetDefinition
            Dim res As OrderType.CompleteResult = t.CompleteDocument(c_order, True)
            ' The order and its items are reloaded after every completion attempt, before the
            ' result is checked.
            c_order.QuickReload()
            c_order.FillItems()
            If res.ResultCode = OrderType.CompleteResult.Results.ok Then
                c_nochangemon = True
                Me.Close()
                Dim f As frmQuickSale = New frmQuickSale()
                With f
                    .MdiParent = PrimaryWindow
                    .goodBrowser.OverrrideDevision = DevisionServices.CurrentDevision
                    .Show()
                End With
            Else
                frmCompleteErrors.ShowErrors(res.Exceptions)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes this form, releases and saves the order, then opens the same order by ID in its full
    ''' order form.
    ''' </summary>
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        ' Свернем локальный документ в основной и откроем его
        Me.Close()
        c_order.Closed()
        If Not c_order.Save Then
            Exit Sub
        End If
        Dim o As Order = New Order(c_order.ID)
        o.OpenMe()
        c_order = Nothing
    End Sub
    ''' <summary>
    ''' Lets OnBarcode re-enter itself on the form's UI thread through Invoke.
    ''' </summary>
    Private Delegate Sub OnBarcodeCallback(ByVal bd As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)

    ''' <summary>
    ''' Routes a scan: DC followed by six more characters is a bonus card; several goods filter the
    ''' browser; one good is inserted with automatic division and price; no goods is treated as a
    ''' serial number or reported as unknown.
    ''' </summary>
    Public Sub OnBarcode(ByVal bd As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)
        If Me.InvokeRequired Then
            Dim d As OnBarcodeCallback = New OnBarcodeCallback(AddressOf OnBarcode)
            Me.Invoke(d, bd)
        Else
            ' For example DC001234: Mid from the third character gives 001234, so cardnum is 1234.
            ' The scan counts as handled even when parsing fails.
            If bd.Barcode.StartsWith("DC") And bd.Barcode.Length = 8 Then
                bd.Handled = True
                Dim cardnum As Integer
                If Not Integer.TryParse(Mid(bd.Barcode, 3), cardnum) Then Exit Sub
                ' Only issued cards are applied; stopped and never-issued cards give an error, and
                ' any other status is ignored.
                Select Case Cards.GetStatus(cardnum)
                    Case Cards.NumberStatus.Stopped
                        UI.Error("Карта <b>" & bd.Barcode & "</b> заблокирована и не может быть использована")
                    Case Cards.NumberStatus.NotIssued
                        UI.Error("Карта <b>" & bd.Barcode & "</b> не выдавалась клиенту и не может быть использована")
                    Case Cards.NumberStatus.Issued
                        Dim c As soldaro.pos.Cards = Cards.ByCardNumber(cardnum)
                        ' Scanning the card already on the order changes nothing.
                        If c_order.Card <> c.ID Then
                            With c_order
                                .Card = c.ID
                                ' Client and getter take the card's client only when the client is
                                ' still 100000.
                                If .Client = 100000 Then
                                    .Client = c.Client
                                    .Getter = c.Client
                                End If

                                If Not .Save() Then
                                    UI.Error(Session.LastException)
                                Else
                                    RefreshCard()
                                    RefreshMonitor()
                                End If
                            End With
                        End If
                End Select
            Else

                If bd.Goods IsNot Nothing Then
                    If bd.Goods.Length > 1 Then
                        ' The codes are joined into a tvCode in (...) condition, and the scan is
                        ' handled only if the browser finds at least one result.
                        goodBrowser.ShowByCondition("tvCode in (" & Join(bd.Goods, ", ") & ")")
                        If goodBrowser.ResultCount > 0 Then
                            goodBrowser.FocusResults()
                            GlobalAudio.AudioBeep()
                            bd.Handled = True
                        End If
                    Else
                        If bd.Goods.Length = 1 Then
                            If bd.Mark Is Nothing Then
                                InsertTo(bd.Goods(0), False, 0, 0)
                            Else
                                ' forcenew comes from whether the mark has a nonzero Id.
                                InsertTo(bd.Goods(0), bd.Mark.Id <> 0, 0, 0, bd.Mark)
                            End If
                            bd.Handled = True
                        End If
                    End If
                Else
                    ' A barcode matching no goods is used as a serial when the serial column is
                    ' current or the code is not EAN; it also needs grid focus and a current row.
                    ' Otherwise it triggers the unknown-barcode warning.
                    If Me.grdBasket.CurrentColumn Is Me.basSerial Or Not bd.IsEAN Then
                        If Not FormServices.CurrentControl(Me.grdBasket) Then
                            Exit Sub
                        End If
                        If Me.grdBasket.CurrentRow Is Nothing Then
                            Exit Sub
                        End If
                        Dim oe As OrderEntry = Me.grdBasket.CurrentRow.Tag
                        ' Пользователь работает в столбце серийных номеров или же бьетcя не EAN код
                        If GlobalGoodServices.CheckSerial(oe.Code, bd.Barcode) Then
                            If Not UI.QuestionImportant("Введенный серийный номер уже был использован ранее для этого товара. Вы действительно хотите его использовать повторно?") Then
                                Exit Sub
                            End If
                        End If
                        ' The serial is appended comma-separated unless the text already contains
                        ' it: A1 then B2 gives "A1, B2".
                        If InStr(oe.Serial, bd.Barcode) = 0 Then
                            oe.Serial &= If(oe.Serial = "", "", ", ") & bd.Barcode
                            c_order.ChangeItem(oe)
                            bd.Handled = True
                        End If
                    Else
                        GlobalAudio.AudioWarn()
                        UI.Warning(String.Format("Неизвестный штрихкод '{0}' !", bd.Barcode))
                        bd.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A committed serial edit replaces the whole serial text of the line.
    ''' </summary>
    Private Sub celldataRowTemplate2Column1_EditLeft(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column1.EditLeft
        If Not e.Commited Then
            Exit Sub
        End If
        Dim oe As OrderEntry = sender.ParentRow.Tag
        If c_order.CanChangeItem(oe) Then
            oe.Serial = sender.Value
            c_order.ChangeItem(oe)
            DrawOrderEntry(sender.ParentRow)
        End If
    End Sub

    ''' <summary>
    ''' For an additional good, a statistics record with code 2, the count and the order ID is
    ''' logged first; count reaches only that call, and InsertTo adds one unit.
    ''' </summary>
    Private Sub goodBrowser_InsertGood(goodid As Integer, count As Integer, devision As Integer, forcenew As Boolean, price As Double, eInfo As ExtInsertGoodInformation) Handles goodBrowser.InsertGood
        If eInfo.isAdditionalGood Then CtrlAdditionalGoods1.StatisticsRegistration(2, count, c_order.ID)
        InsertTo(goodid, forcenew, devision, price, Nothing, eInfo.isAdditionalGood)
    End Sub

    ''' <summary>
    ''' Redraws rows from the order's current Items without FillItems, ending each row's edit, then
    ''' refreshes the monitor.
    ''' </summary>
    Private Sub ReloadItems()
        grdBasket.DataRows.Clear()
        For Each oe As OrderEntry In c_order.Items
            Dim r As Xceed.Grid.DataRow = grdBasket.DataRows.AddNew
            r.Tag = oe
            DrawOrderEntry(r)
            r.EndEdit()
        Next
        RefreshMonitor()
    End Sub

    ''' <summary>
    ''' Paints the division stock for the line, rounded to two decimals away from zero (0.125 gives
    ''' 0.13) and centred vertically. It turns orange-red when stock is below the line count on an
    ''' uncompleted order.
    ''' </summary>
    Private Sub DrawCount(sender As Object, e As Xceed.Grid.GridPaintEventArgs) Handles celldataRowTemplate2Column12.Paint
        Dim oe As OrderEntry = sender.ParentRow.Tag
        Dim c As Xceed.Grid.Cell = sender
        Dim sr As String = Math.Round(oe.TmpDevisionCount, 2, MidpointRounding.AwayFromZero)
        Dim sz As SizeF = e.Graphics.MeasureString(sr, Me.Font)
        Dim br As Brush = System.Drawing.Brushes.DimGray
        If oe.TmpDevisionCount < oe.Count And Not c_order.Completed Then
            br = System.Drawing.Brushes.OrangeRed
        End If
        e.Graphics.DrawString(sr, Me.Font, br, New Point(1, ((c.ParentRow.Height / 2) - (sz.Height / 2)) - 1))
    End Sub

    ''' <summary>
    ''' Drops the division-switch menu just under the count cell, whose cell is kept in the menu's
    ''' Tag.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate2Column12.MouseUp
        Dim p As Point = Cursor.Position
        p.X -= e.X
        p.Y -= e.Y - sender.ParentRow.Height()
        With ctxSwitchDevision
            .Tag = sender
            .Show(p)
        End With
    End Sub

    Private Sub RefreshMonitor()
        PosMonitor.SetView("order", "id=" & c_order.ID)
    End Sub

    ''' <summary>
    ''' Releases the order and deletes its Orders row when it has no entries and no document links,
    ''' so an empty quick sale leaves no record. The monitor is cleared unless completion asked to
    ''' keep it.
    ''' </summary>
    Private Sub frmQuickSale_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If c_order.ID > 0 Then
            c_order.Closed()
            Session.Execute("delete from [dbo].[Orders] where ordID = " & c_order.ID & " and ordID not in (select oreOrder from [dbo].[OrderEntry]) and ordID not in (select [odlOrder] from [dbo].[OrderDocumentLinks])")
        End If
        If Not c_nochangemon Then
            PosMonitor.SetView("")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only the bonus cell of each row, with the same Count times Bonuses rule as
    ''' DrawOrderEntry.
    ''' </summary>
    Private Sub c_helper_BonusesChanged() Handles c_helper.BonusesChanged
        ' Пересчет бонусов для каждой строки
        For Each row As Xceed.Grid.DataRow In grdBasket.DataRows
            Dim oe As OrderEntry = row.Tag
            If oe.Bonuses > 0 Then
                row.Cells("itmBonuses").Value = CInt(oe.Count * oe.Bonuses)
            Else
                row.Cells("itmBonuses").Value = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' The older Closing event also releases the order.
    ''' </summary>
    Private Sub frmQuickSale_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        c_order.Closed()
    End Sub

    ''' <summary>
    ''' Runs the card operation registered under key "3" for the order's card and refreshes the card
    ''' display when it reports success.
    ''' </summary>
    Private Sub btnCashback_Click(sender As Object, e As EventArgs) Handles btnCashback.Click
        If CType(CardOperation.Types("3"), CardOperation).Create(c_order.Card) Then
            RefreshCard()
        End If
    End Sub

    ''' <summary>
    ''' The browser's new width works out to the panel's Left plus its Width: Left 600 and Width 250
    ''' give 850, so the browser reaches the panel's right edge.
    ''' </summary>
    Public Sub HideAdditionGoods()
        If CtrlAdditionalGoods1.Visible Then
            'с помощью width партнера смещаем имеющийся width
            goodBrowser.Width = goodBrowser.Width + (CtrlAdditionalGoods1.Left - goodBrowser.Width + CtrlAdditionalGoods1.Width)
            CtrlAdditionalGoods1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shrinks the browser by the panel's width; both methods are guarded by Visible, so repeated
    ''' calls do not keep resizing.
    ''' </summary>
    Public Sub ShowAdditionGoods()
        If Not CtrlAdditionalGoods1.Visible Then
            goodBrowser.Width = goodBrowser.Width - CtrlAdditionalGoods1.Width
            CtrlAdditionalGoods1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Starts an additional-goods search over the non-system lines of an uncompleted, non-empty
    ''' order, and EndFind then shows or hides the panel by result count; otherwise the panel is
    ''' hidden at once.
    ''' </summary>
    Private Sub RefreshAdditionGoods()

        If Not c_order.Completed And c_order.Items IsNot Nothing And c_order.Items.Count > 0 Then

            Dim findparam As New FindParams
            findparam.for_order = c_order.ID
            findparam.order_type = 0
            For Each o As OrderEntry In c_order.Items
                If Not o.GoodData.IsSystem Then
                    findparam.items.Add(New FindItem With {.good_id = o.GoodData.Code, .good_name = o.Name, .art = o.Art, .brand = ""})
                End If
            Next
            CtrlAdditionalGoods1.FindFor(findparam)
        Else
            HideAdditionGoods()
        End If
    End Sub


    ''' <summary>
    ''' Browser filters are saved and cleared so goods for the chosen offer load alone, then the
    ''' saved filters are put back.
    ''' </summary>
    Private Sub CtrlAdditionalGoods1_SelectAdditional(ai As AddInfo) Handles CtrlAdditionalGoods1.SelectAdditional
        Dim filters As String() = goodBrowser.ClearFilters()
        goodBrowser.SetAdditionalGoodFilter(ai)
        goodBrowser.LoadGoods()
        goodBrowser.RestoreFilters(filters)
    End Sub

    Private Sub CtrlAdditionalGoods1_NeedHide() Handles CtrlAdditionalGoods1.NeedHide
        HideAdditionGoods()
    End Sub

    Private Sub CtrlAdditionalGoods1_InsertAdditional(ai As AddInfo) Handles CtrlAdditionalGoods1.InsertAdditional
        ' Inserts one unit of the offered good flagged as additional, with automatic division and
        ' price.
        InsertTo(ai.code, False, 0, 0, Nothing, True)
    End Sub

    Private Sub CtrlAdditionalGoods1_EndFind(fp As FindParams) Handles CtrlAdditionalGoods1.EndFind
        If CtrlAdditionalGoods1.Count > 0 Then
            ShowAdditionGoods()
        Else
            HideAdditionGoods()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the name cell makes the browser track that line's good, or nothing for a row
    ''' without an entry.
    ''' </summary>
    Private Sub celldataRowTemplate2Column2_Click(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column2.Click
        Dim oe As OrderEntry = sender.ParentRow.Tag
        If oe IsNot Nothing Then
            goodBrowser.SetCurrentGoodInDocument(oe.GoodData)
        Else
            goodBrowser.SetCurrentGoodInDocument(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Holds one warehouse row: ID, short name and name, plus a field ID of "s" followed by the ID,
    ''' so warehouse 12 gives s12.
    ''' </summary>
    Private Class WarehouseData
        Public Sub New(read As soldaro.services.SessionReader)
            id = read!whID
            prefix = read!whShotName
            title = read!whName
            fieldid = "s" & id
        End Sub
        Public id As Integer
        Public prefix As String
        Public title As String
        Public fieldid As String = ""
    End Class

    ''' <summary>
    ''' One stock row from shop_getendsbywh; InsertTo chooses the division from Devision alone, and
    ''' Count is read but not compared.
    ''' </summary>
    Public Class EndsData
        Public Devision As Integer
        Public Count As Double
    End Class
End Class
