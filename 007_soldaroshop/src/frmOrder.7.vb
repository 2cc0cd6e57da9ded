' Handles the order form's toolbar, grid, card, contract, inclusion and payment events, all
' against the shared c_order object and the grid rows whose Tag holds an OrderEntry. Most
' state-changing handlers first call c_order.QuickReload so their checks see current data rather
' than what was loaded when the form opened. After that they run the operation through c_order or
' a helper dialog. They then refresh only the affected UI parts (RefreshLockState, RedrawRows,
' RefreshCard, RefreshMonitor) when the operation reports success, and log notable changes through
' HistoryEvent under the order's GUID.
Imports Xceed.Grid
Imports soldaro.pos
Imports soldaro.pos.HistoryActions
Imports soldaro.services
Imports soldaro.exceed
Imports System.ComponentModel
Imports System.Collections.Generic
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Automation
Imports DevExpress.XtraTab
Imports lordetra.ui
Imports wms = soldaro.wms.ext

Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Tag is read late-bound, so a missing Tag or a clipboard failure both land in the Catch and
    ''' are shown as an error instead of propagating.
    ''' </summary>
    Private Sub btnCopyText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyText.Click
        Try
            Clipboard.SetText(ctxItems.Tag.Value)
        Catch ex As Exception
            UI.Error("Ошибка при копировании: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a cash document prefilled from the order and passes it to the editor registered under
    ''' key "1". The document's own contract is the current division's sale contract, while the
    ''' order's contract goes into the extended value "pkocont".
    ''' </summary>
    Private Sub btnCreatePKO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreatePKO.Click
        Dim cash As CashOutputs = New CashOutputs With {.Type = 45}
        cash.Contract = DevisionServices.CurrentDevision.SaleContract
        cash.SetEx("pkocont", c_order.Contract)
        cash.Comment = "Оплата по документу " & c_order.ID & " от " & c_order.Date.ToShortDateString
        ' The amount is the order total from GetSumm. The comment is "Оплата по документу <ID> от
        ' <date>", and when the order has exactly one item, ". <item name>" is appended.
        cash.Summ = c_order.GetSumm
        If c_order.Items.Count = 1 Then
            Dim itm As OrderEntry = CType(c_order.Items(1), OrderEntry)
            cash.Comment += ". " & itm.Name
        End If
        CashEx.CashExTypes("1").Edit(cash)
    End Sub

    ''' <summary>
    ''' Keeps lblContractEx 10 px to the right of the contract link as the link resizes with its
    ''' text.
    ''' </summary>
    Private Sub lnkDogovor_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDogovor.SizeChanged
        lblContractEx.Left = Me.lnkDogovor.Left + lnkDogovor.Width + 10
    End Sub

    Private Sub RefreshContractExt()

    End Sub

    ''' <summary>
    ''' Runs before inline editing of the article column. Editing is cancelled on completed orders,
    ''' when the goods type refuses this entry, or when its NameEditMode is none. In external mode
    ''' the inline edit is cancelled and the goods type's own editor opens instead, with the grid
    ''' redrawn only if that editor reports a change. Any other mode falls through and allows the
    ''' inline edit.
    ''' </summary>
    Private Sub ArticulEditEnter_EnteringEdit(sender As Object, e As Xceed.Grid.EnteringEditEventArgs) Handles celldataRowTemplate1Column12.EnteringEdit
        If c_order.Completed Then
            e.Cancel = True
            Exit Sub
        End If
        Dim entry As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
        ' The goods type is found in Program.GoodTypes by the entry's GoodData.Type converted to a
        ' string key.
        Dim gt As Good = CType(Program.GoodTypes(CStr(entry.GoodData.Type)), Good)
        If Not gt.AllowEditName(entry) Then
            e.Cancel = True
            Exit Sub
        End If

        Select Case gt.NameEditMode
            Case Good.NameEditModes.none
                e.Cancel = True
            Case Good.NameEditModes.external
                e.Cancel = True
                If gt.EditEntry(entry) Then
                    RedrawRows()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only committed edits are processed. The old article is kept before the new cell value is
    ''' written to the entry, so the history text can show both. For example, changing "A1" to "A2"
    ''' logs "[A1] -&gt; [A2]" with the item name. Nothing is logged if ChangeItem fails or the
    ''' value did not actually differ.
    ''' </summary>
    Private Sub ArticulEdit_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column12.EditLeft
        If Not e.Commited Then Return
        Dim itm As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
        With itm
            If c_order.CanChangeItem(itm) Then
                Dim s As String = .Art
                .Art = sender.Value
                If c_order.ChangeItem(itm) Then
                    If s <> .Art Then
                        HistoryEvent(c_order.GUID, 1, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Изм. арткикула [" & s & "] -> [" & .Art & "] для " & .Name)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reloading first means an order protected meanwhile by someone else is reported rather than
    ''' protected twice. In that case the lock UI is refreshed to show the real state.
    ''' </summary>
    Private Sub btnProtect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProtect.Click
        c_order.QuickReload()
        If c_order.IsProtected Then
            UI.Warning("Реализация уже заблокирована")
            RefreshLockState()
            Exit Sub
        End If
        If c_order.ProctectOrder(True) Then RefreshLockState()
    End Sub

    ''' <summary>
    ''' Mirror of btnProtect_Click: reloads, refuses when the order is already unprotected, and
    ''' refreshes lock state either way.
    ''' </summary>
    Private Sub btnUnProtect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnProtect.Click
        c_order.QuickReload()
        If Not c_order.IsProtected Then
            UI.Warning("Реализация не заблокирована")
            RefreshLockState()
            Exit Sub
        End If
        If c_order.UnProctectOrder Then RefreshLockState()
    End Sub

    ''' <summary>
    ''' After a successful reserve dialog, both the order header and its items are reloaded so the
    ''' grid and lock indicators reflect the new reserves.
    ''' </summary>
    Private Sub btnReserve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReserve.Click
        c_order.QuickReload()
        If c_order.IsDeleted Then
            UI.Error("Управление резервами по удаленной реализации не доступно")
            Exit Sub
        End If
        Dim f As New shop.frmOrderReserve
        If f.DoReserve(c_order) Then
            c_order.QuickReload()
            c_order.FillItems()
            RefreshLockState()
        End If

    End Sub

    ''' <summary>
    ''' History is loaded lazily, only when the history tab is about to become selected.
    ''' </summary>
    Private Sub tabBottom_SelectedPageChanging(sender As Object, e As TabPageChangingEventArgs) Handles tabBottom.SelectedPageChanging
        If e.Page Is tapHistory Then history.LoadHistory()
    End Sub

    ''' <summary>
    ''' Guards run in a fixed order, and the first failure exits: deleted, contract without internal
    ''' balance, not completed, already included, locked, has official documents, marked goods
    ''' without permission. Guards that may reflect changes found by the reload also refresh lock
    ''' state.
    ''' </summary>
    Private Sub btnIncludeTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncludeTo.Click
        c_order.QuickReload()
        If c_order.IsDeleted Then
            UI.Error("Управление вложениями по удаленной реализации не доступно")
            Exit Sub
        End If
        Dim c As New Contract(c_order.Contract)
        If Not c.GetDefinition().CanInternalBalance Then
            UI.Warning("Для данного вида договора вложения не доступны (нет внутреннего баланса)")
            Exit Sub
        End If

        If Not c_order.Completed Then
            UI.Warning("Вложение не доступно для не проведенных реализаций")
            RefreshLockState()
            Exit Sub

        End If
        If c_order.IsIncluded Then
            UI.Error("Выбранная реализация уже вложена")
            RefreshLockState()
            Exit Sub
        End If
        If c_order.Locked Then
            UI.Warning("Вложение не доступно для отписанных реализаций")
            RefreshLockState()
            Exit Sub
        End If
        If c_order.HaveOfficialDocuments Then
            UI.Warning("Нельзя вкладывать реализации имеющие первичные документы. Удалите все первичные документы для текущей реализации и повторите операцию.")
            Exit Sub
        End If

        ' The scan stops at the first entry with a nonzero MarkID.
        Dim hasMarked As Boolean = False
        For Each itm As OrderEntry In c_order.Items
            If itm.MarkID <> 0 Then
                hasMarked = True
                Exit For
            End If
        Next
        ' Only a right value of exactly "False" blocks inclusion; any other value, including an
        ' empty one, allows it. And (not AndAlso) means GetRight is evaluated even with no marked
        ' goods.
        If hasMarked And Rights.GetRight("ord_allow_include_mark_goods") = "False" Then
            UI.Warning("Нельзя вкладывать реализации имеющие маркированный товар.")
            Exit Sub
        End If

        ' CheckAutoAccept returns the target order id. Its last argument is True only when the
        ' order type is 0 or 1. A positive id is included into, zero gives a "not found" warning,
        ' and a negative result ends here with no message.
        Dim iid As Integer = AutoAcceptModule.CheckAutoAccept(c_order.Contract, c_order.GetSumm(), c_order.ID, {0, 1}.Contains(c_order.Type))
        If iid > 0 Then
            If c_order.IncludeTo(iid, True) Then
                RefreshLockState()
                ReloadIncluded()
            Else
                UI.Error(Program.Session.LastException)
            End If

        ElseIf iid = 0 Then
            UI.Warning("Не найдены реализации в который можно вложить текущую реализацию.")

        End If
    End Sub

    ''' <summary>
    ''' Detaching runs as one statement collection. The first statement clears ordIncluded and
    ''' resets ordLockLevel to 0 on this order. The second recomputes the parent's ordIncludedSumm
    ''' from shop_OrderIncludedSumm, using 0 when no row exists, rounded to 2 places.
    ''' </summary>
    Private Sub btnRemoveFromInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromInclude.Click
        c_order.QuickReload()
        If c_order.IsDeleted Then
            UI.Error("Управление вложениями по удаленной реализации не доступно")
            Exit Sub
        End If
        If Not c_order.IsIncluded Then
            UI.Error("Реализация не вложена")
            RefreshLockState()
            Exit Sub
        End If

        Dim sql As New System.Collections.Specialized.StringCollection
        ' c_order.IncludedIn is read from the object loaded before this update, so it still names
        ' the parent order. The recompute statement is queued after the detach so it reads the sum
        ' only once this order no longer points to the parent.
        sql.Add("update Orders set ordIncluded = null, ordLockLevel = 0 where ordID = " & c_order.ID)
        sql.Add("declare @summ money = 0 
		            select @summ = isnull(inc.incSumm, 0) from shop_OrderIncludedSumm inc where inc.incOrder = " & c_order.IncludedIn & "
		            update Orders set ordIncludedSumm = round(@summ, 2) where ordID = " & c_order.IncludedIn)
        If Program.Session.ExecuteCollection(sql) Then
            c_order.QuickReload()
            RefreshLockState()
            ReloadIncluded()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub

    ''' <summary>
    ''' The old contract is captured before the dialog so a real change can be detected.
    ''' Getter/payer, bonuses and car are refreshed after any successful selection. State, lock
    ''' refresh and the history entry only happen when the contract number actually changed.
    ''' </summary>
    Private Sub lnkChangeContract_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkChangeContract.LinkClicked
        With New frmClientSet
            Dim cn As Integer = c_order.Contract
            If .SelectClient(c_order) Then

                RefreshGetterPayer()
                RefreshBonusesStatus()
                RefreshCar()
                If cn <> c_order.Contract Then

                    RefreshState()
                    RefreshLockState()
                    HistoryEvent(c_order.GUID, 5, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Смена договора " & cn & " -> " & c_order.Contract)
                End If

                ' Prices are recalculated after every successful selection, even with the same
                ' contract. The alert appears only when RecalcPrices reports that prices changed.
                If c_order.RecalcPrices() Then
                    RedrawRows()
                    UI.Alert("Цены обновлены в соответствии с условиями выбранного договора.")
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the remote-sale report for this order as an MDI child. The order id is passed as
    ''' "orderid", and the contract's contacts are preloaded as receivers.
    ''' </summary>
    Private Sub btnRemoteSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoteSales.Click
        Dim r As New soldaro.services.Reporting.frmReport
        Dim p As New Collection
        p.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("orderid", c_order.ID))
        With New Contract(c_order.Contract)
            r.Receivers.AddRange(.GetContacts())
        End With


        r.MdiParent = soldaro.pos.Program.PrimaryWindow
        r.LoadReport(".\reports\repDocumentRemoteSale.rpt", Program.Session, p)
        r.Show()

    End Sub

    ''' <summary>
    ''' Requires a document printer for this workstation. Receipts are looked up by the order GUID,
    ''' and IsNew means none were found for this order.
    ''' </summary>
    Private Sub btnCheckCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckCopy.Click
        If DevisionServices.CurrentDevice.Printer = "" Then
            UI.Warning("Для вашего рабочего места не настроен принтер документов.")
            Exit Sub
        End If
        Dim cr As New CashRecords(c_order.GUID)
        If cr.IsNew Then
            UI.Warning("По текущей реализации не формировались кассовые чеки.")
            Exit Sub
        End If
        cr.PrintByRealisation(DevisionServices.CurrentDevice.Printer)
    End Sub

    ''' <summary>
    ''' Same flow as btnCheckCopy_Click, but for bank card slip records.
    ''' </summary>
    Private Sub btnCopySlip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopySlip.Click
        If DevisionServices.CurrentDevice.Printer = "" Then
            UI.Warning("Для вашего рабочего места не настроен принтер документов.")
            Exit Sub
        End If
        Dim cr As New AcquiringRecords(c_order.GUID)
        If cr.IsNew Then
            UI.Warning("По текущей реализации не осуществлялась оплата банковскими картами.")
            Exit Sub
        End If
        cr.PrintByRealisation(DevisionServices.CurrentDevice.Printer)
    End Sub

    ''' <summary>
    ''' Points the POS monitor at this order as "id=&lt;ID&gt;", e.g. "id=1520". Calling it on every
    ''' activation keeps the monitor following whichever order form is active.
    ''' </summary>
    Private Sub RefreshMonitor()
        soldaro.pos.PosMonitor.SetView("order", "id=" & c_order.ID)
    End Sub
    Private Sub frmOrder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        RefreshMonitor()
    End Sub

    ''' <summary>
    ''' Both arguments are ByRef so a handler can replace the row or set cancel to skip drawing it.
    ''' </summary>
    Public Delegate Sub BeforeRowDrawEventHandler(ByRef r As DataRow, ByRef cancel As Boolean)

    Private Sub c_order_DiscountsRecalculated() Handles c_order.DiscountsRecalculated
        RedrawRows()
    End Sub

    ''' <summary>
    ''' Rewrites the bonus cell of every grid row as count × per-unit bonus, converted with CInt.
    ''' CInt rounds half to even, so 3 × 1.5 = 4.5 shows 4. Entries with no positive bonus get an
    ''' empty cell.
    ''' </summary>
    Private Sub c_bonushelp_BonusesChanged() Handles c_bonushelp.BonusesChanged
        For Each row As DataRow In Me.grdItems.DataRows
            Dim oi As OrderEntry = CType(row.Tag, OrderEntry)
            If oi.Bonuses > 0 Then
                row.Cells("itmBonus").Value = CInt(oi.Count * oi.Bonuses)
            Else
                row.Cells("itmBonus").Value = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the card balance label 5 px right of the card link's edge.
    ''' </summary>
    Private Sub lnkCard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCard.SizeChanged
        lblCardBalance.Left = Me.lnkCard.Bounds.Right + 5
    End Sub

    Private Sub c_order_OnOrderCompleteChanged() Handles c_order.OnOrderCompleteChanged
        RefreshCardBalance()
    End Sub

    ''' <summary>
    ''' A left click assigns a card, allowed only when the order is neither completed nor locked. Or
    ''' evaluates both flags. The chosen card also sets the order's client and getter to the card's
    ''' client. A failed save shows the session's last exception, and RefreshMonitor runs whether or
    ''' not a card was chosen.
    ''' </summary>
    Private Sub lnkCard_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkCard.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If c_order.Completed Or c_order.Locked Then
                UI.Error("Изменение привязки к карте возможно только для непроведенных документов.")
                Exit Sub
            End If
            With New soldaro.pos.frmCardAssign
                .MonitorAction = "order"
                .MonitorParams = "id=" & c_order.ID
                Dim c As Cards = .GetCard
                If c IsNot Nothing Then
                    With c_order
                        .Card = c.ID
                        .Client = c.Client
                        .Getter = c.Client
                        If Not .Save Then
                            UI.Error(Program.Session.LastException)
                        Else
                            RefreshCard()
                            RefreshGetterPayer()
                        End If
                    End With
                End If
            End With
            RefreshMonitor()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens the context menu at the link's bottom-left corner. For example,
            ' cursor (500,300), click offset (12,7) and link height 20 give (488,313).
            Dim p As Point = Cursor.Position
            p.X = p.X - e.X
            p.Y = p.Y - (e.Y - sender.Height)
            ctxCard.Show(p)
        End If
    End Sub

    ''' <summary>
    ''' Card 0 means no card. The UI is refreshed only when the save succeeds.
    ''' </summary>
    Private Sub btnDropCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDropCard.Click
        c_order.Card = 0
        If c_order.Save Then
            RefreshCard()
            RefreshMonitor()
        End If
    End Sub

    Private Sub btnHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim f As New soldaro.pos.frmCardsIO
        f.ShowMovings(c_order.Card)
    End Sub

    ''' <summary>
    ''' Card-dependent actions are enabled only when the order has a card id above zero.
    ''' </summary>
    Private Sub ctxCard_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxCard.Opening
        btnDropCard.Enabled = (c_order.Card > 0)
        btnHistory.Enabled = (c_order.Card > 0)
        Me.btnActiveOrders.Enabled = c_order.Card > 0
        btnCashBack.Enabled = (c_order.Card > 0)
    End Sub

    ''' <summary>
    ''' Opens the journal filtered to uncompleted orders that have an OrderDiscounts row of type 2
    ''' linked to this card's GUID.
    ''' </summary>
    Private Sub btnActiveOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActiveOrders.Click
        Dim c As New Cards(c_order.Card)
        With New frmOrdersJournal
            .ClearFilters()
            .SetCondition($"(ordID in (select [ordisOrder] from [dbo].[OrderDiscounts] where [ordisType] = 2 and [ordisLink] = '{c.GUID.ToString}') and [ordCompleted] is null)")
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Double-click on this column opens the entry's discounts with the second argument False. The
    ''' column handled by ShowDiscountsFull passes True instead.
    ''' </summary>
    Private Sub ShowDiscounts(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowColumn110.DoubleClick
        Dim s As OrderEntry = DirectCast(sender.ParentRow.Tag, OrderEntry)
        Dim f As New frmOrderEntryDiscounts
        f.ShowDiscounts(s, False)

        Return
    End Sub


    Private Sub ShowDiscountsFull(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowColumn14.DoubleClick

        Dim s As OrderEntry = DirectCast(sender.ParentRow.Tag, OrderEntry)
        Dim f As New frmOrderEntryDiscounts
        f.ShowDiscounts(s, True)

        Return
    End Sub

    Private Sub BtnPays_Click(sender As System.Object, e As System.EventArgs)
        Dim s As New frmOrderPayments
        s.ShowPayments(c_order)
    End Sub

    ''' <summary>
    ''' Adds one menu item per quick-access payment type, sorted by name. Each item carries its
    ''' PaymentType in Tag and uses the type's shortcut key.
    ''' </summary>
    Private Sub LoadPaysTypes()
        For Each payType As PaymentType In From pti As PaymentType In PaymentType.Types Where pti.QuickAccess Order By pti.Name
            With CType(mnuPay.DropDownItems.Add(payType.Name), ToolStripMenuItem)
                .Tag = payType
                .ShortcutKeys = payType.QuickKey
            End With
        Next
    End Sub

    Private Sub RefreshPayment()

    End Sub

    ''' <summary>
    ''' Only items tagged with a PaymentType act. RefreshPayment runs only when AddPayment reports
    ''' success.
    ''' </summary>
    Private Sub MnuPay_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If e.ClickedItem.Tag IsNot Nothing AndAlso TypeOf (e.ClickedItem.Tag) Is PaymentType Then
            Dim pid As PaymentType = CType(e.ClickedItem.Tag, PaymentType)
            If pid.AddPayment(c_order) Then RefreshPayment()
        End If
    End Sub


    ''' <summary>
    ''' Runs the card operation registered under key "3" on the order's card and refreshes the card
    ''' display on success.
    ''' </summary>
    Private Sub btnCashBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCashBack.Click
        If CType(CardOperation.Types("3"), CardOperation).Create(c_order.Card) Then RefreshCard()
    End Sub

    ''' <summary>
    ''' Reuses the general car-change handler, passing Nothing for sender and event arguments.
    ''' </summary>
    Private Sub btnSelectAllCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAllCar.Click
        btnChangeCar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Restricts car selection to VINs from trade-in records with tiaSale = 0 joined to their ware
    ''' documents. Unless the tin_scope right is "all", only the current division's warehouse is
    ''' included, with 14 replaced by 19 before filtering.
    ''' </summary>
    Private Sub btnSelectTradeinCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectTradeinCar.Click
        Dim carSelect As New frmCarSelect
        Dim s As String = "select tiaVIN from [TradeinAutomobile] 
                                    inner join [dbo].[WareDocuments] on [tiaInvoice] = [wdcID]
                                    where tiaSale = 0 "
        If Rights.GetRight("tin_scope") <> "all" Then
            Dim w As Integer = DevisionServices.CurrentDevision.Warehouse
            If w = 14 Then w = 19
            s &= " and [wdcWarehouse] = " & w
        End If


        Dim n As Cars
        n = carSelect.SelectCar($"carVIN in ({s})")
        If n IsNot Nothing Then
            ' Nothing changes when the same car is chosen again. Otherwise the history entry is
            ' written first, then the car is set, the display refreshed and the order saved.
            If c_order.Car <> n.ID Then
                HistoryEvent(c_order.GUID, 5, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Смена автомобиля на [" & n.Title & "] (" & n.ID & ")")
                c_order.Car = n.ID
                RefreshCar()
                c_order.Save()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After each save of the order, getter and payer labels are refreshed.
    ''' </summary>
    Private Sub c_order_Saved(ByVal sender As Object) Handles c_order.Saved
        RefreshGetterPayer()
    End Sub

    ''' <summary>
    ''' Pressing this button performs the same action as the Close button.
    ''' </summary>
    Private Sub btnPayCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPayCheck.Click
        btnClose.PerformClick()
    End Sub

    ''' <summary>
    ''' Items and discounts are refilled before actualizing; And evaluates both fills. If either
    ''' fill fails, nothing is actualized and no message appears.
    ''' </summary>
    Private Sub btnActualizePrices_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnActualizePrices.ItemClick
        c_order.QuickReload()
        If c_order.FillItems() And c_order.FillDiscounts Then
            Select Case c_order.ActualizePrices

                Case Order.AcutalizeResult.haserror

                    UI.Error("Ошибка при проведении актуализации. Возможно внесены изменения другим пользователем")
                Case Order.AcutalizeResult.changedprice

                    UI.Alert("Цены в реализации актуализированы.")
                Case Order.AcutalizeResult.nochange

                    UI.Alert("По реализации нет изменений")
            End Select
        End If
    End Sub

    Private Sub chkShowInvisivle_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkShowInvisivle.CheckedChanged
        RedrawRows()
    End Sub

    Private Sub btnRefresh_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        c_order.FillItems()
        RefreshMonitor()
    End Sub

    ''' <summary>
    ''' Removes selected rows that the order allows to be removed. The loop runs from the last row
    ''' down, so indexes of rows not yet visited stay valid if removals drop grid rows. c_loading
    ''' and BeginBatch/EndBatch bracket the loop, and the grid is redrawn once at the end.
    ''' </summary>
    Private Sub btnDelete_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        c_loading = True
        c_order.BeginBatch()
        For i As Integer = grdItems.DataRows.Count - 1 To 0 Step -1
            If Not DirectCast(grdItems.DataRows(i), Xceed.Grid.Row).IsSelected Then Continue For
            Dim t As OrderEntry = CType(grdItems.DataRows(i).Tag, OrderEntry)
            If Not t Is Nothing AndAlso c_order.CanRemoveItem(t) Then
                c_order.RemoveItem(t)
            End If
        Next
        c_order.EndBatch()
        c_loading = False
        RedrawRows()
    End Sub

    ''' <summary>
    ''' Each add-menu entry is shown only if its GoodBrowser is applicable to the current order.
    ''' </summary>
    Private Sub mnuAdd_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Popup
        For Each bil As DevExpress.XtraBars.BarItemLink In mnuAdd.ItemLinks
            Dim gb = CType(bil.Item.Tag, GoodBrowser)
            bil.Visible = gb.Applicable(c_order)
        Next
    End Sub

    ''' <summary>
    ''' On a completed order every discount menu item is disabled. Otherwise each item follows its
    ''' DiscountType.Applicable check.
    ''' </summary>
    Private Sub mnuDiscounts_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDiscounts.Popup
        For Each bil As DevExpress.XtraBars.BarItemLink In mnuDiscounts.ItemLinks
            If c_order.Completed Then
                bil.Item.Enabled = False
            Else
                Dim gt = CType(bil.Item.Tag, DiscountType)
                bil.Item.Enabled = gt.Applicable(c_order)
            End If
        Next
    End Sub

    ''' <summary>
    ''' UpdateDiscounts(True), the card balance refresh and the monitor refresh run after the dialog
    ''' closes, whatever was done in it.
    ''' </summary>
    Private Sub mnuAddDiscounts_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAddDiscounts.ItemClick
        With New frmOrderDiscounts
            .ShowDiscounts(c_order)
        End With
        c_order.UpdateDiscounts(True)
        RefreshCardBalance()

        RefreshMonitor()
    End Sub

    ''' <summary>
    ''' Signature for passing scanned barcode data to a handler as a single BarcodeDataEventArgs.
    ''' </summary>
    Private Delegate Sub OnBarcodeCallback(ByVal bd As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)

End Class
