' Dialog that closes a batch of reclamations either by applying them against the vendor contract
' or by discarding them with a written reason. CloseReclamation fills the grid, loads the source
' document and its check from the first reclamation, and shows the dialog modally. RefreshOKState
' decides when OK is enabled. btnOK_Click does the work: applying builds either a recall order or
' a vendor-return ware document, depending on the contract's "reclmode" setting. Discarding stamps
' the Reclamations table. The form closes with DialogResult.OK only after one of these succeeds,
' which is what CloseReclamation returns as True.
Imports soldaro.pos

Public Class frmReclamationClose

    ''' <summary>
    ''' Filled by CloseReclamation and read by btnOK_Click. Shared values such as the division are
    ''' taken from its first item.
    ''' </summary>
    Dim c_rec As New List(Of Reclamations)
    ''' <summary>
    ''' Source document and its check both come from the first reclamation's first entry. They feed
    ''' the labels and the vendor-return path.
    ''' </summary>
    Dim c_sourcedoc As WareDocument
    Dim c_sourcecheck As WareCheck
    Dim c_run As Boolean = False

    ''' <summary>
    ''' rec must not be empty, because First throws on an empty list. Returns True only when
    ''' btnOK_Click has set DialogResult.OK before closing.
    ''' </summary>
    Public Function CloseReclamation(ByVal rec As List(Of Reclamations)) As Boolean

        c_rec = New List(Of Reclamations)
        Dim r = rec.First
        ' Only the first reclamation's vendor contract is read here, so the mode text below
        ' reflects that contract alone.
        Dim vc As New Contract(rec.First.VendorContract, Nothing)
        For Each ii In rec.Select(Function(x) x)
            ' FillEntry runs before the Entrys collection of the first reclamation is read further
            ' down.
            ii.FillEntry()
            c_rec.Add(ii)
            With grdItems.DataRows.AddNew
                ' The row's Tag keeps the reclamation object itself, not just its displayed
                ' values.
                .Tag = ii
                .Cells("itmID").Value = ii.ID
                .Cells("itmDate").Value = ii.Date
                .Cells("itmPos").Value = ii.Name
                .Cells("itmCount").Value = ii.Count
                .Cells("itmDevision").Value = Warehouse.GetWarehouse(Devisions(ii.Devision).Warehouse).Name
                .EndEdit()
            End With
        Next

        c_sourcedoc = New WareDocument(r.Entrys.First.Document, Nothing)
        c_sourcecheck = WareCheck.GetBySourceDocument(c_sourcedoc.ID)

        ' With ExternalNumber empty and ID 120, the label shows "№120". With ExternalNumber "A-5",
        ' it shows "№A-5 (рег. №120)".
        lblDoc.Text = c_sourcedoc.GetDefinition.Name & " №" & If(c_sourcedoc.ExternalNumber = "", c_sourcedoc.ID, c_sourcedoc.ExternalNumber & " (рег. №" & c_sourcedoc.ID & ")") _
                        & " от " & c_sourcedoc.Date.ToShortDateString
        lblWC.Text = c_sourcecheck.ID

        ' Only "1" selects the corrective-invoice wording. Any other value, including the default
        ' 0 when the setting is absent, selects the reverse-sale wording.
        If vc.GetEx("reclmode", 0) = "1" Then
            rbtApply.Text += " (возврат с корректировочным счетом-факруторй)"
        Else
            rbtApply.Text += " (обратная реализация)"
        End If

        ' Discard is offered only when the first reclamation has ReplaceState 0 and Realisation
        ' above 0. Otherwise discard is disabled and apply is preselected.
        If r.ReplaceState = 0 And r.Realisation > 0 Then
            lblApplyDesk.Visible = True
        Else
            rbtDiscard.Enabled = False
            rbtApply.Checked = True
        End If

        ' Called directly so the OK state is correct even when no radio change event has fired.
        RefreshOKState()
        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = DialogResult.OK

    End Function

    ''' <summary>
    ''' OK starts disabled and stays so when neither option is checked. For discard, a 10-character
    ''' description keeps it disabled, while 11 characters enable it.
    ''' </summary>
    Private Sub RefreshOKState()
        btnOK.Enabled = False
        If rbtDiscard.Checked Then
            txtDescription.Enabled = True
            If txtDescription.TextLength > 10 Then btnOK.Enabled = True
        ElseIf rbtApply.Checked Then
            txtDescription.Enabled = False
            btnOK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so switching in either direction re-evaluates OK.
    ''' </summary>
    Private Sub rbtApply_CheckedChanged(sender As Object, e As EventArgs) Handles rbtApply.CheckedChanged, rbtDiscard.CheckedChanged
        RefreshOKState()
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        RefreshOKState()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Set before any work and cleared when the handler ends, so a second click does nothing
        ' while the first one is still running.
        If c_run Then Exit Sub

        c_run = True
        Try

        ' Its division becomes the division of the recall order.
        Dim r = c_rec.First

        If rbtApply.Checked Then

            ' The contract comes from the source document, not from the reclamation's
            ' VendorContract used in CloseReclamation.
            Dim vc As New Contract(c_sourcedoc.Contract, Nothing)

            If vc.IsNew Then
                ' Exit Sub clears c_run on the way out, so OK can be pressed again.
                lordetra.ui.UI.Error("Не найден договор с поставщиком" & If(c_sourcedoc.Contract > 0, " №" & c_sourcedoc.Contract, "") & ", по которому произведена отгрузка", Nothing)
                Exit Sub
            Else

                ' Every item's type is checked before anything is saved, so an unsupported item
                ' stops the work without creating a document.
                For Each ii In c_rec
                    Dim gd As New GoodData(ii.Code)
                    If gd.Type <> Good.Types.Good AndAlso gd.Type <> Good.Types.service Then
                        lordetra.ui.UI.Error("По данному виду товаров не реализован механизм формирования обратной реализации", Nothing)
                        Exit Sub
                    End If
                Next

                ' The same new GUID identifies whichever document, order or ware document, gets
                ' created.
                Dim uid As Guid = Guid.NewGuid

                ' An absent setting reads as "0", so contracts without it take the recall-order
                ' path.
                If vc.GetEx("reclmode", "0") = "0" Then

                    Dim o As New Order(uid, Nothing)
                    With o
                        .GUID = uid
                        .Type = Order.OrderType.recall
                        .Contract = vc.ID
                        .Client = vc.Client
                        .Getter = vc.Getter
                        .Comment = ""
                        .Date = Now
                        .Devision = r.Devision
                        If .IsNew Then
                            If .Completed Then
                                lordetra.ui.UI.Error("Созданная ранее обратная реализация проведена. Снимите реализацию №" & .ID & " с проведения и повторите попытку", Nothing)
                                Exit Sub
                            End If
                        End If
                        If Not .IsNew Then .Clear()
                    End With
                    ' The order header is saved first, lines are added per reclamation, and the
                    ' order is saved again before completion.
                    If o.Save(Nothing) Then
                        For Each ii In c_rec
                            Dim gd As New GoodData(ii.Code)
                            ' Only goods of type 0 and 24 are supported. Other types are rejected
                            ' before the order is saved.
                            If gd.Type = Good.Types.Good OrElse gd.Type = Good.Types.service Then
                                BrowseReclamation.AddToOrder(o, ii)
                            Else
                                Throw New Exception("По данному виду товаров не реализован механизм формирования обратной реализации")
                            End If
                        Next
                        If o.Save(Nothing) Then

                            ' When the result is not ok, the first exception's message, if any, is
                            ' appended to the error and the order is cleared. With no exceptions,
                            ' only the order number is shown.
                            Dim rs = o.GetDefinition.CompleteDocument(o, True)
                            If rs.ResultCode <> OrderType.CompleteResult.Results.ok Then
                                Dim retext As String = ""
                                If rs.Exceptions.Count > 0 Then retext &= ": " & rs.Exceptions(0).Message
                                lordetra.ui.UI.Error("Не удалось провести обратную реализацию №" & o.ID & retext, Nothing)
                                o.Clear()
                            Else
                                ' Reloaded so Completed reflects the state after completion. The
                                ' dialog closes only if that flag is set.
                                o.QuickReload()
                                If o.Completed Then
                                    DialogResult = DialogResult.OK
                                    Close()
                                Else
                                    lordetra.ui.UI.Error("Не удалось провести обратную реализацию №" & o.ID, Nothing)
                                End If
                            End If
                        End If
                    End If

                ElseIf vc.GetEx("reclmode", "0") = "1" Then

                    'если стоит надстройка "рекламации с последующим возвратом с корректировочным счетом фактурой" то у нас другой порядок
                    'для начала оформляем расходный операционный документ "возврат по рекламации"

                    Dim wd As New WareDocument(0, Nothing)
                    With wd
                        .GUID = uid
                        .Type = WareDocument.Types.VendorReturn ' возврат с КСФ
                        .Contract = c_sourcedoc.Contract
                        .Link = c_sourcecheck.GUID
                        .Warehouse = c_sourcedoc.Warehouse
                        .Devision = c_sourcedoc.Devision
                    End With
                    ' IDs 5 and 7 give "5, 7" in the comment.
                    Dim rcls As String = ""
                    For Each rr In c_rec
                        rcls &= If(rcls = "", "", ", ") & rr.ID
                    Next
                    wd.Comment = "Возврат по рекламациям №" & rcls & ", приход №" & c_sourcedoc.ExternalNumber & " от " & c_sourcedoc.Date.ToShortDateString & " (рег. №" & c_sourcedoc.ID & ")"
                    ' Extended values tie the return to the reclamation action, the source check
                    ' and the source document.
                    wd.SetEx("actionid", "recl_accept")
                    wd.SetEx("sourcecheck", c_sourcecheck.ID)
                    wd.SetEx("sourcedocument", c_sourcedoc.ID)

                    ' On a failed save, the message comes from Session.LastException.
                    If Not wd.Save(Nothing) Then

                        lordetra.ui.UI.Error("Ошибка при создании документа возврата с КСФ: " & Session.LastException.Message, Nothing)

                    Else
                        ' Lines are added between InitBatch and EndBatch.
                        wd.InitBatch()
                        For Each ii In c_rec
                            Dim gd As New GoodData(ii.Code)
                            If gd.Type = Good.Types.Good OrElse gd.Type = Good.Types.service Then
                                BrowseReclamation.AddToWareDocument(wd, ii)
                            Else
                                Throw New Exception("По данному виду товаров не реализован механизм формирования обратной реализации")
                            End If
                        Next
                        wd.EndBatch()

                        ' If completion returns False, the dialog stays open with no message.
                        If wd.CompleteDocument() Then

                            DialogResult = DialogResult.OK
                            Close()

                        End If
                    End If

                Else
                    ' Any reclmode other than "0" or "1" ends here.
                    lordetra.ui.UI.Error("Не поддерживаемый тип закрытия рекламаций по договору", Nothing)
                End If
            End If
        ElseIf rbtDiscard.Checked Then

            ' IDs are joined without spaces, so IDs 5 and 7 give "recID in (5,7)".
            Dim c As String = ""
            For Each rr In c_rec
                c &= If(c = "", "", ",") & rr.ID
            Next

            ' Single quotes in the reason are doubled to stay inside the SQL literal. The date and
            ' login come from the server through getdate() and suser_sname().
            Session.Execute("update [dbo].[Reclamations] set [recDiscard] = getdate(), [recDiscarder] = suser_sname(), [recDiscardReason] = 'Отказ: " & txtDescription.Text.Replace("'", "''") & "' where recID in (" & c & ")", False, Nothing)
            ' Success is judged only by whether Session.LastException is Nothing after the call.
            If Session.LastException Is Nothing Then
                DialogResult = DialogResult.OK
                Close()
            Else
                lordetra.ui.UI.Error(Session.LastException, Nothing)
            End If

        Else

            ' Reached only when neither option is checked, a state in which RefreshOKState keeps
            ' OK disabled.
            lordetra.ui.UI.Error("Укажите вариант закрытия рекламации", Nothing)

        End If
        Finally
            ' Runs on every exit, including Exit Sub and thrown exceptions.
            c_run = False
        End Try

    End Sub

End Class
