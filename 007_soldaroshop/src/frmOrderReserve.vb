''' <summary>
''' Reviews an order's items before their stock is reserved or released. DoReserve rejects
''' unsuitable orders, stores the order, fills the grid through LoadItems from dbo.shop_OrderReserve
''' and shows the form as a modal dialog. LoadItems marks, for each row, whether delivery is needed,
''' where the reserve sits, any queued move and the free quantity, and then enables the buttons. The
''' buttons either reserve, after a days and rights check, through frmRequestMode, or remove the
''' reservation with dbo.shop_OrderReserveRemove. DoReserve returns True only when a button closes
''' the dialog with OK.
''' </summary>
Public Class frmOrderReserve
    ''' <summary>
    ''' Set by DoReserve before LoadItems runs, and read by both button handlers, so it must be
    ''' assigned before the dialog is shown.
    ''' </summary>
    Private c_ord As Order

    Public Function DoReserve(ByVal ord As Order) As Boolean
        If ord.IsNew Then Return False

        ' Orders where both Client and Getter equal 100000 are refused with a warning asking to
        ' register the client.
        If ord.Client = 100000 And ord.Getter = 100000 Then
            lordetra.ui.UI.Warning("Резервирование на розничного клиента не возможно. Зарегистрируйте клиента, чтобы иметь возможность связаться с ним при необходимости.", Nothing)
            Return False
        End If

        If ord.IsDeleted Then
            lordetra.ui.UI.Warning("Резервирование для аннулированных реализаций не доступно", Nothing)
            Return False
        End If

        c_ord = ord
        LoadItems()
        ' The dialog opens even with no rows when the order already has a Reserved value, so that
        ' the reservation can still be removed.
        If grdItems.DataRows.Count = 0 And ord.Reserved = Nothing Then
            lordetra.ui.UI.Warning("Нет элементов доступных для процедуры резервирования", Nothing)
            Return False
        End If

        ' DialogResult becomes OK only in the two button handlers, so closing the form any other
        ' way returns False.
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function
    Private Sub LoadItems()
        Dim ordDev As Devision = New Devision(c_ord.Devision)
        Dim ordWarehouse As Warehouse = New Warehouse(ordDev.Warehouse, Nothing)
        Dim whCollection As Generic.Dictionary(Of Integer, Warehouse) = Warehouse.GetWarehousesCollection

        ' The order ID is appended directly to the command text, and each row the reader returns
        ' becomes one grid row.
        Dim sw As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec dbo.shop_OrderReserve " & c_ord.ID, False, Nothing)
        Dim isReserved As Boolean = c_ord.IsReserved
        Dim canReserve As Boolean = True
        Dim dr As Xceed.Grid.DataRow

        Try
        While sw.Read
            dr = grdItems.DataRows.AddNew

            dr.Cells("itmReserveStatus").Value = My.Resources.bullet_valid_cent
            If sw("tvCurrentReserved") > 0.0 Then
                'дальнейшая резервная логика не требуется
                isReserved = True
                itmReserveStatus.Visible = False
            Else
                'проверяем, где находится товар
                Dim oreDev As Devision = DevisionModule.Devisions.Item(CStr(sw("oreDevision")))
                If oreDev.ID = ordDev.ID Then
                    '1. товар на нашем отделе
                    dr.Cells("itmDost").Value = "Не требуется"

                    ' A null own-stock value counts as 0. For example, tvMyEnd null, oreCount 2
                    ' and tvLocked True blocks reserving for the whole order.
                    If DatabaseServices.IsNull(sw("tvMyEnd"), 0) < sw("oreCount") And sw("tvLocked") = True Then
                        canReserve = False

                        With dr.Cells("itmReserveStatus")
                            .Value = My.Resources.bullet_delete
                            .ErrorDescription = "Необходимо зарезервировать количество больше наличия, но " & vbCrLf & _
                                                "нет возможности организовать поставку, т.к. позиция заблокирована."
                        End With
                    End If
                Else
                    ' Same warehouse but a different division: delivery depends only on whether
                    ' that warehouse keeps isolated stock balances.
                    If oreDev.Warehouse = ordDev.Warehouse Then
                        '2. товар в нашем складе но на другом отделе
                        Dim oreWarehouse As Warehouse = whCollection.Item(CStr(oreDev.Warehouse))
                        If oreWarehouse.IsolatedEnds Then
                            'есть изолированные остатки, в наличии на другом участке, будет требоваться доставка
                            dr.Cells("itmDost").Value = "Соседний отдел"
                        Else
                            'остатки не изолированы
                            dr.Cells("itmDost").Value = "Не требуется"
                        End If
                    Else
                        '3. товар в другом складе, требуется доставка
                        With dr.Cells("itmDost")
                            .Value = "Необходима"
                            .BackColor = Color.Khaki
                        End With
                    End If
                End If
            End If

            ' The division cell shows "Мой" for our own division. Otherwise it shows the division
            ' name, prefixed by the warehouse name when the reserve is in another warehouse whose
            ' name differs.
            If Not sw("otdID") = ordDev.ID Then
                'резерв в другом отделе, обычно на предыдущих дейтсвиях перемщения
                If Not sw("whID") = ordWarehouse.ID Then
                    'резерв в другом складе, используется обычно для межскладских планов
                    If sw("whName") <> sw("otdName") Then
                        dr.Cells("itmDevision").Value = CStr(sw("whName") & " / " & sw("otdName"))
                    Else
                        dr.Cells("itmDevision").Value = CStr(sw("otdName"))
                    End If
                Else
                    'резерв в нашем складе, но не в нашем отделе
                    dr.Cells("itmDevision").Value = CStr(sw("otdName"))
                End If
            Else
                dr.Cells("itmDevision").Value = "Мой"
            End If

            ' A queued move overrides the delivery text set above, and a discarded move replaces
            ' it with the discard reason.
            If Not IsDBNull(sw("queueID")) Then
                'есть действие по перемещению товара
                dr.Cells("itmDost").Value = "В процессе"

                If Not IsDBNull(sw("queueDiscarded")) Then
                    'действие с перемещением было аннулированно
                    With dr.Cells("itmDost")
                        .Value = "Аннулировано: " & sw("queueDiscardReason")
                        .BackColor = Color.Khaki
                    End With
                End If

                dr.Cells("itmStatus").Value = CStr(sw("qstTitle"))
                dr.Cells("itmStatusDate").Value = CDate(sw("queueStatusDate"))
                dr.Cells("itmComment").Value = CStr(sw("queueStatusEx"))
                If Not IsDBNull(sw("qstAuthor")) Then
                    dr.Cells("itmAuthor").Value = CStr(sw("qstAuthor"))
                End If
            End If

            dr.Cells("itmCode").Value = CInt(sw("oreCode"))
            dr.Cells("itmName").Value = CStr(sw("tvName"))
            dr.Cells("itmCount").Value = CDbl(sw("oreCount"))

            ' Quantity cells are filled only for positive values, so zero or negative source
            ' values leave the cell empty.
            If sw("tvReserved") > 0 Then dr.Cells("itmReserve").Value = CDbl(sw("tvReserved"))
            If sw("tvTransit") > 0 Then dr.Cells("itmTransit").Value = CDbl(sw("tvTransit"))
            If sw("tvEnd") > 0 Then dr.Cells("itmEnd").Value = CDbl(sw("tvEnd"))
            If sw("tvMyEnd") > 0 Then dr.Cells("itmMyEnd").Value = CDbl(sw("tvMyEnd"))

            ' Empty cells are Nothing and act as 0 here. For example, End 10, Transit 2 and
            ' Reserve 3 give free 5.
            Dim free As Double = dr.Cells("itmEnd").Value - dr.Cells("itmTransit").Value - dr.Cells("itmReserve").Value
            ' When free is zero or negative, the cell stays empty, and the line is flagged as short.
            If free > 0 Then dr.Cells("imFree").Value = free
            ' With free 5 and oreCount 6, the cell turns khaki and reserving is disabled for the
            ' whole order.
            If Not isReserved And free < sw("oreCount") Then
                dr.Cells("imFree").BackColor = Color.Khaki
                canReserve = False
                With dr.Cells("itmReserveStatus")
                    .Value = My.Resources.bullet_delete
                    .ErrorDescription = "На удаленном складе нет необходимого свободного количества"
                End With
            End If

            dr.EndEdit()
            dr = Nothing
        End While
        Finally
            ' Closes the reader even if filling a row throws.
            sw.Close()
        End Try

        ' Only one of the two buttons is enabled at a time, or neither when the order is
        ' unreserved and some row set canReserve to False.
        If isReserved Then
            btnReserve.Enabled = False
            btnUnReserve.Enabled = True
        Else
            If canReserve Then
                btnReserve.Enabled = True
            Else
                btnReserve.Enabled = False
            End If

            btnUnReserve.Enabled = False
        End If
    End Sub

    Private Sub btnReserve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReserve.Click
        ' When the check returns 5 or more and the user's right is "min", the user is asked for
        ' the "any" right; for 4 the check is skipped.
        Dim daysSumm As Integer = Program.Session.ExecuteScalar(String.Format("exec dbo.order_reservecheck {0}", c_ord.ID), False, Nothing)
        If daysSumm >= 5 And soldaro.pos.Rights.GetRight("order_reserve") = "min" Then
            If soldaro.pos.Rights.GetRight("order_reserve", New String() {"any"}, _
                               "Резервание товара более чем на 5 дней по реализации №" & c_ord.ID & " на сумму " & c_ord.GetSumm) <> "any" Then
                lordetra.ui.UI.Error("Нет доступа на резервирование реализации более чем на 5 календарный дней.", Nothing)
                Return
            End If
        End If

        Dim frmSel As New frmRequestMode
        ' frmRequestMode.DoReserve performs the reservation, and this dialog closes with OK only
        ' when it returns True.
        If frmSel.DoReserve(c_ord) Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub btnUnReserve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnReserve.Click
        Program.Session.Execute("exec dbo.shop_OrderReserveRemove " & c_ord.ID, False, Nothing)
        ' Success is judged by the session's LastException; on failure the error is shown and the
        ' dialog stays open.
        If Program.Session.LastException Is Nothing Then
            DialogResult = DialogResult.OK
            Close()
        Else
            lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub
End Class
