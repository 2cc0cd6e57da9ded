' Partial form class that shows an order's line items in a grid and lets the user edit them, print
' or create documents for the order, change its payer, consignee and contract, and complete or
' uncomplete it. Every grid row keeps its OrderEntry in Tag. LoadItems and the order's add,
' change, remove and refill events rebuild or redraw rows through DrawRow, and the other handlers
' find rows by comparing Tag references. The cell edit handlers write values back to the entry and
' pass it to c_order.ChangeItem, or to the entry's own Save for comments. The handlers share
' c_order, c_loading and the chkShowInvisivle checkbox.
Imports soldaro.pos
Imports DevExpress.XtraEditors
Imports soldaro.tasks.ext
Imports lordetra.ui
Imports DevExpress.XtraPrinting
Imports Janus.Windows._2010.Ribbon
Imports Xceed.Grid
Imports Xceed.Grid.Viewers
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.shop.Cassa
Imports Xceed.Editors
Imports lordetra.services
Imports lordetra.kladrapi
Imports GemBox.Spreadsheet
Imports soldaro.robot.command
Imports soldaro.shop.GoodTypesModule
Imports soldaro.images.client
Imports soldaro.pos.manager
Imports soldaro.pos.rights
Imports soldaro.tasks

Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Paints one grid row from the OrderEntry held in its Tag. Lines that are not print-visible
    ''' are grey and stay hidden unless chkShowInvisivle is checked. The last two statements set the
    ''' final visibility to e.Visible And (PrintVisible Or checkbox checked).
    ''' </summary>
    Private Sub DrawRow(r As DataRow)
        Dim e = DirectCast(r.Tag, OrderEntry)
        With r
            If e.PrintVisible Then
                .ForeColor = SystemColors.ControlText
                .Visible = True
            Else
                If chkShowInvisivle.Checked = False Then
                    .Visible = False
                Else
                    .Visible = True
                End If
                .ForeColor = Color.Gray
            End If
            ' The good type is looked up by its type code turned into a string. Its flags decide
            ' whether the code and article cells are filled. When a flag is off, the cell is left
            ' as it was.
            Dim tp As Good = GoodTypes(CStr(e.GoodData.Type))
            If tp.ShowCode Then .Cells("itmCode").Value = e.Code
            If tp.ShowArticul Then .Cells("itmArt").Value = e.Art
            .Cells("tvBrand").Value = e.BrandName

            ' The name falls back to the good's own name when the entry's name is empty. ReadOnly
            ' is only ever switched on here, for types whose name is not edited inline.
            .Cells("itmName").CellViewerManager = New EditorWrapper
            .Cells("itmName").Value = If(e.Name <> "", e.Name, e.GoodData.Name)
            If tp.NameEditMode <> Good.NameEditModes.internal Then
                .Cells("itmName").ReadOnly = True
            End If

            If e.SalePrice <> 0 Then .Cells("itmPrice").Value = e.SalePrice
            If e.DiscountedPrice <> 0 Then .Cells("itmDisc").Value = e.DiscountedPrice
            With .Cells("itmPayPrice")
                .Value = e.PayPrice
            End With

            Dim disc As Double
            ' Marked lines cannot have their count edited. The icon shows whether a mark ID was
            ' assigned: a nonzero MarkID gets the normal icon, zero gets the error icon.
            If e.IsMarked Then
                .Cells("itmCount").ReadOnly = True
                If e.MarkID <> 0 Then
                    .Cells("itmIsMarked").Value = img_IsMarked
                Else
                    .Cells("itmIsMarked").Value = img_IsMarkedError
                End If
            End If

            If e.Bonuses > 0 Then
                ' Bonus per unit times count, converted with CInt, which rounds halves to even.
                ' For example, 1.5 bonuses times 3 gives 4.5, which shows as 4.
                .Cells("itmBonus").Value = CInt(e.Bonuses * e.Count)
            Else
                .Cells("itmBonus").Value = vbNullString
            End If
            .Cells("itmLowPrice").Value = e.Price
            If e.PrintVisible Then
                .Cells("itmSummLow").Value = e.Price * e.Count

            End If
            ' The per-unit discount is multiplied by the count for the added-sum column. For
            ' example, a discount of 10 on 3 units shows 30. A zero discount blanks both cells.
            disc = e.Discount
            If disc <> 0 Then
                .Cells("itmSummAdd").Value = disc * e.Count
                .Cells("itmDiscount").Value = disc
            Else
                .Cells("itmSummAdd").Value = vbNullString
                .Cells("itmDiscount").Value = vbNullString
            End If
            .Cells("itmCount").Value = e.Count
            .Cells("itmEd").Value = e.EdName
            .Cells("itmSerial").Value = e.Serial
            If e.Visible And e.PrintVisible Then
                ' Line total rounded to cents with halves away from zero. For example, 1 × 0.125
                ' shows 0.13. The total is blank for hidden or non-print-visible lines.
                .Cells("itmSumm").Value = Math.Round(e.Count * e.PayPrice, 2, MidpointRounding.AwayFromZero)
            Else
                .Cells("itmSumm").Value = Nothing
            End If
            If e.Nalog > 0 And e.PrintVisible Then
                ' Extracts the tax already included in the line total. For example, a total of 120
                ' with Nalog 20 gives 120 × 20 / 120 = 20.00.
                .Cells("itmNalog").Value = Math.Round(e.PayPrice * e.Count * e.Nalog / (100 + e.Nalog), 2, MidpointRounding.AwayFromZero)
            Else
                .Cells("itmNalog").Value = Nothing
            End If
            .Cells("itmComment").Value = e.Comment
            If e.TmpDevisionCount <> 0 Then .Cells("itmEnds").Value = e.TmpDevisionCount
            If e.TmpReserved <> 0 Then .Cells("itmReserved").Value = e.TmpReserved

            If Not c_order.Completed Then
                ' While the order is open, the count turns orange-red when free stock is smaller
                ' than the count. Free stock is ends minus reserved minus transit. For example,
                ' ends 10, reserved 4 and transit 3 leave 3 free, so a count of 5 is flagged. Only
                ' Good-type lines are checked.
                If e.TmpDevisionCount - e.TmpReserved - e.TmpTransit < e.Count And e.GoodData.Type = Good.Types.Good Then
                    .Cells("itmCount").ForeColor = Color.OrangeRed
                Else
                    .Cells("itmCount").ForeColor = Color.Black
                End If
            End If
            If e.TmpTransit <> 0 Then .Cells("itmTransit").Value = e.TmpTransit
            ' The type label is written in Russian: good, service, or unknown kind.
            Select Case e.EntryType
                Case OrderEntry.EntryTypes.etGood
                    .Cells("itmType").Value = "Товар"
                Case OrderEntry.EntryTypes.etWork
                    .Cells("itmType").Value = "Услуга"
                Case Else
                    .Cells("itmType").Value = "Неизвестный вид"
            End Select
            ' EndEdit is skipped while c_loading is set.
            If Not c_loading Then
                .EndEdit()
            End If
            .Visible = e.Visible
            If e.Visible And Not e.PrintVisible And Not chkShowInvisivle.Checked Then .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds every grid row from c_order.Items. The items are fetched lazily through FillItems
    ''' when they are not loaded, and an error is shown if that fails.
    ''' </summary>
    Public Sub LoadItems()
        If c_order.Items Is Nothing Then
            If Not c_order.FillItems() Then
                UI.Error("Не удалось загрузить состав документа", Nothing)
                Return
            End If
        End If
        ' A second guard covers FillItems reporting success while still leaving Items empty.
        If c_order.Items Is Nothing Then Exit Sub
        ' The row clear and refill happen inside BeginInit/EndInit. Each new row gets its entry in
        ' Tag before DrawRow reads it.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        GC.Collect()
        For Each oe As OrderEntry In c_order.Items
            Dim dr = grdItems.DataRows.AddNew()
            dr.Tag = oe
            DrawRow(dr)
        Next
        grdItems.EndInit()
    End Sub

    Private Sub celldataRowTemplate1Column13_DragOver(sender As Object, e As DragEventArgs) Handles celldataRowTemplate1Column13.DragOver
        ' Dragging over the name cell accepts every drop effect.
        e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Commits an inline name edit. Nothing happens when the edit was cancelled or the order
    ''' refuses changes to this item. The old name is kept so a history event can be logged only
    ''' when ChangeItem succeeds and the text actually changed.
    ''' </summary>
    Private Sub celldataRowTemplate1Column13_EditLeft(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        If e.Commited = False Then Exit Sub
        Dim oe As OrderEntry = sender.ParentRow.Tag
        With oe
            If Not c_order.CanChangeItem(oe) Then Return
            Dim sName = .Name
            .Name = sender.Value
            If Not c_order.ChangeItem(oe) Then
                Return
            End If
            If sName <> .Name Then HistoryActions.HistoryEvent(c_order.GUID, 1, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Изм. наименования [" & sName & "] -> [" & .Name & "]")
        End With
    End Sub

    ''' <summary>
    ''' Decides whether the name cell may enter inline edit. Editing is refused on completed orders,
    ''' when the good type forbids it, and when the type's mode is none. In external mode the inline
    ''' editor is cancelled and the type's own editor is opened instead, and all rows are redrawn
    ''' when that editor reports a change. Internal mode lets the inline edit proceed.
    ''' </summary>
    Private Sub EditName(sender As Object, e As EnteringEditEventArgs) Handles celldataRowTemplate1Column13.EnteringEdit
        If c_order.Completed Then
            e.Cancel = True
            Exit Sub
        End If

        Dim oe = DirectCast(sender.ParentRow.Tag, OrderEntry)
        Dim gd As Good = GoodTypes(CStr(oe.GoodData.Type))
        If Not gd.AllowEditName(oe) Then
            e.Cancel = True
            Exit Sub
        End If
        If gd.NameEditMode = Good.NameEditModes.none Then
            e.Cancel = True
        ElseIf gd.NameEditMode = Good.NameEditModes.external Then
            e.Cancel = True
            If gd.EditEntry(oe) Then RedrawRows()
        End If
    End Sub

    ''' <summary>
    ''' The comment is saved straight through the entry's own Save and does not go through
    ''' c_order.ChangeItem. On failure the session's last exception is shown.
    ''' </summary>
    Private Sub EditComment(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column18.EditLeft
        If e.Commited = False Then Exit Sub
        Dim oe As OrderEntry = sender.ParentRow.Tag
        With oe
            .Comment = sender.Value
            If Not .Save(Nothing) Then
                UI.Error(Session.LastException, Nothing)
                Return
            End If
        End With
    End Sub

    Private Sub btnDocuments_Click(sender As Object, e As EventArgs) Handles btnDocuments.Click
        ' Opens the documents form for the current order.
        With New frmDocuments
            .ShowDocuments(c_order)
        End With
    End Sub


    ''' <summary>
    ''' Rebuilds the print menu's document list each time it opens. Remote sales are enabled only
    ''' for a completed order with at least one Good line that meets one of two conditions: its
    ''' division uses another warehouse than the order's division, or the order's warehouse has
    ''' IsolatedEnds set.
    ''' </summary>
    Private Sub mnuPrint_DropDownOpening(sender As Object, e As EventArgs) Handles mnuPrint.DropDownOpening
        ReBuildDocuments()

        If c_order.Completed Then
            Dim hasRemote As Boolean = False
            For Each oe As OrderEntry In c_order.Items
                If oe.GoodData.Type = Good.Types.Good Then
                    Dim dev = Devisions(oe.Devision)
                    If dev.Warehouse <> c_orderdev.Warehouse Then
                        hasRemote = True
                        Exit For
                    End If
                    If dev.Warehouse = c_orderdev.Warehouse And c_ordwarehouse.IsolatedEnds Then
                        hasRemote = True
                        Exit For
                    End If
                End If
            Next
            btnRemoteSales.Enabled = hasRemote
        Else
            btnRemoteSales.Enabled = False
        End If
    End Sub

    Private Sub mnuPrint_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuPrint.DropDownItemClicked
        ' The dropdown is hidden and pending UI messages are processed first. The order is then
        ' reloaded so the deleted and protected flags checked next reflect stored state.
        mnuPrint.HideDropDown()
        Application.DoEvents()
        c_order.QuickReload()
        If c_order.IsDeleted Then
            UI.Error("Формирование и печать документов по удаленным реализациям не доступна.", Nothing)
            Exit Sub
        End If
        ' The menu item's Tag picks the path: a DocumentType creates a new document, and an
        ' OrderDocument reopens an existing one.
        If TypeOf e.ClickedItem.Tag Is DocumentType Then
            If c_order.IsProtected Then
                UI.Error("Выдача новых документов для заблокированной реализации не доступна", Nothing)
                Exit Sub
            End If

            Dim dt = CType(e.ClickedItem.Tag, DocumentType)
            'Если запрещено формировать документы, то запрещаем дальше
            Dim cnt = New Contract(c_order.Contract, Nothing)
            ' Contract flags gate creation. With nodocuments set to "True", official types are
            ' always refused. Non-official types are also refused unless nodocumentsofficial is
            ' "True". For example, nodocuments "True" with nodocumentsofficial "True" still allows
            ' an internal document.
            If cnt.GetEx("nodocuments", "") = "True" And dt.IsOfficial Then
                UI.Warning("Установлен запрет на формирование официальных документов по данному договору.", Nothing)
                Exit Sub
            End If
            If cnt.GetEx("nodocuments", "") = "True" And Not dt.IsOfficial And cnt.GetEx("nodocumentsofficial", "") <> "True" Then
                UI.Warning("Установлен запрет на формирование любых документов по данному договору.", Nothing)
                Exit Sub

            End If
            ' Types that need authority pass if the contract has allownoauth set to "True".
            ' Otherwise the current manager needs an authority valid today for this contract, or
            ' the doc_withoutauth right set to "True".
            If dt.NeedAuthority And cnt.GetEx("allownoauth", "") <> "True" Then
                If Not ManagersService.CurrentManager.HaveAuthorityByContract(cnt.ID, Today) And GetRight("doc_withoutauth") <> "True" Then
                    UI.Warning("У вас нет действующей доверенности для формирования документов данного типа.", Nothing)
                    Exit Sub
                End If
            End If
            ' A fresh copy of the order is loaded only to read IsIncluded. Official documents are
            ' refused for included orders.
            Dim ord = New Order(c_order.ID, Nothing)
            If ord.IsIncluded And dt.IsOfficial Then
                UI.Error("Запрещено формировать официальные документы для вложенных реализаций.", Nothing)
                ord = Nothing
                GC.Collect()
                Exit Sub
            End If
            ord = Nothing
            GC.Collect()
            If dt.IsOfficial Then
                ' For retail and card contracts, an official document requires at least one cash
                ' record linked to the order's GUID.
                Select Case cnt.Type
                    Case Contract.Types.Retail, Contract.Types.Cards
                        Dim res = CInt(Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & c_order.GUID.ToString & "'", False, Nothing))
                        If res = 0 Then
                            UI.Error("Запрещено формировать официальные документы для нефискализированных реализаций", Nothing)
                            Exit Sub
                        End If
                End Select
            End If
            'Проверяем допустимоость создания типа документа для текущей реализации
            If dt.IsOfficial Then
                ' Official documents need an extra confirmation because they may create postings.
                If Not UI.QuestionImportant(String.Format("Вы действительно хотите сформировать <b>{0}</b> для текущей реализации? Официальные документы могут формировать проводки отменить которые возможно только через запрос в бухгалтерию.", dt.Name), Nothing) Then
                    Exit Sub
                End If
            End If

            ' The new document takes its author, type, a new GUID, today's date and branding from
            ' the order's division.
            Dim d = New OrderDocument(cnt)
            With d
                .Author = Session.CurrentLogin.Login
                .Type = dt.ID
                .GUID = Guid.NewGuid
                .Date = Today
                .Branding = Devisions(c_order.Devision).Branding
                ' If the save fails, nothing is linked and the error is shown.
                If .Save(Nothing) Then
                    ' After saving, the document is reloaded so its Number is available for the
                    ' history text. It is then linked to the order and shown only if its type
                    ' allows printing it.
                    .QuickReload()
                    HistoryActions.HistoryEvent(c_order.GUID, 2, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Создан [" & .TypeDefinition.Name & "] с номером " & .Number & " от " & .Date.ToShortDateString)
                    .AddLink(c_order)
                    If d.TypeDefinition.CanPrint(d) Then
                        d.TypeDefinition.Show(d)
                    Else
                        UI.Warning("Документ успешно создан, но данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.", Nothing)
                    End If
                Else
                    UI.Error(Session.LastException, Nothing)
                End If
            End With
        ElseIf TypeOf e.ClickedItem.Tag Is OrderDocument Then
            Dim d = DirectCast(e.ClickedItem.Tag, OrderDocument)
            ' The existing document is re-read by ID before the print check, so its current state
            ' is used.
            d = New OrderDocument(d.ID, Nothing)
            If d.TypeDefinition.CanPrint(d) Then
                d.TypeDefinition.Show(d)
            Else
                UI.Warning("Данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.", Nothing)
            End If
        End If
        ' Both paths end by reloading the order and refreshing the lock display. Every early Exit
        ' Sub above skips this.
        c_order.QuickReload()
        RefreshLockState()
    End Sub


    ''' <summary>
    ''' Changes the payer through the client picker, and does nothing when the picker returns
    ''' Nothing. A consignee equal to 100000 is moved along to the new payer. A history event with
    ''' both clients' names is written only when the save succeeds and the ID actually changed.
    ''' </summary>
    Private Sub lnkClientSelect_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkChangePayer.LinkClicked
        Dim c As Client
        With New frmClientList
            c = .SelectClient()
        End With
        If c Is Nothing Then Exit Sub
        With c_order
            Dim clid = .Client
            .Client = c.ID
            If .Getter = 100000 Then .Getter = .Client
            If .Save(Nothing) Then
                If clid <> .Client Then
                    Dim oc = New Client(clid, Nothing)
                    Dim nc = New Client(.Client, Nothing)
                    HistoryActions.HistoryEvent(c_order.GUID, 5, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Смена покупателя [" & oc.Name & "] (" & oc.ID & ") -> [" & nc.Name & "] (" & nc.ID & ")")
                    oc = Nothing
                    nc = Nothing
                End If
                RefreshGetterPayer()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' A left click runs the contract type's configuration, when it supports one, and refreshes the
    ''' payer and consignee on success. A right click opens the contract menu just below the link
    ''' and stores the contract in the menu's Tag for btnPrintContract.
    ''' </summary>
    Private Sub lnkDogovor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDogovor.LinkClicked
        Dim cnt = New Contract(c_order.Contract, Nothing)
        Dim [ctype] = cnt.GetDefinition
        If e.Button = MouseButtons.Left Then
            If [ctype].CanConfig Then
                If [ctype].Config(c_order, cnt) Then
                    RefreshGetterPayer()
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim p As Point = lnkDogovor.PointToScreen(New Point(0, lnkDogovor.Height + 1))
            ctxDogovor.Tag = cnt
            ctxDogovor.Show(p)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the payer change for the consignee. A payer equal to 100000 follows the new
    ''' consignee.
    ''' </summary>
    Private Sub lnkGetterSet_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkChangeGetter.LinkClicked
        Dim c As Client
        With New frmClientList
            c = .SelectClient()
        End With
        If c Is Nothing Then Exit Sub
        With c_order
            Dim clid = .Getter
            .Getter = c.ID
            If .Client = 100000 Then .Client = .Getter
            If .Save(Nothing) Then
                If clid <> .Getter Then
                    Dim oc = New Client(clid, Nothing)
                    Dim nc = New Client(.Getter, Nothing)
                    HistoryActions.HistoryEvent(c_order.GUID, 5, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Смена грузополучателя " & oc.Name & " (" & oc.ID & ") -> " & nc.Name & " (" & nc.ID & ")")
                    oc = Nothing
                    nc = Nothing
                End If
                RefreshGetterPayer()
            Else
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    Private Sub btnPrintContract_Click(sender As Object, e As EventArgs) Handles btnPrintContract.Click
        ' Uses the contract that the right-click on lnkDogovor stored in ctxDogovor.Tag. The
        ' report opens as an MDI child of the primary window only when PrePrint passes and a
        ' report is returned.
        Dim ctr = DirectCast(ctxDogovor.Tag, Contract)
        If ctr.GetDefinition.PrePrint(ctr) Then
            Dim r = ctr.GetDefinition.LoadReport(ctr)
            If r IsNot Nothing Then
                With r
                    .MdiParent = soldaro.pos.Program.PrimaryWindow
                    .Show()
                End With
            End If
        End If

    End Sub

    Private Sub c_order_Created(sender As Object) Handles c_order.Created
        ' Once the order is created, the title and lock state are refreshed.
        SetTitle()
        RefreshLockState()
    End Sub


    Private Sub c_order_OnBeforeSave(s As Order) Handles c_order.OnBeforeSave
        With s
            ' The date picker value is copied into the order before each save, but only while the
            ' order is not completed.
            If Not .Completed Then .Date = calDate.Value
        End With
    End Sub


    ''' <summary>
    ''' Appends and paints a row for the added entry, commits it and refreshes the monitor. It then
    ''' selects the row and scrolls it into view, ignoring any exception from the selection.
    ''' </summary>
    Private Sub c_order_OnItemAdded(oe As OrderEntry) Handles c_order.OnItemAdded

        Dim r = grdItems.DataRows.AddNew
        r.Tag = oe
        DrawRow(r)
        r.EndEdit()
        RefreshMonitor()
        Try
            grdItems.SelectedRows.Clear()
            grdItems.SelectedRows.Add(r)
            r.BringIntoView()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Redraws every row, then finds the changed entry's row by reference and selects it. The
    ''' search stops at the first match.
    ''' </summary>
    Private Sub c_order_OnItemChanged(oe As OrderEntry) Handles c_order.OnItemChanged
        Debug.Print("Полная перерисовка после onItemChanged")
        RedrawRows()
        For Each r As DataRow In grdItems.DataRows
            If r.Tag Is oe Then
                Try
                    grdItems.SelectedRows.Clear()
                    grdItems.SelectedRows.Add(r)
                    r.BringIntoView()
                Catch ex As Exception

                End Try
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The count cell opens for editing only when the good's definition allows count edits and the
    ''' order allows changes to this item.
    ''' </summary>
    Private Sub CanEditCount(sender As Object, e As EnteringEditEventArgs) Handles celldataRowTemplate1Column15.EnteringEdit
        Dim oe = DirectCast(sender.ParentRow.Tag, OrderEntry)
        If Not oe.GoodData.GetDefinition.CanEditCount Then
            e.Cancel = True
            Exit Sub
        End If
        If Not c_order.CanChangeItem(oe) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub EditCount(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column15.EditLeft
        If e.Commited = False Then Exit Sub
        Dim oe As OrderEntry = sender.ParentRow.Tag
        With oe
            Dim oCount = .Count
            ' Negative input is clamped to zero, so -2 becomes 0. History is written only when
            ' ChangeItem succeeds and the count differs, and it names the entry by its own name or
            ' the good's name.
            .Count = Math.Max(sender.Value, 0)
            If Not c_order.ChangeItem(oe) Then
                Return
            End If
            If oCount <> oe.Count Then HistoryActions.HistoryEvent(c_order.GUID, 1, HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Изм. кол-во [" & oCount & "] -> [" & oe.Count & "] для " & If(oe.Name = "", oe.GoodData.Name, oe.Name))
        End With
    End Sub


    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column13.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        ' Places the context menu at the cell's left edge just below the row. For example, cursor
        ' (500,300), mouse offset (20,5) and row height 18 give (480,313). The cell is stored in
        ' the menu's Tag.
        Dim l As Point = Cursor.Position
        l.X = l.X - e.X
        l.Y = l.Y - (e.Y - sender.ParentRow.Height)
        With ctxItems
            .Tag = sender
            .Show(l)
        End With
    End Sub

    ''' <summary>
    ''' Removes the first row whose Tag is the removed entry, then redraws the remaining rows unless
    ''' loading is in progress.
    ''' </summary>
    Private Sub c_order_OnItemRemoved(oe As OrderEntry) Handles c_order.OnItemRemoved
        For c = 0 To grdItems.DataRows.Count - 1
            Dim r = grdItems.DataRows(c)
            If r.Tag Is oe Then
                r.Remove()
                Exit For
            End If
        Next
        If Not c_loading Then RedrawRows()
    End Sub


    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click
        ' Unsaved changes are saved first, and completion stops if that save fails. The reload
        ' afterwards lets IsDeleted reflect stored state before completing.
        If c_order.Changed Then
            If Not c_order.Save(Nothing) Then
                UI.Error("Не удалось сохранить изменения в заказе, попробуйте повторить попытку позднее", Nothing)
                Exit Sub
            End If
        End If

        c_order.QuickReload()

        If c_order.IsDeleted Then
            UI.Error("Проведение удаленной реализации не доступно", Nothing)
            Exit Sub
        End If
        Dim res As OrderType.CompleteResult
        res = c_order.GetDefinition.CompleteDocument(c_order, True)

        ' The order and its items are reloaded whatever the result. A Nothing result ends the
        ' handler silently. A non-ok result lists its errors. Success raises the global completed
        ' event and refreshes dependent data.
        c_order.QuickReload()
        c_order.FillItems()
        If Not res Is Nothing Then
            If res.ResultCode <> OrderType.CompleteResult.Results.ok Then
                frmCompleteErrors.ShowErrors(res.Exceptions)
                Exit Sub
            End If
            GlobalEvents.OnOrderCompleted(c_order)
            AfterCompleteUncomplete()
        End If
    End Sub

    ''' <summary>
    ''' Same save-first sequence as completion, but without the deleted check. Uncompletion goes
    ''' through the order's definition.
    ''' </summary>
    Private Sub btnUncomplete_Click(sender As Object, e As EventArgs) Handles btnUncomplete.Click
        If c_order.Changed Then
            If Not c_order.Save(Nothing) Then
                UI.Error("Не удалось сохранить изменения в заказе, попробуйте повторить попытку позднее", Nothing)
                Exit Sub
            End If
        End If
        Dim res As OrderType.CompleteResult = c_order.GetDefinition.UncompleteDocument(c_order, True)

        c_order.QuickReload()
        c_order.FillItems()

        If res IsNot Nothing Then
            If res.ResultCode = OrderType.CompleteResult.Results.ok Then
                GlobalEvents.OnOrderUnCompleted(c_order)
                AfterCompleteUncomplete()
            Else
                frmCompleteErrors.ShowErrors(res.Exceptions)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a completion change, the included orders and the card balance are reloaded.
    ''' </summary>
    Private Sub AfterCompleteUncomplete()
        ReloadIncluded()
        RefreshCardBalance()
    End Sub

    Private Sub c_order_OnOrderItemsRefill(s As Order) Handles c_order.OnOrderItemsRefill
        ' A refill of the order's items rebuilds the whole grid.
        LoadItems()
    End Sub
End Class
