' Code-behind for the warehouse check packet form. It records counted quantities typed into the
' grid, weighing or measuring goods first when their data is missing. It then prints labels, split
' across the reduced warehouses when the packet works that way, and writes a negative transit
' entry for each accepted count. It also filters the grid to differences, closes the packet
' through a closer chosen by source document type, and for invoices builds a return order tied
' back to the packet. Context-menu handlers and report buttons act on the entry stored in
' `ctxItem.Tag` or on the packet ID.
Imports soldaro.services.SQL
Imports soldaro.services
Imports soldaro.pos
Imports soldaro.device
Imports lordetra.ui.UI
Imports lordetra.ui.Grids
Imports Xceed.Grid
Imports Xceed.Editors
Imports soldaro.device.client
Imports soldaro.images.client
Imports soldaro.services.Reporting
Imports lordetra.ui
Partial Public Class frmWareCheck
    Inherits Form

    ''' <summary>
    ''' Runs when the count cell is left. Zero is treated as no entry. For goods with `goodtype` 0
    ''' and scales enabled, missing weight or size must be captured before the count is accepted,
    ''' and cancelling either step discards the typed amount.
    ''' </summary>
    Private Sub AddCount(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column15.EditLeft
        If sender.Value = 0 Then sender.Value = Nothing
        If sender.Value Is Nothing Then Return
        Dim id As CheckEntry = sender.ParentRow.Tag
        If sender.Value > 0 Then
            If id.goodtype = 0 Then
                If c_UseScales Then
                    Dim c_good As New GoodData(id.goodcode)
                    If c_good.Weight = 0 And Not c_good.IsLarge Then
                        ' A result of -1 saves the good as large with zero weight. A positive
                        ' result saves that weight. Any other value aborts the entry.
                        Dim wght As Double = WeightScales.GetWeight(DevisionServices.CurrentDevice.Scales)
                        If wght = -1 Then
                            With c_good
                                .Weight = 0
                                .IsLarge = True
                                .Save(Nothing)
                            End With
                        ElseIf wght > 0 Then
                            With c_good
                                .IsLarge = False
                                .Weight = wght
                                .Save(Nothing)
                            End With
                        Else
                            sender.Value = Nothing
                            Return
                        End If
                        With CType(sender.ParentRow, DataRow)
                            ' The stored weight is divided by 1000 and rounded to three places
                            ' away from zero, so 1234 is shown as 1.234.
                            .Cells("itmWeight").Value = Math.Round(c_good.Weight / 1000, 3, MidpointRounding.AwayFromZero)
                            If c_good.IsLarge Then .Cells("itmIsLarge").Value = Me.img_IsLarge Else .Cells("itmIsLarge").Value = Nothing
                            If c_good.IsGlass Then .Cells("itmIsGlass").Value = Me.img_IsGlass Else .Cells("itmIsGlass").Value = Nothing
                        End With
                    End If
                    ' Zero width means the good was never measured. The sizer dialog must succeed,
                    ' otherwise the count is dropped.
                    If c_good.Width = 0 Then
                        Dim c_sizer As New frmGoodSizer
                        If Not c_sizer.MeasureGood(c_good) Then
                            sender.Value = Nothing
                            Return
                        End If
                        With CType(sender.ParentRow, DataRow)
                            .Cells("itmVolume").Value = c_good.VolumeM3
                            If c_good.IsLarge Then .Cells("itmIsLarge").Value = Me.img_IsLarge Else .Cells("itmIsLarge").Value = Nothing
                            If c_good.IsGlass Then .Cells("itmIsGlass").Value = Me.img_IsGlass Else .Cells("itmIsGlass").Value = Nothing
                        End With
                    End If
                End If
            End If
        End If

        ' The count is applied only through `CheckEntry.AddCount`. Labels and the transit record
        ' below depend on it returning True.
        If id.AddCount(sender.Value, 0, "", c_IsReduced, True) Then
            CtrlCheckWMSLinks1.LoadItems()
            If sender.Value > 0 And id.goodcode > 0 Then
                If c_IsReduced Then
                    Dim qwl As New List(Of PrintTask)
                    ' `rem` starts at `id.counted` minus the typed amount. Each reduced
                    ' warehouse's cached count is absorbed by `rem` in list order, and whatever
                    ' part `rem` cannot cover becomes a print task. Example: with `rem` 3 and
                    ' warehouses A=2 and B=5, A is fully absorbed (`rem` becomes 1) and B gets a
                    ' task of 4. Once `rem` reaches 0, every later warehouse gets its full count.
                    Dim [rem] As Double = id.counted - sender.Value
                    For Each w As QuickWarehouse In c_RedWarehouses
                        Dim cnt As Double = c_cache.GetCount(id.id, w.ID)
                        If cnt > 0 Then
                            If [rem] >= cnt Then
                                [rem] -= cnt
                            Else
                                cnt -= [rem]
                                [rem] = 0
                                qwl.Add(New PrintTask() With {.need = cnt, .wh = w})
                            End If
                        End If
                    Next
                    ' The typed amount is spent on the tasks in order, and each label is prefixed
                    ' with the warehouse name. Example: typing 5 against a task of 4 prints 4
                    ' labels for B, and the remaining 1 is printed plain below. If a task needs
                    ' more than is left, the remainder goes to that task and the loop stops.
                    Dim c_print As Double = sender.Value
                    For Each pt As PrintTask In qwl
                        If pt.need <= c_print Then
                            c_print -= pt.need
                            If pt.need > 0 Then PrintLabelDialog(id.goodcode, "[" & pt.wh.Name & "] " & id.goodname, pt.need, pt.wh.Name)
                        Else
                            If c_print > 0 Then PrintLabelDialog(id.goodcode, "[" & pt.wh.Name & "] " & id.goodname, c_print, pt.wh.Name)
                            c_print = 0
                            Exit For
                        End If
                    Next
                    If c_print > 0 Then PrintLabelDialog(id.goodcode, id.goodname, c_print, "")
                    FixQueue(id, sender.Value)
                Else
                    PrintLabelDialog(id.goodcode, id.goodname, sender.Value, "")
                End If
            End If
        Else
            ' A rejected count clears the cell, which also skips the transit shift below.
            [Error]("Не удалось отметить", Nothing)
            sender.Value = Nothing
        End If
        If sender.Value <> 0 And sender.Value IsNot Nothing Then
            ' The accepted amount is recorded as negative transit, rounded to 4 decimals away from
            ' zero.
            ShiftTransit(id.goodcode, id.devision, -Math.Round(sender.value, 4, MidpointRounding.AwayFromZero))
        End If
        ' The counted column shows what is still outstanding, `doccount` minus `counted`. The
        ' input cell is then cleared so the next entry starts empty.
        sender.ParentRow.Cells("itmCounted").Value = id.doccount - id.counted
        sender.Value = Nothing
    End Sub
    Private Sub FixQueue(id As CheckEntry, offset As Double)

    End Sub
    Private Sub UpdateItem()
    End Sub
    ''' <summary>
    ''' Inserts one `WareTransitEntry` row tied to the current packet by both its GUID and its ID.
    ''' The count is passed already signed by the caller.
    ''' </summary>
    Private Sub ShiftTransit(good As Integer, dev As Integer, coutn As Double)
        Dim ntr As New classSQLCollection
        With ntr
            .Add("[wteLink]", c_check.GUID, False)
            .Add("[wtePacket]", c_check.ID, False)
            .Add("[wteDevision]", dev, False)
            .Add("[wteGood]", good, False)
            .Add("[wteCount]", coutn, False)
        End With
        Session.Execute("insert into [dbo].[WareTransitEntry] " & ntr.InsertData, False, Nothing)
    End Sub
    Private Sub chkDiffs_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiffs.CheckedChanged
        ' Skipped while the form is loading so setting the checkbox does not trigger a reload.
        If c_loading Then Return
        ' Filter slot 2 keeps rows where `[wceCount]` differs from `[wccSum]` (null counted as 0),
        ' rows with no link, or rows with a return amount. An empty string removes the filter.
        c_filter(2) = If(chkDiffs.Checked, "([wceCount] <> ISNULL([wccSum], 0) or wceLink = 0 or wceToReturn > 0)", "")
        ReloadItems()
    End Sub
    ''' <summary>
    ''' Shared close routine. The packet update query is built first but executed only after any
    ''' required return has been created successfully. The result is success only if the last
    ''' session call raised no exception.
    ''' </summary>
    Public Shared Function ClosePacket(c_doc As WareCheck, Optional noUI As Boolean = False) As Boolean
        Dim rls As List(Of WareCheckCloser.ApplyData) = WareCheckCloser.GetResults(c_doc)
        Dim qry As String = ""

        Dim updc As New classSQLCollection
        With updc
            ' An unset `FirstClose` (equal to the default date) means this is the first close, so
            ' both dates take the server time. Later closes reuse the first close date as the
            ' close date.
            If DateTime.Compare(c_doc.FirstClose, Nothing) = 0 Then
                .Add("wchFirstClose", "getdate()", True)
                .Add("[wchClosed]", "getdate()", True)
            Else
                .Add("[wchClosed]", c_doc.FirstClose, False)
            End If
            .Add("[wchCloser]", "suser_sname()", True)
        End With
        qry = "update [dbo].[WareCheck] " & updc.UpdateData & " where [wchID] = " & c_doc.ID

        ' No results means nothing needs returning, so only the packet row is updated.
        If rls.Count = 0 Then
            Session.Execute(qry, False, Nothing)
            Return Session.LastException Is Nothing
        Else
            Dim c_wdoc As New WareDocument(c_doc.Source, Nothing)
            If c_wdoc.FillItems Then
                Select Case c_wdoc.Type
                    Case WareDocument.Types.Invoice
                        If ResultInvoice(c_doc, c_wdoc, rls) Then
                            Session.Execute(qry, False, Nothing)
                            Return Session.LastException Is Nothing
                        Else
                            Return False
                        End If
                    Case WareDocument.Types.Moving
                        Alert("Данный вид документов пока не поддерживает закрытие пакета проверки. Это необходимо сделать вручную", Nothing)
                        Return False
                    Case Else
                        ' `noUI` suppresses only this message. The moving-document message above
                        ' is shown regardless.
                        If Not noUI Then Alert("Данный вид документов не поддерживает закрытие пакета проверки. Это необходимо сделать вручную", Nothing)
                        Return False
                End Select
            Else
                Return False
            End If
        End If
    End Function
    Private Shared Function ResultMoving(wc As WareCheck, src As WareDocument, retitems As List(Of WareCheckCloser.ApplyData)) As Boolean
        Dim wh As New Collection
        For Each item In retitems
            Dim c_entry As WareDocumentsEntry = src.Items(CStr(item.Link))
            If Not wh.Contains(c_entry.Devision) Then
                wh.Add(c_entry.Devision, c_entry.Devision)
            End If
        Next
        Return False
    End Function
    Private Shared Function ResultInvoice(wc As WareCheck, src As WareDocument, retitems As List(Of WareCheckCloser.ApplyData)) As Boolean
        ' Looks for an existing type 2 order whose extra XML `sourcecheck` equals this packet. If
        ' none is found, the ID falls back to 0 and a new order is built.
        Dim ordid As Integer = IsNull(Session.ExecuteScalar("select ordID from [dbo].[Orders] where [ordType] = 2 and isnull(ordEx.value('(data/sourcecheck)[1]','int'),0) = " & wc.ID, False, Nothing), 0)
        Dim src_doc As Order = New Order(ordid, Nothing)
        With src_doc
            If .IsNew Then
                Dim c As New Contract(src.Contract, Nothing)
                .Devision = wc.Devision
                If DateTime.Compare(wc.FirstClose, Nothing) = 0 Then
                    .Date = Now
                Else
                    .Date = wc.FirstClose
                    .FirstComplete = wc.FirstClose
                End If
                .Contract = c.ID
                .Client = c.Client
                .Getter = c.Getter
                .Type = Order.OrderType.recall
                .Comment = "Возврат по приходу №" & src.ExternalNumber & " от " & src.Date.ToShortDateString & ", (рег №" & src.ID & "), пакет: " & wc.ID
            Else
                ' An order already linked to this packet is cleared and refilled, so closing again
                ' reuses it instead of creating a second return.
                If Not .Clear() Then Return False
            End If
        End With
        If Not src.GetDefinition.ParceReturn(src, src_doc) Then Return False
        ' Tagging the order with the packet ID is what lets the lookup above find it on a later
        ' close. It is saved before `FillItems` reloads its lines.
        src_doc.SetEx("sourcecheck", wc.ID)
        If Not src_doc.Save(Nothing) Then Return False
        src_doc.FillItems()
        For Each item In retitems
            ' Only results linked to a source line with a positive return count produce return
            ' lines. A missing source line or a failed return throws, and nothing here catches it.
            If item.Link > 0 Then
                If item.ReturnCount > 0 Then
                    If Not src.Items.Contains(CStr(item.Link)) Then Throw New Exception("Не найден исходный складской документ: " & wc.ID)
                    Dim i_doc As WareDocumentsEntry = src.Items(CStr(item.Link))
                    If Not i_doc.GoodData.GetDefinition.CreateReturn(src, i_doc, item.ReturnCount, src_doc) Then Throw New Exception("Не удалось сформировать возврат по позиции: " & i_doc.Name)
                End If
                'Проверить что нужный товар есть в исходном документе и сформировать возврат
            Else
                'Результат пришел по позиции дополнительной
            End If
        Next


        Try
            ' A completion failure returns False, but the order saved above remains stored.
            src_doc.GetDefinition.CompleteDocument(src_doc, False)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Private Sub btnClosePacket_Click(sender As Object, e As EventArgs) Handles btnClosePacket.Click
        ' The button is disabled and the UI pumped so repeated clicks cannot start a second close.
        ' The packet is then reloaded so its closed and ready flags reflect the database, not the
        ' copy loaded with the form.
        btnClosePacket.Enabled = False
        Application.DoEvents()
        c_check.Reload()
        If c_check.IsClosed Then
            Warning("Пакет уже помечен как закрытый", Nothing)
            RefreshLockState()
            Return
        ElseIf Not c_check.IsReady Then
            Warning("Пакет еще не помечен как готовый к закрытию", Nothing)
            RefreshLockState()
            Return
        End If

        Dim src As New WareDocument(c_check.Source, Nothing)

        ' Closing here goes through the closer registered for the source document type. A missing
        ' closer or missing permission only reports an error.
        Dim cl As WareCheckCloser = WareCheckCloser.GetCloser(src.Type)
        If cl Is Nothing Then
            [Error]("Документ с типом [" & src.GetDefinition().Name & "] не поддерживает механизм закрытия.", Nothing)
        Else
            If Not cl.CanClose Then
                [Error]("Нет доступа на закрытие пакетов данного типа", Nothing)
            Else
                Try
                    If cl.DoClose(c_check) Then
                        c_check.Reload()
                        ReloadItems()
                    End If
                Catch ex As Exception
                    [Error](ex.Message, Nothing)
                End Try
            End If
            RefreshLockState()
        End If
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter in the search box runs the search button instead of being typed.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub RejectColChange(sender As Object, e As EventArgs) Handles grdItems.CurrentColumnChanged
        ' Only the add, comment and to-return columns can be current. Moving to any other column
        ' snaps focus back to the add column.
        If grdItems.CurrentColumn Is itmAdd Or grdItems.CurrentColumn Is itmComment Or grdItems.CurrentColumn Is itmToReturn Then Return
        grdItems.CurrentColumn = itmAdd
    End Sub

    Private Sub grdItems_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grdItems.KeyPress
        ' Typing a letter in the grid cancels any cell edit without committing it, then starts a
        ' search with that letter, caret after it. Digits are not intercepted and still reach the
        ' count cell.
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = True
            With grdItems
                If .CurrentCell IsNot Nothing Then
                    If .CurrentCell.IsBeingEdited Then .CurrentCell.LeaveEdit(False)
                End If
            End With
            With txtSearch
                .Focus()
                .Text = e.KeyChar
                .SelectionStart = 1
            End With
        End If
    End Sub

    Private Sub btnManualBrowse_Click(sender As Object, e As EventArgs) Handles btnManualBrowse.Click
        Dim ad_man As New frmWareCheckAddManual
        If ad_man.AddItem(c_check) Then
            ReloadItems()
        End If
    End Sub

    Private Sub btnAddAny_Click(sender As Object, e As EventArgs) Handles btnAddAny.Click
        Dim frm As New frmWareCheckAddManualFree
        If frm.AddItem(c_check) Then
            ReloadItems()
        End If
    End Sub
    ''' <summary>
    ''' On right-click the menu is placed at the lower-left corner of the cell: the cursor minus the
    ''' in-cell mouse offset, plus the row height. Example: cursor Y 500, `e.Y` 8, height 20 gives
    ''' 512. Delete is enabled only for entries whose `link` is 0.
    ''' </summary>
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column12.MouseUp
        Dim curid As CheckEntry = CType(sender.ParentRow, DataRow).Tag
        If e.Button = MouseButtons.Right Then
            Dim cp As Point = Cursor.Position
            cp.X -= e.X
            cp.Y -= e.Y - sender.ParentRow.Height
            btnDelete.Enabled = curid.link = 0
            With ctxItem
                ' The menu keeps the clicked row, so delete and history read the entry from
                ' `ctxItem.Tag.Tag`.
                .Tag = sender.ParentRow
                .Show(cp)
            End With
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim id As CheckEntry = ctxItem.Tag.Tag
        If Question("Удалить позицию из пакета проверки?", Nothing) Then
            ' The grid reloads only if the delete raised no exception.
            Session.Execute("delete from [dbo].[WareCheckEntry] where [wceID] = " & id.id, False, Nothing)
            If Session.LastException Is Nothing Then
                ReloadItems()
            End If
        End If
    End Sub

    Private Sub grdItems_SelectedValueChanged(sender As Object, e As EventArgs) Handles grdItems.SelectedValueChanged
        ' Ignored while `c_skiprowchange` is set. Otherwise it shows the good's images and the
        ' link panel for the selected entry.
        If c_skiprowchange Then Return
        If grdItems.SelectedValue > 0 Then
            If TypeOf grdItems.CurrentRow Is DataRow Then
                With CType(grdItems.CurrentRow, DataRow)
                    catImages.SetObject(0, grdItems.SelectedValue)
                    Dim id As CheckEntry = CType(grdItems.CurrentRow, DataRow).Tag
                    Me.CtrlCheckWMSLinks1.SetLink(id.guid)
                End With
            End If
        End If
    End Sub

    Private Sub btnPrintLabel_Click(sender As Object, e As EventArgs) Handles btnPrintLabel.Click
        If grdItems.SelectedValue > 0 Then
            ' Prints a single label for the first selected row.
            Dim cid As CheckEntry = grdItems.SelectedRows(0).Tag
            PrintLabelDialog(cid.goodcode, cid.goodname, 1, "")
        End If
    End Sub

    Private Sub EditToReturn(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column111.EditLeft
        ' Acts only on committed edits. Negative values are raised to 0. If `SetToReturn` refuses
        ' the value, the cell reverts to the stored `Returned` amount. Zero is shown as an empty
        ' cell in both cases.
        If e.Commited Then

            If sender.Value < 0 Then sender.Value = 0
            Dim fs As CheckEntry = CType(sender.ParentRow, DataRow).Tag
            If fs.SetToReturn(sender.Value, True) Then
                If sender.Value = 0 Then sender.Value = Nothing
                CtrlCheckWMSLinks1.LoadItems()
            Else
                sender.Value = fs.Returned
                If sender.Value = 0 Then sender.Value = Nothing
            End If
        End If
    End Sub

    Private Sub btnPrintReturnLabels_Click(sender As Object, e As EventArgs) Handles btnPrintReturnLabels.Click
        Dim nf As New frmReport
        Dim np As New Collection
        ' The same packet ID is passed as `docid` here but as `packid` to the check-list report.
        ' The report path is relative to the working directory.
        np.Add(New frmReport.ReportSettings.ReportParams("docid", c_check.ID))
        With nf
            .LoadReport(".\reports\repWareCheckList.rpt", Session, np)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnCheckList_Click(sender As Object, e As EventArgs) Handles btnCheckList.Click
        Dim nf As New frmReport
        Dim np As New Collection
        np.Add(New frmReport.ReportSettings.ReportParams("packid", c_check.ID))
        With nf
            .LoadReport(".\reports\repWareCheckEntry.rpt", Session, np)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnHistory_Click(sender As Object, e As EventArgs) Handles btnHistory.Click
        ' Opens history for the entry whose row was right-clicked, not for the current grid
        ' selection.
        Dim id As CheckEntry = ctxItem.Tag.Tag
        Dim fh As New frmWareCheckHistory
        fh.ShowHistory(id.guid, id.goodcode, c_check.ID)
    End Sub

End Class
