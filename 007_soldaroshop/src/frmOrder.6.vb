' Handles the events of an order (sale) form. Grid edits, deletes and painting go through the
' c_order pairs CanChangeItem/ChangeItem and CanRemoveItem/RemoveItem, and header fields such as
' date, apply-to date, comment, car and card are written to c_order and usually saved at once.
' Scans arrive in OnBarcode, which moves the call to the UI thread. It then attaches a discount
' card, adds goods through InsertTo, or appends a serial number to the current row.
' btnReturn_Click builds a client-return WareDocument from the selected rows, and
' btnReclamationCreate_Click builds a Reclamations record from the row under the context menu.
' Closing the form unhooks the global completion event, saves pending changes and runs a server
' cleanup for the order.
Imports lordetra.services
Imports lordetra.ui
Imports System.Linq
Imports soldaro.pos
Imports soldaro.exceed
Imports soldaro.robot.command
Imports soldaro.services
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraBars.Docking2010.Views.BaseRegistrator
Imports soldaro.shop.frmOrder
Imports soldaro.exceed.ExceedEx
Imports DevExpress.XtraEditors

Partial Public Class frmOrder
    Inherits XtraForm

    ''' <summary>
    ''' Only a committed edit is applied. The row's Tag holds its OrderEntry, whose Serial takes the
    ''' cell text and is passed to ChangeItem, and a cancelled edit leaves the entry untouched.
    ''' sender is used late-bound, so it must be a cell with a ParentRow.
    ''' </summary>
    Private Sub EditSerial(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowColumn1.EditLeft
        If e.Commited Then
            Dim entry As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
            entry.Serial = CStr(sender.Value)
            c_order.ChangeItem(entry)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the edit when c_order refuses CanChangeItem keeps such rows read-only, so
    ''' EditSerial is only reached for entries the order lets change.
    ''' </summary>
    Private Sub CanEditSerial(ByVal sender As Object, ByVal e As Xceed.Grid.EnteringEditEventArgs) Handles celldataRowColumn1.EnteringEdit
        Dim entry As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
        If c_order.CanChangeItem(entry) = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by four columns. When Delete is pressed while the cell is being edited, the key is
    ''' left to the editor. Otherwise the row's entry is removed only if CanRemoveItem allows it.
    ''' </summary>
    Private Sub DeleteRow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp, celldataRowTemplate1Column13.KeyUp, celldataRowTemplate1Column14.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim cell As Xceed.Grid.Cell = CType(sender, Xceed.Grid.Cell)
            If cell.IsBeingEdited Then Exit Sub
            Dim row As Xceed.Grid.DataRow = CType(cell.ParentRow, Xceed.Grid.DataRow)

            If (c_order.CanRemoveItem(CType(row.Tag, OrderEntry))) Then
                c_order.RemoveItem(CType(row.Tag, OrderEntry))
            End If
        End If
    End Sub

    ''' <summary>
    ''' c_loading stops a save while the form is filling its controls. Each user change to the date
    ''' saves the order at once and reports a failed save.
    ''' </summary>
    Private Sub calDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        With c_order
            .Date = calDate.Value()
            If .Save() = False Then
                UI.Error("Не удалось сохранить последние изменения")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the entry's Nalog as a whole percentage at the cell's left edge, centred vertically.
    ''' For example, Nalog 20 in a 24-pixel row with text 14 high draws "20%" at y = 12 - 7 = 5.
    ''' CInt rounds, so 18.5 shows as 18%. Zero or negative draws nothing.
    ''' </summary>
    Private Sub DrawNalog(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs) Handles celldataRowColumn11.Paint
        Dim nentry As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
        Dim ncell As Xceed.Grid.Cell = CType(sender, Xceed.Grid.Cell)

        If nentry.Nalog > 0 Then
            Dim nalog As String = CInt(nentry.Nalog) & "%"
            Dim nsize As SizeF = e.Graphics.MeasureString(nalog, Me.Font)
            e.Graphics.DrawString(nalog, Me.Font, Brushes.DimGray, New Point(1, CInt(CType(ncell.ParentRow, Xceed.Grid.Row).Height / 2 - nsize.Height / 2)))
        End If
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Dim ncontract As Contract = New Contract(c_order.Contract)
        ' Contract types for which a locked order that is not included elsewhere gets an extra
        ' confirmation, because its documents stay as they are and only the stock is returned.
        Dim nvals() As Integer = {Contract.Types.pko, Contract.Types.ros, Contract.Types.postlink, Contract.Types.probuy, Contract.Types.postbuy, Contract.Types.directvalue}
        If c_order.Locked And c_order.IsIncluded = False And nvals.Contains(ncontract.Type) Then
            If Not UI.QuestionImportant("ВНИМАНИЕ! Вы пытаетесь сформировать возврат по официально отписанной реализации. При такой схеме документы отстануться не изменными, товар будет оприходован на склад, но клиенту придется сформировать документы реализации на возвращаемые позиции. Продолжить?") Then Exit Sub
        End If
        ' Refuses a second return while an unfinished one exists: a ware document of type 4 or 44
        ' linked by this order's GUID with no completion date. A positive ID is named in the
        ' warning.
        Dim ncheck As Integer = CInt(Program.Session.ExecuteScalar("select top 1 wdcID from WareDocuments where wdcType in (4, 44) and wdcCompleted is null and wdcLink = '" & c_order.GUID.ToString() & "'", False))
        If ncheck > 0 Then
            UI.Warning("По текущей реализации имеются не проведенный возврат №" & ncheck & ". Проведите их или удалите, чтобы создать новый документ.")
            Exit Sub
        End If
        ' Days are counted between calendar dates, because the completion time is cut off through
        ' ToShortDateString. An order completed fifteen days ago at any hour gives 15, and the
        ' user must confirm that this is a reclamation.
        Dim wdays As Integer = CInt(DateDiff(DateInterval.Day, CDate(c_order.CompleteDate.ToShortDateString), Today))
        If wdays > 14 Then
            If (UI.QuestionImportant("Вы пытаетесь оформить возврат по реализации осуществленной <b>более 14 дней назад</b> (" & wdays & "). Это рекламация?") = False) Then
                UI.Error("Формирование возврата отменено")
                Exit Sub
            End If
        End If

        ' The document starts as an ordinary client return. A locked order that is not included
        ' switches it to the no-change type with its own comment. Link and the returnorder extra
        ' tie it back to this order.
        Dim ndoc As WareDocument = New WareDocument
        With ndoc
            .Type = WareDocument.Types.ClientReturn
            .Devision = c_order.Devision
            .Contract = c_order.Contract
            .Comment = "Возврат по реализации №" & c_order.ID & " от " & c_order.Date.ToShortDateString
            If c_order.Locked And c_order.IsIncluded = False Then
                .Type = WareDocument.Types.ClientReturnNoChange
                .Comment = "Возврат по отписанной реализации №" & c_order.ID & " от " & c_order.Date.ToShortDateString
            End If
            .Link = c_order.GUID
            .SetEx("returnorder", c_order.ID)
        End With

        Dim nerror As Boolean = False
        ' Only selected rows whose good type is in c_canreturn are copied. Other rows set nerror
        ' so that one message is shown after the loop. The document is saved only when the first
        ' eligible row is met, so nothing is saved if no row qualifies.
        For Each nrow As Xceed.Grid.DataRow In grdItems.SelectedRows
            Dim nen As OrderEntry = CType(nrow.Tag, OrderEntry)
            If c_canreturn.Contains(nen.GoodData.Type) Then
                If ndoc.IsNew Then
                    If Not ndoc.Save() Then
                        UI.Warning("Не удалось подготовоить документ возврата покупки")
                        Exit Sub
                    End If
                End If
                Dim nwen As WareDocumentsEntry = ndoc.CreateItem(nen.Code)

                With nwen
                    .Link = nen.GUID
                    .Nalog = nen.Nalog
                    .Count = nen.Count
                    ' A physical good returns to the order's own division when the entry's
                    ' division uses another warehouse, or the same warehouse with IsolatedEnds
                    ' set. Otherwise it returns to the entry's division. Other types always keep
                    ' the entry's division.
                    If nen.GoodData.Type = Good.Types.Good Then
                        Dim nengdev As Devision = DevisionModule.Devisions(nen.Devision)
                        If nengdev.Warehouse <> c_orderdev.Warehouse Or (nengdev.Warehouse = c_orderdev.Warehouse And c_ordwarehouse.IsolatedEnds = True) Then
                            .Devision = c_orderdev.ID
                        Else
                            .Devision = nen.Devision
                        End If
                    Else
                        .Devision = nen.Devision
                    End If
                    .Name = nen.Name
                    ' The entry's PayPrice becomes the return price. The extra XML is copied
                    ' whole, and returnid records the source entry.
                    .Price = nen.PayPrice
                    .Ex.InnerXml = nen.Ex.InnerXml
                    .ExSet("returnid", nen.ID)
                End With

                If Not ndoc.AddItem(nwen) Then
                    UI.Warning("Не удалось добавить элемент в возвратный документ")
                End If
            Else
                nerror = True
            End If
        Next
        If nerror Then
            UI.Error("Возврат можно оформить только по товарным остаткам")
        End If
        ' The return opens only if at least one item was added. Otherwise the user is told that no
        ' row supports returns.
        If ndoc.Items.Count > 0 Then
            ndoc.OpenMe()
        Else
            UI.Alert("Нет позиций поддерживающих данную функцию")
        End If
    End Sub

    Private Sub ExternalEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column13.DoubleClick
        ' The login "sa" skips both the completed-order check and the CanChangeItem check.
        If c_order.Completed And Program.Session.CurrentLogin.Login <> "sa" Then Exit Sub
        Dim nentry As OrderEntry = CType(sender.ParentRow.Tag, OrderEntry)
        If c_order.CanChangeItem(nentry) = False And Program.Session.CurrentLogin.Login <> "sa" Then Exit Sub
        ' The handler registered in Program.GoodTypes for the entry's type decides whether the
        ' name may be edited. Only its external mode opens an editor, and a confirmed edit is
        ' saved through ChangeItem. If the save fails, the session's last exception message is
        ' appended when there is one.
        Dim ngood As Good = CType(Program.GoodTypes(CStr(nentry.GoodData.Type)), Good)
        If ngood.AllowEditName(nentry) = False Then Exit Sub
        If ngood.NameEditMode = Good.NameEditModes.external AndAlso ngood.EditEntry(nentry) Then
            If c_order.ChangeItem(nentry) Then
                RedrawRows()
            Else
                Dim sinfo As String = ""
                If Program.Session.LastException IsNot Nothing Then
                    sinfo = ": " & Program.Session.LastException.Message
                End If
                UI.Error("Не удалось сохранить внесенные изменения в запись" & sinfo)
            End If
        End If
    End Sub

    Private Sub frmOrder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The global handler is removed first so the closed form gets no more completion events.
        RemoveHandler GlobalEvents.OrderCompleteChanged, AddressOf OrderCompleteChangedCall
        PosMonitor.SetView("")
        With c_order
            ' For a saved order, pending changes are written unless it is protected. Then
            ' order_clearempty runs on its ID, and any session exception is shown. Closed() is
            ' called whether the order is new or not.
            If (.IsNew = False) Then
                If c_order.Changed And c_order.IsProtected = False Then
                    .Save()
                End If
                Program.Session.Execute(String.Format("exec dbo.order_clearempty {0}", c_order.ID))
                If Program.Session.LastException IsNot Nothing Then
                    UI.Error(Program.Session.LastException, Me)
                End If
            End If
        End With
        c_order.Closed()
        c_bonushelp = Nothing
    End Sub

    Private Sub btnShowPerRealisation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPerRealisation.Click
        ' Opens the orders journal filtered to this order's contract, as a child of the primary
        ' window.
        Dim nform As New frmOrdersJournal()
        With nform
            .ClearFilters()
            .SetCondition("ordContract = " & c_order.Contract)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
            .Activate()
        End With
    End Sub

    Private Sub btnShowMovings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMovings.Click
        ' Shows the movements of this order's contract in the contract details form.
        Dim ncontract As Contract = New Contract(c_order.Contract)
        Dim nform As New frmContractDetails()
        With nform
            .ShowMovings(ncontract)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInclude.Click
        ' Pending changes are saved and the order is reloaded first, so the deleted and protected
        ' checks see its current state. If the save fails, nothing happens. The included list is
        ' reloaded only when frmReincludeOrders reports a change.
        If c_order.Save() Then
            c_order.QuickReload()
            If c_order.IsDeleted Then
                UI.Error("Управление вложениями по удаленной реализации не доступно")
                Exit Sub
            End If
            If c_order.IsProtected Then
                UI.Error("Вложение реализаций в заблокированную реализацию не доступно")
                Exit Sub
            End If
            Dim nform As New frmReincludeOrders
            If nform.ReInclude(c_order) Then
                ReloadIncluded()
            End If
        End If
    End Sub

    Private Sub btnMoveto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        ' Updates the comment in memory on every keystroke. Saving is left to other handlers.
        c_order.Comment = txtComment.Text
    End Sub

    Private Sub calApplyTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calApplyTo.ValueChanged
        ' Unchecking stores Date.MinValue as "no date". In both cases the order is saved at once,
        ' and a failed save is not reported here.
        If c_loading Then Exit Sub
        If calApplyTo.Checked Then
            c_order.FirstComplete = calApplyTo.Value
        Else
            c_order.FirstComplete = Date.MinValue
        End If
        c_order.Save()
    End Sub

    ''' <summary>
    ''' Adds one unit of a good and returns the affected entry, or Nothing when a check refuses it.
    ''' A zero devision is resolved from warehouse stock. An unmarked good already in the order with
    ''' the same code and division is counted up instead of added again. Marked goods with a scan
    ''' pass the marking checks first.
    ''' </summary>
    Private Function InsertTo(ByVal goodid As Integer, ByVal forcenew As Boolean, ByVal devision As Integer, ByVal price As Double, Optional ByVal md As GlobalBarcode.MarkirovkaData = Nothing) As OrderEntry
        Dim nentry As New OrderEntry()
        ' Starts at 0 because the With block below adds one to both new and reused entries.
        nentry.Count = 0
        Dim ngood As GoodData = New GoodData(goodid)
        Dim ncontract As Contract = New Contract(c_order.Contract)

        ' For an Integer, Nothing equals 0, so this runs when no division was passed. With no
        ' stock rows the current division is used, and one row gives its division. Several rows
        ' give the current division if it is listed, else the first row. For example, rows 7 and 9
        ' with current division 9 give 9; with current 3 they give 7.
        If devision = Nothing Then
            Dim ndevs As New List(Of frmQuickSale.EndsData)
            Dim ndata As SessionReader = Program.Session.ExecuteReader("exec dbo.shop_getendsbywh " & DevisionServices.CurrentDevision.Warehouse & ", " & goodid)
            While ndata.Read
                ndevs.Add(New frmQuickSale.EndsData With {.Devision = CInt(ndata("wicDevision")), .Count = CDbl(ndata("wicCount"))})
            End While
            ndata.Close()

            If ndevs.Count = 0 Then
                devision = DevisionServices.CurrentDevision.ID
            ElseIf ndevs.Count = 1 Then
                devision = ndevs(0).Devision
            Else
                Dim nsdev As Boolean = False
                For Each q As frmQuickSale.EndsData In ndevs
                    If q.Devision = DevisionServices.CurrentDevision.ID Then
                        nsdev = True : Exit For
                    End If
                Next
                If nsdev Then
                    devision = DevisionServices.CurrentDevision.ID
                Else
                    devision = ndevs(0).Devision
                End If
            End If
        End If

        Dim nexists As Boolean = False
        ' Merging is skipped when forcenew is set, when the order has no item list, or when the
        ' good is marked, so each marked unit gets its own entry and MarkID.
        If forcenew = False AndAlso c_order.Items IsNot Nothing AndAlso ngood.GetIsMarked = False Then
            For Each mentry As OrderEntry In c_order.Items
                If (mentry.Code = goodid And mentry.Devision = devision) Then
                    nentry = mentry
                    nexists = True
                    Exit For
                End If
            Next
        End If

        With nentry
            If nexists = False Then
                .GoodData = ngood
                .Code = ngood.Code
                .Art = ngood.Art
                .Name = ngood.Name
                ' When the caller passes price 0, the order division's warehouse price for the
                ' code is used, then the good's SalePrice if that is also 0. DiscountedPrice comes
                ' from the contract using LowPrice, that sale price and the good type.
                .Price = ngood.LowPrice
                'вычисление цены
                If price = 0 Then
                    price = DevisionModule.Devisions(c_order.Devision).GetWarehousePrice(.Code)
                    If price = 0 Then price = ngood.SalePrice 'цена общая 
                End If
                .SalePrice = price
                .DiscountedPrice = ncontract.GetPrice(.Price, .SalePrice, ngood.Type)
                .Devision = devision
                ' A scan's marking XML replaces the new entry's extras.
                If Not md Is Nothing Then
                    .Ex.InnerXml = md.Ex.InnerXml
                End If
            End If
            .Count += 1
        End With

        If nentry.IsMarked Then
            'проверка на уже существующий код маркировки
            If Not md Is Nothing Then
                ' A mark already on any entry of the order is refused. So is a mark with an empty
                ' KIZ or zero ID, and one recorded as sold in another document. Each refusal
                ' returns Nothing before the order is saved or changed.
                Dim nmarkset As Boolean = False
                For Each mark As OrderEntry In c_order.Items
                    If mark.MarkID = md.Id Then nmarkset = True : Exit For
                Next
                If nmarkset Then
                    UI.Error("Этот код маркировки уже содержится в документе")
                    Return Nothing
                End If

                If md.KIZ = "" Or md.Id = 0 Then
                    UI.Error($"Эта позиция является маркированной но КИЗ {md.RAWData} не найден по приходу!")
                    Return Nothing
                End If

                If md.SaleDocumentID <> 0 Then
                    UI.Error($"Позиция с данным кодом маркировки числитcя проданной в документе #{md.SaleDocumentID}!")
                    Return Nothing
                End If

                ' A non-zero Id converts to True. The first unmarked entry that matches takes this
                ' mark: an ordinary item with the same code, or a system service item whose
                ' directid extra equals the mark's SystemID. The raw code is stored as Base64 of
                ' its ASCII bytes, and Nothing is returned because no entry was added.
                If md.Id Then
                    'обновляем пустой код с сервисного товара
                    For Each oe As OrderEntry In c_order.Items
                        If Not oe.GoodData.IsSystem Then
                            If oe.GoodData.Code = ngood.Code And oe.MarkID = 0 Then
                                oe.MarkID = md.Id
                                oe.SetEx("datamatrixcode", Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(md.RAWData)))
                                If c_order.CanChangeItem(oe) Then c_order.ChangeItem(oe)
                                Return Nothing
                            End If
                        Else
                            If oe.GoodData.Code = ngood.Code And oe.MarkID = 0 Then
                                If oe.GoodData.Type = Good.Types.service AndAlso CInt(oe.GetEx("directid", "")) = md.SystemID Then
                                    oe.MarkID = md.Id
                                    oe.SetEx("datamatrixcode", Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(md.RAWData)))
                                    If c_order.CanChangeItem(oe) Then c_order.ChangeItem(oe)
                                    Return Nothing
                                End If
                            End If
                        End If
                    Next
                End If

                ' When no existing entry took the mark, the new entry carries it.
                nentry.SetEx("datamatrixcode", Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(md.RAWData)))
                nentry.MarkID = md.Id 'id кода маркировки
            End If
            ' Marked service-type entries are refused here and must be added through the separate
            ' add button.
            If nentry.GoodData.Type = Good.Types.service Then
                UI.Warning("Товар под заказ нужно добавлять через кнопку 'Добавить'!")
                Return Nothing
            End If
        End If

        ' A new order is saved first so it has an ID to put into the entry's Order.
        If c_order.IsNew Then
            If c_order.Save = False Then
                UI.Error("Не удалось сохранить документ.")
                Return Nothing
            End If
        End If

        With nentry
            .Order = c_order.ID
        End With

        ' New entries go through CanAddItem/AddItem and merged ones through
        ' CanChangeItem/ChangeItem. A refused check is silent, and the entry is still returned.
        If nexists = False Then
            If c_order.CanAddItem(nentry) Then
                c_order.AddItem(nentry)
            End If
        Else
            If c_order.CanChangeItem(nentry) Then
                c_order.ChangeItem(nentry)
            End If
        End If
        Return nentry
    End Function

    Public Sub OnBarcode(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)
        ' Scanner events can arrive on another thread, so the call is repeated on the form's
        ' thread with the same arguments.
        If Me.InvokeRequired Then
            Dim d As New OnBarcodeCallback(AddressOf OnBarcode)
            Me.Invoke(d, New Object() {bd})
        Else
            ' Scans on a locked or completed order are ignored and not marked as handled.
            If c_order.Locked Or c_order.Completed Then Exit Sub
            ' A discount card is "DC" plus six characters. Mid from position 3 takes the number,
            ' e.g. "DC001234" gives 1234; a scan with non-digits is ignored.
            If bd.Barcode.StartsWith("DC") And bd.Barcode.Length = 8 Then
                bd.Handled = True
                Dim cardnum As Integer
                If Not Integer.TryParse(Mid(bd.Barcode, 3), cardnum) Then Exit Sub
                ' Only a card that is on hands is applied. If it differs from the current card it
                ' is set, and an order whose Client is 100000 takes the card's client as both
                ' client and getter. The card is redrawn only after a successful save.
                Select Case Cards.GetStatus(cardnum)
                    Case Cards.NumberStatus.deleted
                        UI.Error("Карта <b>" & bd.Barcode & "</b> заблокирована и не может быть использована")
                    Case Cards.NumberStatus.free
                        UI.Error("Карта <b>" & bd.Barcode & "</b> не выдавалась клиенту и не может быть использована")
                    Case Cards.NumberStatus.onhands
                        Dim card As Cards = Cards.ByCardNumber(cardnum)
                        If card.ID <> c_order.Card Then
                            With c_order
                                .Card = card.ID
                                If .Client = 100000 Then
                                    .Client = card.Client
                                    .Getter = card.Client
                                    RefreshGetterPayer()
                                End If
                                If .Save() Then
                                    RefreshCard()
                                Else
                                    UI.Error(Program.Session.LastException)
                                End If
                            End With
                        End If
                End Select
            Else
                ' When a barcode maps to several goods, each is added once. A single good with a
                ' mark is forced into a new entry only when the mark's Id is non-zero, and the
                ' mark is passed along for the checks.
                If Not (bd.Goods Is Nothing) Then
                    If bd.Goods.Length > 1 Then
                        For Each gid As Integer In bd.Goods
                            InsertTo(gid, False, 0, 0)
                        Next
                    ElseIf bd.Goods.Length = 1 Then
                        If bd.Mark Is Nothing Then
                            InsertTo(bd.Goods(0), False, 0, 0)
                        Else
                            InsertTo(bd.Goods(0), bd.Mark.Id <> 0, 0, 0, bd.Mark)
                        End If
                    End If
                    bd.Handled = True
                ElseIf grdItems.CurrentColumn Is itmSerial Or bd.IsEAN = False Then

                    ' When the serial column is current or the code is not an EAN, the scan is
                    ' taken as a serial number for the current row, if the grid has focus. A
                    ' serial used before for this good needs confirmation. It is appended with ",
                    ' ", so "A1" then "B2" gives "A1, B2". Text that already contains the scan is
                    ' left alone, and the scan stays unhandled.
                    If Not FormServices.CurrentControl(grdItems) Then Exit Sub
                    If grdItems.CurrentRow Is Nothing Then Exit Sub
                    Dim nentry As OrderEntry = CType(CType(grdItems.CurrentRow, Xceed.Grid.DataRow).Tag, OrderEntry)
                    If GlobalGoodServices.CheckSerial(nentry.Code, bd.Barcode) Then
                        If Not UI.QuestionImportant("Введенный серийный номер уже был использован ранее для этого товара. Вы действительно хотите его использовать повторно?") Then Exit Sub
                    End If
                    If InStr(nentry.Serial, bd.Barcode) = 0 Then
                        nentry.Serial &= If(nentry.Serial = "", "", ", ") & bd.Barcode
                        c_order.ChangeItem(nentry)
                        bd.Handled = True
                    End If
                Else
                    ' Any other scan sounds a warning and is marked handled so it goes no further.
                    GlobalAudio.AudioWarn()
                    UI.Warning(String.Format("Неизвестный штрихкод '{0}' !", bd.Barcode))
                    bd.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub frmOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rights are compared with the string "True". They control the cash-order button and the
        ' low-price column and sum. The selected-rows summary is then added for the listed
        ' columns.
        btnCreatePKO.Enabled = Rights.GetRight("cashex_1") = "True"
        itmLowPrice.Visible = Rights.GetRight("so_showlowprice") = "True"
        itmSummLow.Visible = Rights.GetRight("so_showlowprice") = "True"

        ', эти итоги не должны менятьяс всегда
        soldaro.services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmCount,itmEnds,itmSumm,itmSummAdd,itmSummLow")
    End Sub

    Private Sub btnReclamationCreate_Click(sender As Object, e As EventArgs) Handles btnReclamationCreate.Click
        If Rights.GetRight("reclam_fromorder") <> "True" Then
            UI.Error("Нет доступа")
            Exit Sub
        End If
        ' ctxItems.Tag holds the cell the menu was opened on, and that row's entry supplies the
        ' data. Only goods and services qualify.
        Dim nen As OrderEntry = CType(ctxItems.Tag.ParentRow.Tag, OrderEntry)
        If {Good.Types.Good, Good.Types.service}.Contains(nen.GoodData.Type) = False Then
            UI.Warning("Невозможно сформировать рекламацию по выбранному виду товара")
            Exit Sub
        End If

        Dim ncontract As New Contract(c_order.Contract)

        Dim nr As New Reclamations

        With nr
            .Devision = nen.Devision
            .Date = Now
            .Art = nen.Art
            .Code = nen.Code
            .Name = nen.Name
            .Ex.InnerXml = nen.Ex.InnerXml

            ' For a service entry, the directid extra finds its DirectOrderEntry row. Its vegid,
            ' article and order details replace the entry's values, and the current division
            ' replaces the entry's division.
            If nen.GoodData.Type = Good.Types.service Then
                .SetEx("directreturn", 1)
                Dim q As SessionReader = Program.Session.ExecuteReader("select *, dieEx.value('(data/vegid)[1]','varchar(36)') as [vegid] from DirectOrderEntry" & Chr(13) + Chr(10) &
                                                                       "inner join [dbo].[DirectOrder] on dioID = dieOrder" & Chr(13) + Chr(10) &
                                                                       "where dieID = " & CLng(Val(nen.GetEx("directid", "0"))))
                If q.Read Then
                    .SetEx("vegid", q("vegID").ToString)
                    .Art = q("dieArt")
                    .Comment = "Товары под заказ №" & q("dioID") & " от " & CDate(q("dioCreateDate")).ToShortDateString & ", " & soldaro.pos.ManagersService.Managers(q("dioAuthor")).Name
                End If
                q.Close()
                .Devision = DevisionServices.CurrentDevision.ID
            End If


            .Client = ncontract.Client
            .Realisation = c_order.ID
            .Count = nen.Count
            .SalePrice = nen.PayPrice
            .IsSTO = False
            .ReplaceState = 0

            ' maxcount caps the reclamation at the count not yet returned. For example, Count 5
            ' with returnoffset 2 gives 3, and a missing returnoffset counts as 0.
            Dim okret As Double = CDbl(nen.GetEx("returnoffset", CStr(0)))
            .SetEx("maxcount", nen.Count - okret)
            .SetEx("orederentry", nen.ID)
        End With

        Dim frm As New frmReclamation
        If frm.Edit(nr) Then
            Debug.Print("reclamation edit success")
        End If
    End Sub

    Private Sub ctxItems_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxItems.Opening

    End Sub

    Private Sub lnkCarSelect_MouseUp(sender As Object, e As MouseEventArgs) Handles lnkCarSelect.MouseUp
        ' Places the menu under the link. Subtracting e.X and e.Y from the screen cursor gives the
        ' control's top-left corner, and adding lnkCar.Height moves it one link height down. A
        ' right click opens the switch menu. A left click shows the select menu only with the
        ' tin_showinorder right, and otherwise goes straight to car selection.
        Dim p As Point = Cursor.Position
        p.X -= e.X
        p.Y -= e.Y - lnkCar.Height
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ctxCarSwitch.Show(p)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If Rights.GetRight("tin_showinorder") = "True" Then
                ctxCarSelect.Show(p)
            Else
                btnChangeCar_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub btnCarClear_Click(sender As Object, e As EventArgs) Handles btnCarClear.Click
        With c_order
            ' Car 0 means no car. The link is redrawn only after a successful save.
            .Car = 0
            If .Save Then
                RefreshCar()
            End If
        End With
    End Sub

    Private Sub ctxCar_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxCarSwitch.Opening
        ' Clearing is offered only when a car is set.
        btnCarClear.Enabled = c_order.Car > 0
    End Sub

    Private Sub btnChangeCar_Click(sender As Object, e As EventArgs) Handles btnChangeCar.Click
        Dim nfrm As New frmCarSelect
        Dim ncar As Cars = nfrm.SelectCar()
        If Not ncar Is Nothing Then
            ' A different car is logged to the order's history before it is stored. The link is
            ' redrawn before the save, and the save result is not checked.
            If c_order.Car <> ncar.ID Then
                HistoryActions.HistoryEvent(c_order.GUID, 5, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Смена автомобиля на [" & ncar.Title & "] (" & ncar.ID & ")")
                c_order.Car = ncar.ID
                RefreshCar()
                c_order.Save()
            End If
        End If
    End Sub

    Private Sub lnkCar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCar.LinkClicked
        ' A left click opens the current car for editing and redraws the link if the edit is
        ' confirmed.
        If e.Button = MouseButtons.Left Then
            Dim ncar As New Cars(c_order.Car)
            If ncar.Edit Then
                RefreshCar()
            End If
        End If
    End Sub
End Class
