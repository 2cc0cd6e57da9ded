''' <summary>
''' Discount kind 5: its sum is a per-unit tag price stored on the discount times the linked order
''' entry's count, mirrored as a negative money movement linked by the discount's GUID. The
''' constructor hooks global order accept and unaccept events. Accepting queues SQL to insert one
''' movement per discount of this kind, and unaccepting queues deletes by that link. UpdateDiscount
''' recalculates and saves the sum, then, if the base update succeeds, sets any existing linked
''' movement to the negated sum. New discounts are created through a form, and editing always
''' returns False.
''' </summary>
Public Class DiscountTypeDamaged
    Inherits DiscountType

    Public Sub New()
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf UnCompleteAccept
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf CompleteAccept
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 5
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Уценка"
        End Get
    End Property

    Public Overrides Function UpdateDiscount(order As Order, discount As OrderDiscounts) As Boolean

        ' If the entry is no longer in the order, the discount is set to zero instead of being
        ' removed.
        If order.Items.Contains(CStr(discount.Entry)) Then
            Dim tagPrice As Double = CDbl(discount.GetEx("tagprice", "0"))
            Dim entry As OrderEntry = DirectCast(order.Items(CStr(discount.Entry)), OrderEntry)
            ' Tag price 0.125 with count 3 gives 0.375, which rounds away from zero to 0.38.
            Dim sum As Double = Math.Round(tagPrice * entry.Count, 2, MidpointRounding.AwayFromZero)
            ' The save happens only when the sum actually changes, so unchanged discounts cause no
            ' write.
            If discount.Sum <> sum Then
                With discount
                    .Sum = sum
                    If Not .Save(Nothing) Then
                        Throw New Exception("Не удалось обновить скидку из-за ошибки", Program.Session.LastException)
                    End If
                End With
            End If
        ElseIf discount.Sum <> 0 Then
            With discount
                .Sum = 0
                If Not .Save(Nothing) Then
                    Throw New Exception("Не удалось обнулить скидку из-за ошибки", Program.Session.LastException)
                End If
            End With
        End If

        ' The linked movement is adjusted only after the base update succeeds, and the result of
        ' this method is the base result.
        If MyBase.UpdateDiscount(order, discount) Then
            Dim d As MoneyIO = MoneyIO.GetByLink(discount.GUID)
            If d IsNot Nothing Then
                ' The movement carries the opposite sign, so a discount of 0.38 keeps a movement
                ' of -0.38.
                If d.Sum <> -discount.Sum Then
                    With d
                        .Sum = -discount.Sum
                        If Not .Save(Nothing) Then Throw New Exception("Не удалось сохранить изменения в связанной проводке по инвентаризационному договору")
                    End With
                End If
            End If
            Return True
        Else
            Return False
        End If

    End Function

    Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
        With New frmDiscountTypeDamaged
            Return .CreateDiscount(order)
        End With
    End Function

    Public Overrides Function Edit(od As OrderDiscounts) As Boolean
        Return False
    End Function

    Private Sub UnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        'удаляем проводки
        For Each d As OrderDiscounts In e.order.Discounts
            If d.Type = ID Then
                ' The delete is only added to the event's SQL list, so it runs with the rest of
                ' that batch.
                e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & d.GUID.ToString & "'")
            End If
        Next
    End Sub

    Private Sub CompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' The division is looked up once per order and supplies the contract number from its
        ' "inventarisations" extra, or 0 if that is absent.
        Dim dev As Devision = Devisions(e.order.Devision)
        For Each d As OrderDiscounts In e.order.Discounts
            If d.Type = ID Then
                Dim io As New MoneyIO(0, Nothing)
                With io
                    .Link = d.GUID
                    .Contract = CInt(dev.GetEx("inventarisations", "0"))
                    .Date = e.order.Date
                    .Description = "Уценка товара (реализация №" & e.order.ID & ")"
                    .IsInput = True
                    .PayDate = .Date
                    .Devision = e.order.Devision
                    .IsManual = False
                    .State = MoneyIO.States.Executed
                    .Type = 0
                    .Sum = -d.Sum
                    ' SaveSQL is queued rather than saved, so the insert runs together with the
                    ' order's acceptance statements.
                    e.sqls.Add(.SaveSQL)
                End With
            End If
        Next
    End Sub

End Class
