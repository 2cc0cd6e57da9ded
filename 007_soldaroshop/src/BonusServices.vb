' Turns order completion and its reversal, and acceptance and unacceptance of return documents,
' into bonus card ledger rows. InitBonusService adds one handler to each of four GlobalEvents
' events; each further call adds them again. Every handler builds pos.CardsIO records and appends
' their SaveSQL to the event's SQL list instead of writing anything itself. Accruals are summed
' from Count × Bonuses over order lines. Spent points come from discount entries of type 2 on the
' order, or from bonus-type discounts on returned lines, and are booked per paying card. Each undo
' handler writes the opposite-signed rows as inactive.
Imports soldaro.pos

Module BonusServices
    ''' <summary>
    ''' Lines whose Code is in this list earn no accrual when an order is completed or uncompleted.
    ''' </summary>
    Public ReadOnly Property BonusSkip As Integer() = {500001}

    ''' <summary>
    ''' Per-card total of points spent, collected before ledger rows are built.
    ''' </summary>
    Private Class CardData
        Public Card As Cards
        Public Sum As Double = 0
    End Class

    Public Sub InitBonusService()
        AddHandler GlobalEvents.OrderCompleteAccept, New GlobalEvents.OrderCompleteAcceptEventHandler(
            Sub(ByRef e)
                ' Supplies the Devision written on each ledger row.
                Dim d As Devision = DevisionModule.Devisions(e.order.Devision)

                'Начислим бонусы
                If e.order.Card > 0 Then
                    ' Double: fractional points per unit are kept, e.g. 10 + 2.5 gives 12.5.
                    Dim SumBonuses As Double = 0
                    Dim oe As OrderEntry
                    For Each oe In e.order.Items
                        If Not BonusSkip.Contains(oe.Code) Then
                            ' For example, 3 units with Bonuses 2.5 add 7.5.
                            SumBonuses += (oe.Count * oe.Bonuses)
                        End If
                    Next
                    ' A zero or negative total writes no accrual row.
                    If SumBonuses > 0 Then
                        With New pos.CardsIO
                            .Link = e.order.GUID
                            .Card = e.order.Card
                            .Description = "Заказ №" & e.order.ID & " от " & e.order.Date.ToShortDateString
                            .Devision = d.ID
                            .Sum = SumBonuses
                            ' FirstComplete equal to the default date means a first completion,
                            ' which activates tomorrow. A repeat completion uses the day after the
                            ' first completion, so the date does not move.
                            If e.order.FirstComplete = Nothing Then
                                .Activate = Today.AddDays(1)
                            Else
                                .Activate = e.order.FirstComplete.AddDays(1) 'за 2 дня до
                            End If
                            ' The row is only queued here; whoever raised the event runs e.sqls.
                            e.sqls.Add(.SaveSQL)
                        End With
                    End If
                End If

                'проверим, если были списывания баллами
                Dim c As New Collection
                Dim cd As CardData
                ' Entries are grouped by their Link. The card for a group is loaded once, from the
                ' Link of the entry's parent discount.
                For Each dt In e.order.GetDiscountsEntrysByType(2)
                    Dim key As String = dt.Link.ToString
                    If Not c.Contains(key) Then
                        cd = New CardData With {.Card = New Cards(e.order.GetDiscount(dt.Parent).Link)}
                        c.Add(cd, key)
                    End If
                    ' Collection.Item returns Object, so the same CardData instance is fetched
                    ' back and updated in place.
                    cd = c.Item(key)
                    Dim ei As OrderEntry = CType(e.order.Items.Item(dt.Entry), OrderEntry)
                    ' The per-unit discount times the line count is rounded per entry; 1.333 × 3 =
                    ' 3.999 adds 4.00.
                    cd.Sum += Math.Round(dt.Sum * ei.Count, 2)
                Next
                For Each v As CardData In c
                    ' Spending is booked as a negative, active row dated at the first completion,
                    ' or today on a first completion.
                    If v.Sum <> 0 Then
                        With New pos.CardsIO
                            .Link = e.order.GUID
                            .Card = v.Card.ID
                            .Description = "Списание использованных баллов по заказу №" & e.order.ID & " от " & e.order.Date.ToShortDateString
                            .Devision = d.ID
                            .Sum = -v.Sum
                            .Active = True
                            If e.order.FirstComplete = Nothing Then
                                .Activate = Today
                            Else
                                .Activate = e.order.FirstComplete
                            End If
                            e.sqls.Add(.SaveSQL)
                        End With
                    End If
                Next
            End Sub)
        AddHandler GlobalEvents.OrderUnCompleteAccept, New GlobalEvents.OrderUnCompleteAcceptEventHandler(
            Sub(ByRef e)
                Dim d As Devision = DevisionModule.Devisions(e.order.Devision)

                'проверим, если были списывания баллами
                Dim c As New Collection
                Dim cd As CardData
                For Each dt In e.order.GetDiscountsEntrysByType(2)
                    Dim key As String = dt.Link.ToString
                    If Not c.Contains(key) Then
                        cd = New CardData With {.Card = New Cards(e.order.GetDiscount(dt.Parent).Link)}
                        c.Add(cd, key)
                    End If
                    cd = c.Item(key)
                    Dim ei As OrderEntry = CType(e.order.Items.Item(dt.Entry), OrderEntry)
                    cd.Sum += Math.Round(dt.Sum * ei.Count, 2)
                Next
                ' Mirrors the completion handler: each card gets back what it spent as a positive
                ' row, written inactive.
                For Each v As CardData In c
                    If v.Sum <> 0 Then
                        With New pos.CardsIO
                            .Link = e.order.GUID
                            .Card = v.Card.ID
                            .Description = "Возврат использованных баллов по заказу №" & e.order.ID & " от " & e.order.Date.ToShortDateString
                            .Devision = d.ID
                            .Sum = v.Sum
                            .Active = False
                            If e.order.FirstComplete = Nothing Then
                                .Activate = Today
                            Else
                                .Activate = e.order.FirstComplete
                            End If
                            e.sqls.Add(.SaveSQL)
                        End With
                    End If
                Next

                'Начислим бонусы
                If e.order.Card > 0 Then
                    ' Marks every stored row carrying this order's GUID as inactive, including the
                    ' earlier accrual and spending rows. It is appended after the refund rows
                    ' queued above.
                    e.sqls.Add("update [dbo].[CardsIO] set [cardioActive] = 0 where [cardioLink] = '" & e.order.GUID.ToString & "'")
                    Dim SumBonuses As Double = 0
                    Dim oe As OrderEntry
                    For Each oe In e.order.Items
                        If Not BonusSkip.Contains(oe.Code) Then
                            SumBonuses += (oe.Count * oe.Bonuses)
                        End If
                    Next
                    If SumBonuses > 0 Then
                        With New pos.CardsIO
                            .Link = e.order.GUID
                            .Card = e.order.Card
                            .Description = "Отмена заказа №" & e.order.ID & " от " & e.order.Date.ToShortDateString
                            .Devision = d.ID
                            ' Uses the lines' current Bonuses, so the cancellation equals the
                            ' accrual only if Count and Bonuses have not changed since completion.
                            .Sum = -SumBonuses
                            .Active = False
                            If e.order.FirstComplete = Nothing Then
                                .Activate = Today.AddDays(1)
                            Else
                                .Activate = e.order.FirstComplete.AddDays(1) 'за 1 день до
                            End If
                            e.sqls.Add(.SaveSQL)
                        End With
                    End If
                End If


            End Sub)
        AddHandler GlobalEvents.WareDocumentCompleteAccept, New GlobalEvents.WareDocumentCompleteAcceptEventHandler(
            Sub(ByRef e)
                'Проводка для возвратного накладного только
                If {4, 44}.Contains(e.document.Type) Then
                    ' Loads the original order by the id kept in the document's "returnorder"
                    ' extra. Items and discounts must be filled before the lookups below.
                    Dim ro As New Order(e.document.GetEx("returnorder", ""))
                    ro.FillItems()
                    ro.FillDiscounts()
                    Dim sumbonuses As Double = 0
                    For Each we As WareDocumentsEntry In e.document.Items
                        Dim ex As String = we.ExGet("returnid")
                        ' Document lines whose "returnid" is not an item of that order are skipped
                        ' entirely.
                        If ro.Items.Contains(ex) Then
                            Dim oe As OrderEntry = CType(ro.Items.Item(ex), OrderEntry)
                            ' Accrued points for the returned quantity only; Bonuses 2.5 with 2
                            ' returned adds 5.
                            sumbonuses += Math.Round(oe.Bonuses * we.Count, 2, MidpointRounding.AwayFromZero)
                            For Each dt As OrderDiscountsEntrys In oe.Discounts
                                Dim od As OrderDiscounts = ro.GetDiscount(dt.Parent)
                                ' Only bonus-type discounts refund points. Each one adds a
                                ' separate row for this document line, tied to it through
                                ' DirectLink.
                                If od.Type = OrderDiscounts.Types.Bonuses Then
                                    Dim c As New Cards(od.Link)
                                    With New pos.CardsIO
                                        .Link = e.document.GUID
                                        .Activate = ro.CompleteDate 'за 1 день до
                                        .Active = True
                                        .Card = c.ID
                                        .DirectLink = we.GUID
                                        .Description = "Отмена списания по заказу №" & ro.ID & " от " & ro.Date.ToShortDateString & " (рег. №" & e.document.ID & ") " & we.Name
                                        ' Descriptions over 250 characters become the first 249
                                        ' plus an ellipsis, 250 in total.
                                        If .Description.Length > 250 Then .Description = Mid(.Description, 1, 249) & ChrW(8230)
                                        ' Positive sum: the returned share of points spent goes
                                        ' back to the card that paid with them.
                                        .Sum = Math.Round(we.Count * dt.Sum, 2, MidpointRounding.AwayFromZero)
                                        e.sql.Add(.SaveSQL)
                                    End With
                                End If
                            Next
                        End If
                    Next

                    ' Takes back the points accrued on the returned quantities from the order's
                    ' own card, one day after completion.
                    If ro.Card > 0 Then
                        With New CardsIO
                            .Link = e.document.GUID
                            .Activate = ro.CompleteDate.AddDays(1) 'за 2 дня до
                            .Active = True
                            .Card = ro.Card
                            .DirectLink = Nothing
                            .Description = "Возврат начисленных баллов по заказу №" & ro.ID & " от " & ro.Date.ToShortDateString & " (рег. №" & e.document.ID & ")"
                            If .Description.Length > 250 Then .Description = Mid(.Description, 1, 249) & ChrW(8230)
                            .Sum = -sumbonuses
                            e.sql.Add(.SaveSQL)
                        End With
                    End If

                End If
            End Sub)
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, New GlobalEvents.WareDocumentCompleteUnAcceptEventHandler(
            Sub(ByRef e)
                'Проводка для возвратного накладного только
                If {4, 44}.Contains(e.document.Type) Then
                    ' Deactivates only the still-active rows this document created, before the
                    ' inactive mirror rows are queued.
                    e.sql.Add("update [dbo].[CardsIO] set [cardioActive] = 0 where [cardioLink] = '" & e.document.GUID.ToString & "' and [cardioActive] = 1")

                    Dim ro As New Order(e.document.GetEx("returnorder", ""))
                    ro.FillItems()
                    ro.FillDiscounts()
                    Dim SumBonuses As Double = 0
                    For Each we As WareDocumentsEntry In e.document.Items
                        Dim ex As String = we.ExGet("returnid")
                        If ro.Items.Contains(ex) Then
                            Dim oe As OrderEntry = CType(ro.Items.Item(ex), OrderEntry)
                            SumBonuses += Math.Round(oe.Bonuses * we.Count, 2, MidpointRounding.AwayFromZero)
                            For Each dt As OrderDiscountsEntrys In oe.Discounts
                                Dim od As OrderDiscounts = ro.GetDiscount(dt.Parent)
                                If od.Type = OrderDiscounts.Types.Bonuses Then
                                    Dim c As New Cards(od.Link)
                                    With New pos.CardsIO
                                        .Link = e.document.GUID
                                        If ro.FirstComplete = Nothing Then
                                            .Activate = Today.AddDays(1)
                                        Else
                                            .Activate = ro.FirstComplete.AddDays(1) 'за 1 день до
                                        End If
                                        .Card = c.ID
                                        .DirectLink = we.GUID
                                        .Description = "Отмена возврата списания по заказу №" & ro.ID & " от " & ro.Date.ToShortDateString & " (рег. №" & e.document.ID & ") " & we.Name
                                        If .Description.Length > 250 Then .Description = Mid(.Description, 1, 249) & ChrW(8230)
                                        ' Negative mirror of the refund row above, written
                                        ' inactive.
                                        .Sum = -Math.Round(we.Count * dt.Sum, 2, MidpointRounding.AwayFromZero)
                                        .Active = False
                                        e.sql.Add(.SaveSQL)
                                    End With
                                End If
                            Next
                        End If
                    Next

                    If ro.Card > 0 Then
                        With New CardsIO
                            .Link = e.document.GUID
                            If ro.FirstComplete = Nothing Then
                                .Activate = Today.AddDays(1)
                            Else
                                .Activate = ro.FirstComplete.AddDays(1) 'за 2 дня до
                            End If
                            .Active = False
                            .Card = ro.Card
                            .DirectLink = Nothing
                            .Description = "Отмена возврата начисленных баллов по заказу №" & ro.ID & " от " & ro.Date.ToShortDateString & " (рег. №" & e.document.ID & ")"
                            If .Description.Length > 250 Then .Description = Mid(.Description, 1, 249) & ChrW(8230)
                            ' Positive mirror of the accrual take-back, written inactive.
                            .Sum = SumBonuses
                            e.sql.Add(.SaveSQL)
                        End With
                    End If

                End If
            End Sub)
    End Sub
End Module
