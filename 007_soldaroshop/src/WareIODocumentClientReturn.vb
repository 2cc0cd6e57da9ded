' Реализация / Возврат от покупателя
Public Class WareIODocumentClientReturn
    Inherits soldaro.shop.WareIODocument
    ''' <summary>
    ''' Builds an unsaved document with id 0 and Type set to this class's ID, then hands it to Open.
    ''' Open shows an error instead of a form for any document whose IsNew is set, so returns cannot
    ''' be started empty from here.
    ''' </summary>
    Public Overrides Sub CreateNew()
        Dim doc As New WareDocument(0, Nothing) With {.Type = ID}
        Open(doc)
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            ' The handlers below check the document against WareDocument.Types.ClientReturn, not
            ' against this value, so both must stay in agreement.
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат товара от покупателя"
        End Get
    End Property

    Public Overrides ReadOnly Property SmallImage As Image
        Get
            Return My.Resources.arrow_undo
        End Get
    End Property

    ''' <summary>
    ''' Only an existing document opens its form, as an MDI child of the POS primary window. A new
    ''' document gets the error that returns must be formed from sale documents.
    ''' </summary>
    Public Overrides Sub Open(doc As WareDocument)
        If doc.IsNew Then
            taa.ui.UI.Error("Возврат от покупателя необходимо формировать из документов реализации", Nothing)
            Return
        End If
        With New frmWareIODocumentClientReturn
            .Open(doc)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Searches the order's Items one by one by entry ID and returns Nothing when no entry matches.
    ''' All three callers call FillItems on the order before searching.
    ''' </summary>
    Private Function GetOrderItem(c_order As Order, id As Integer) As OrderEntry
        For Each e As OrderEntry In c_order.Items
            If e.ID = id Then Return e
        Next
        Return Nothing
    End Function

    Sub New()
        ' Each constructed instance adds its own subscriptions to these global events. Two
        ' instances would run every check and every SQL addition twice.
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf _WareDocumentBeforeComplete
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf _shop_WareDocumentCompleteAccept
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete,
            Sub(ByRef e As GlobalEvents.WareDocumentEventArgs)
                If e.document.Type <> WareDocument.Types.ClientReturn Then Return
                ' The "returnorder" extra field holds the ID of the source sale the return was
                ' formed from.
                Dim cOrder As Order = New Order(CInt(e.document.GetEx("returnorder", "")), Nothing)
                ' An order that loads with ID 0 is treated as a deleted source sale. Un-completion
                ' is then cancelled, with the stored reference quoted in the message.
                If cOrder.ID = 0 Then
                    e.cancel = True
                    e.exceptions.Add(New System.Exception("Связанный документ-реализация " & e.document.GetEx("returnorder", "") & " удален "))
                    Return
                End If
                ' A locked sale blocks the operation unless it is included in another order
                ' (IncludedIn > 0).
                If cOrder.Locked And Not cOrder.IncludedIn > 0 Then
                    e.cancel = True
                    e.exceptions.Add(New System.Exception("Исходная реализация №" & cOrder.ID & " отписана. Верните документы отгрузки для проведения возврата."))
                End If
            End Sub
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf _WareDocumentCompleteUnAccept
    End Sub

    ''' <summary>
    ''' Completion is cancelled unless the source sale is completed, is not locked outside an
    ''' inclusion, and every linked line fits within the sale quantity still returnable.
    ''' </summary>
    Private Sub _WareDocumentBeforeComplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        If e.document.Type <> WareDocument.Types.ClientReturn Then Return
        Dim cOrder As Order = New Order(CInt(e.document.GetEx("returnorder", "")), Nothing)
        If Not cOrder.Completed Then
            e.cancel = True
            e.exceptions.Add(New System.Exception("Исходная реализация №" & cOrder.ID & " не проведена."))
            Return
        End If

        If cOrder.Locked And Not cOrder.IncludedIn > 0 Then
            e.cancel = True
            e.exceptions.Add(New System.Exception("Исходная реализация №" & cOrder.ID & " отписана. Верните документы отгрузки для проведения возврата."))
            Return
        End If

        cOrder.FillItems()
        For Each it As WareDocumentsEntry In e.document.Items
            ' "returnid" links a return line to an OrderEntry of the source sale; lines with 0 are
            ' not checked.
            Dim returnID As Integer = CInt(it.ExGet("returnid", 0))
            If returnID > 0 Then
                'Проверим привышение суммы возврата (с учетом текущей корректировки)
                Dim oreItem As OrderEntry = GetOrderItem(cOrder, returnID)
                If oreItem Is Nothing Then
                    e.cancel = True
                    e.exceptions.Add(New System.Exception("Не найдена запись по ссылке: " & returnID))
                    Return
                End If
                ' The stored procedure returns, for that sale entry, the quantity in the document
                ' ("indoc") and the quantity already returned ("returned").
                Dim r As services.SessionReader = Program.Session.ExecuteReader("exec shop_wio_clientreturnentry " & returnID, False, Nothing)
                If r.Read() Then
                    ' "returnoffset" adds back what this document itself already subtracted.
                    ' Example: indoc 10, returned 6 including this document's earlier 2, count 5
                    ' gives 10 + 2 - 6 = 6, which is at least 5, so it passes; a count of 7 fails.
                    ' After a failure the loop goes on, so further lines can add more exceptions.
                    If r("indoc") + CDbl(it.ExGet("returnoffset", 0)) - r("returned") < it.Count Then
                        r.Close()
                        e.cancel = True
                        e.exceptions.Add(New System.Exception("Объем возвратов по товару превысел количество в документе"))
                    End If
                End If
                r.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' After acceptance, each linked sale entry's count is reduced by the returned quantity, and
    ''' the order totals are queued for recalculation.
    ''' </summary>
    Private Sub _shop_WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type <> WareDocument.Types.ClientReturn Then Return
        'Пересчитаем суммы в заказах возврата в исходном заказе
        Dim o As Order = New Order(CInt(e.document.GetEx("returnorder", "")), Nothing)
        o.FillItems()
        Dim SQL As String = ""
        For Each it As WareDocumentsEntry In e.document.Items
            Dim returnID As Integer = CInt(it.ExGet("returnid", 0))
            If returnID > 0 Then
                Dim OrderItem As OrderEntry = GetOrderItem(o, returnID)
                Dim upd As New services.SQL.classSQLCollection
                With upd
                    .Clear()
                    ' Example: sale entry count 10 and return count 3 give oreCount 7, rounded to
                    ' two decimals away from zero.
                    .Add("[oreCount]", System.Math.Round(OrderItem.Count - it.Count, 2, MidpointRounding.AwayFromZero), False)
                End With
                ' The subtracted amount is stored on the line, so un-acceptance can restore it and
                ' the pre-completion check can add it back.
                it.ExSet("returnoffset", it.Count)
                e.document.OnChangeItem(it)
                SQL = SQL & If(SQL = "", "", vbNewLine) & "update [dbo].[OrderEntry] " & upd.UpdateData & " where [oreID] = " & returnID

            End If
        Next
        If SQL = "" Then Return
        ' The entry updates run with all OrderEntry triggers disabled, then the triggers are
        ' re-enabled and ordSumm is recomputed. The batch is appended to e.sql rather than
        ' executed here.
        SQL = "alter table [dbo].[OrderEntry] disable trigger all " & vbNewLine & SQL & vbNewLine & "alter table [dbo].[OrderEntry] enable trigger all " & vbNewLine &
            "update [dbo].[Orders] set [ordSumm] = dbo.shop_getordersumm(ordID) where ordID = " & o.ID
        e.sql.Add(SQL)

        ' When the sale is included in another order, that order's included sum is recomputed as
        ' well.
        If o.IncludedIn > 0 Then e.sql.Add("update [dbo].[Orders] set [ordIncludedSumm] = dbo.shop_getincludedsumm(" & o.IncludedIn & ") where ordID = " & o.IncludedIn)
    End Sub


    'Обработка изменений объемов возвратов
    Private Sub _WareDocumentCompleteUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type <> WareDocument.Types.ClientReturn Then Return
        Dim o As Order = New Order(CInt(e.document.GetEx("returnorder", "")), Nothing)
        ' For a locked sale outside an inclusion, nothing is restored and the offsets stay set.
        ' The before-uncomplete handler already cancels in that case.
        If o.Locked And Not o.IncludedIn > 0 Then Return
        o.FillItems()
        Dim SQL As String = ""
        For Each it As WareDocumentsEntry In e.document.Items
            Dim returnID As Integer = CInt(it.ExGet("returnid", 0))
            Dim offset As Double = CDbl(it.ExGet("returnoffset", 0))
            ' Only lines that actually subtracted something are restored. Example: current count 7
            ' plus offset 3 gives oreCount 10.
            If returnID > 0 And offset > 0 Then
                Dim ordItem As OrderEntry = GetOrderItem(o, returnID)
                ' A broken link throws here instead of being added to e.exceptions like the other
                ' checks.
                If ordItem Is Nothing Then Throw New System.Exception("Позиция реализации, на которую ссылается возврат удалена из реализации. Нарушена ссылка.")
                Dim upd As New services.SQL.classSQLCollection
                With upd
                    .Clear()
                    .Add("[oreCount]", System.Math.Round(ordItem.Count + offset, 2, MidpointRounding.AwayFromZero), False)
                End With
                ' Clearing the offset keeps repeated accept and unaccept cycles balanced.
                it.ExSet("returnoffset", 0)
                e.document.OnChangeItem(it)
                SQL = SQL & If(SQL = "", "", vbNewLine) & "update [dbo].[OrderEntry] " & upd.UpdateData & " where [oreID] = " & returnID

            End If
        Next
        If SQL = "" Then Return
        SQL = "alter table [dbo].[OrderEntry] disable trigger all " & vbNewLine & SQL & vbNewLine & "alter table [dbo].[OrderEntry] enable trigger all " & vbNewLine &
            "update [dbo].[Orders] set [ordSumm] = dbo.shop_getordersumm(ordID) where ordID = " & o.ID
        e.sql.Add(SQL)

        If o.IncludedIn > 0 Then e.sql.Add("update [dbo].[Orders] set [ordIncludedSumm] = dbo.shop_getincludedsumm(" & o.IncludedIn & ") where ordID = " & o.IncludedIn)
    End Sub

End Class
