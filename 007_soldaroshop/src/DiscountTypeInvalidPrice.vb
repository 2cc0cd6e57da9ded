' Keeps a discount of type 3 tied to one order entry, sized by the gap between the entry's
' discounted price and the price stored in the discount's "tagprice" extra value. The discount is
' mirrored by MoneyIO records whose Link is the discount GUID and whose Sum is the negated
' discount sum. When the order-complete event is raised, the handlers queue SQL to create those
' records. When the un-complete event is raised, they queue SQL to delete them. UpdateDiscount
' keeps an existing record's sum in step whenever the discount is recalculated.
Option Strict On

Public Class DiscountTypeInvalidPrice
    Inherits DiscountType

#Region " Constructors "

    Public Sub New()
        ' Every instance subscribes to both shared events here, so each constructed instance adds
        ' its own pair of handlers.
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf order_ncompleteaccept
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf order_completeaccept
    End Sub

#End Region

#Region " Properties "

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Не верная цена на ценнике"
        End Get
    End Property


#End Region

#Region " Methods "

    '*******************************************************************
    '* Вернуть список товаров, на которые применяется скидка
    '*******************************************************************
    Public Overrides Function GetApplicableList(ByVal order As Order, ByVal discount As OrderDiscounts) As List(Of OrderEntry)
        Dim result As New List(Of OrderEntry)

        For Each entry As OrderEntry In order.Items

            ' Only the first entry whose ID equals discount.Entry is returned, so the list holds
            ' zero or one item.
            If entry.ID = discount.Entry Then
                result.Add(entry)
                Exit For
            End If

        Next

        Return result
    End Function

    '*******************************************************************
    '* Обновить скидки в заказе
    '*******************************************************************
    Public Overrides Function UpdateDiscount(ByVal order As Order, ByVal discount As OrderDiscounts) As Boolean
        ' Items is looked up by the entry ID as a string; if the entry has left the order, the
        ' discount is zeroed rather than deleted.
        If (order.Items.Contains(CStr(discount.Entry))) Then
            ' A missing "tagprice" falls back to "0", which makes the sum the full discounted
            ' price times the count.
            Dim oldprice As Double = CDbl(discount.GetEx("tagprice", "0"))
            Dim entry As OrderEntry = DirectCast(order.Items(CStr(discount.Entry)), OrderEntry)
            ' The unit difference is rounded before multiplying, then the product is rounded
            ' again. For example, DiscountedPrice 105.50, tagprice 100 and Count 3 give 5.50 × 3 =
            ' 16.50. When the tag price is the higher one, the sum comes out negative.
            Dim summ As Double = Math.Round((Math.Round(entry.DiscountedPrice - oldprice, 2, MidpointRounding.AwayFromZero)) * entry.Count, 2, MidpointRounding.AwayFromZero)

            ' Save runs only when the sum actually changed, avoiding a write on every
            ' recalculation.
            If discount.Sum <> summ Then
                With discount
                    .Sum = summ

                    If Not .Save Then
                        Throw New Exception("Не удалось обновить скидку из-за ошибки", Program.Session.LastException)
                    End If
                End With
            End If
        Else
            If discount.Sum <> 0 Then
                With discount
                    .Sum = 0

                    If Not .Save Then
                        Throw New Exception("Не удалось обнулить скидку из-за ошибки", Program.Session.LastException)
                    End If
                End With
            End If
        End If

        ' The linked MoneyIO is synced only after the base update reports success; otherwise False
        ' is returned without touching it.
        If MyBase.UpdateDiscount(order, discount) Then
            ' The lookup uses the same GUID that order_completeaccept puts in Link; GetByLink may
            ' return Nothing, in which case there is nothing to sync.
            Dim rm As MoneyIO = MoneyIO.GetByLink(discount.GUID)

            If Not rm Is Nothing Then
                If rm.Sum <> -discount.Sum Then
                    With rm
                        ' The sign is inverted, matching how order_completeaccept creates the
                        ' record.
                        .Sum = -discount.Sum

                        If Not .Save() Then
                            Throw New Exception("Не удалось сохранить изменения в связанной проводке по инвентаризационному договору")
                        End If
                    End With
                End If
            End If

            Return True
        End If

        Return False
    End Function

    '*******************************************************************
    '* Создания скидки на основе заказа
    '*******************************************************************
    Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
        Dim f As New frmDiscountTypeInvalidPrice
        Return f.CreateDiscount(order)
    End Function

    '*******************************************************************
    '* Редактировать скидку
    '*******************************************************************
    Public Overrides Function Edit(od As OrderDiscounts) As Boolean
        Return False
    End Function

#End Region

#Region " Priority "
    '*******************************************************************
    '* Приоритет скидки
    '*******************************************************************
    Public Overrides ReadOnly Property Priority() As Double
        Get
            Return 1000
        End Get

    End Property
#End Region

#Region " Handlers "
    '*******************************************************************
    '* Удалить проводки по несоответствию цены при отмене реализации
    '*******************************************************************
    Private Sub order_ncompleteaccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' Nothing is executed here; DELETE statements are appended to e.sqls for whoever raised
        ' the event, removing MoneyIO rows linked to each discount of this type.
        For Each d As OrderDiscounts In e.order.Discounts
            If d.Type = ID Then
                e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & d.GUID.ToString & "'")
            End If
        Next
    End Sub

    '*******************************************************************
    '* Создать проводки по несоответствию цены на товар с ценником
    '*******************************************************************
    Private Sub order_completeaccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' The order's division supplies the contract number through its "inventarisations" extra
        ' value, defaulting to "0".
        Dim d As Devision = DevisionModule.Devisions.Item(e.order.Devision)

        For Each di As OrderDiscounts In e.order.Discounts
            If di.Type = ID Then
                ' One MoneyIO is built per matching discount, executed and non-manual, dated and
                ' paid on the order date.
                Dim mio As New MoneyIO(0)

                With mio
                    .Link = di.GUID
                    .Contract = CInt(d.GetEx("inventarisations", "0"))
                    .Date = e.order.Date
                    .Description = "Несоответствие цены на товар с ценником (реализация №" & e.order.ID & ")"
                    .IsInput = True
                    .PayDate = .Date
                    .Devision = e.order.Devision
                    .IsManual = False
                    .State = MoneyIO.States.Executed
                    .Type = 0

                    .Sum = -di.Sum
                    ' Only the SQL is queued, so the record is written together with the other
                    ' statements the event caller collects.
                    e.sqls.Add(.SaveSQL)
                End With
            End If
        Next
    End Sub
#End Region

End Class
