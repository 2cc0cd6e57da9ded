' Defines four discount types that plug into the shop's discount framework, each with a fixed ID
' and display name plus its own rules for when it applies and how it is created, edited and
' recalculated. DiscountTypePrePay also subscribes to order events in its constructor. It stops an
' order carrying it from being included in another order. It also cancels completion while the
' contract balance is below the order sum. The two salon types work on cars or on a specific item
' code, and DiscountTypeGarant keeps all behaviour from DiscountTypePerPosition apart from its ID
' and name.
Imports lordetra.ui

Public Class DiscountTypePrePay : Inherits DiscountType


    Public Sub New()
        ' Vetoes including an order in another one when the order already holds a discount of this
        ' type, adding an error that asks for it to be written off directly.
        AddHandler Order.OnInclude, Sub(e As Order.IncludeArgs)
                                        Dim contained As Boolean = False
                                        For Each d As OrderDiscounts In e.order.Discounts
                                            If d.Type = ID Then contained = True : Exit For
                                        Next
                                        If contained Then
                                            e.allow = False
                                            e.errors.Add(New Exception("По реализации предоставлена скидка за предоплату и она должна быть отписана напрямую без вложений"))
                                        End If
                                    End Sub
        ' Every constructed instance adds its own pair of subscriptions to these shared events.
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OnOrderCompleted
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 6
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Предоплата по счету"
        End Get
    End Property

    Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
        ' Creates a record with key 0 bound to the order and returns it only if Save succeeds,
        ' otherwise Nothing.
        Dim od As New OrderDiscounts(0, Nothing) With {.Type = ID, .Order = order.ID}
        If od.Save(Nothing) Then Return od
        Return Nothing
    End Function

    Public Overrides Function Applicable(order As Order) As Boolean
        Dim contract As New Contract(order.Contract, Nothing)

        ' Offered only for pmOffset contracts on orders not included elsewhere, and at most once
        ' per order.
        If contract.PayMode = Contract.PayModes.pmOffset And Not order.IsIncluded Then
            For Each od As OrderDiscounts In order.Discounts
                If od.Type = ID Then Return False
            Next
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sums the per-unit excess of DiscountedPrice over SalePrice times Count across items. For
    ''' example, 105.00 against 100.00 with Count 3 appends 5.00 per unit to the entry and adds
    ''' 15.00 to the total. Items not priced above SalePrice contribute nothing.
    ''' </summary>
    Public Overrides Function UpdateDiscount(order As Order, discount As OrderDiscounts) As Boolean
        Dim sumSum As Double = 0
        Dim c As New Contract(order.Contract, Nothing)
        If c.PayMode = Contract.PayModes.pmOffset Then
            For Each i As OrderEntry In order.Items
                If i.DiscountedPrice > i.SalePrice Then
                    Dim sum As Double = Math.Round(i.DiscountedPrice - i.SalePrice, 2, MidpointRounding.AwayFromZero)
                    sumSum += Math.Round(sum * i.Count, 2, MidpointRounding.AwayFromZero)
                    i.AppendDiscount(discount, sum)
                End If
            Next
            sumSum = Math.Round(sumSum, 2, MidpointRounding.AwayFromZero)
            ' Writes only when the rounded total changed and returns True without saving
            ' otherwise.
            If discount.Sum <> sumSum Then
                With discount
                    .Sum = sumSum
                    Return .Save(Nothing)
                End With
            End If
            Return True
        Else
            ' If the contract has left pmOffset, the discount is zeroed and saved rather than
            ' removed.
            discount.Sum = 0
            Return discount.Save(Nothing)
        End If

    End Function

    Public Overrides ReadOnly Property Priority As Double
        Get
            Return 50
        End Get
    End Property

    Public Overrides Function Edit(od As OrderDiscounts) As Boolean
        ' Editing is never offered for this type.
        Return False
    End Function

    Private Sub OnOrderCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        Dim contained As Boolean = False
        For Each d As OrderDiscounts In e.ord.Discounts
            If d.Type = ID Then contained = True : Exit For
        Next
        If contained Then
            ' Reads the contract's current balance and compares it to the order sum. For example,
            ' a balance of 800 against a sum of 1000 gives need = 200. Completion is then
            ' cancelled with a message asking to top up that amount.
            Dim bl As Double = CDbl(Session.ExecuteScalar("select [cubBalance] from [dbo].[shop_ContractBalanceCurrent] where [cubContract] = " & e.contract.ID, False, Nothing))
            Dim need As Double = e.ord.GetSumm
            If bl - need < 0 Then
                need = -(bl - need)
                e.cancel = True
                e.exceptions.Add(New Exception($"По реализации предоставлена скидка за предоплату. На момент проведения средства предоплаты должны быть на балансе договора. Необходимо учитывать, что просрочка оплаты по договору гасится в приоритетном порядке. Для проведения реализации необходимо пополнить баланс на сумму <b>{need:n}</b> руб."))
            End If
        End If
    End Sub
End Class

Public Class DiscountTypeSalonActions : Inherits DiscountTypePerPosition

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 7
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Акция автосалона"
        End Get
    End Property

    ''' <summary>
    ''' Applies only to orders on SalonExternal contracts.
    ''' </summary>
    Public Overrides Function Applicable(order As Order) As Boolean
        Dim contract As New Contract(order.Contract, Nothing)
        Return contract.Type = Contract.Types.SalonExternal
    End Function

    Public Overrides Function UpdateDiscount(order As Order, discount As OrderDiscounts) As Boolean
        Dim contract As New Contract(order.Contract, Nothing)
        If contract.Type = Contract.Types.SalonExternal Then
            ' Per-unit amount comes from the stored "discount" value, defaulting to "0". The entry
            ' is found by discount.Entry used as a string key, so 2500 × Count 2 gives Sum 5000.
            Dim discount2Pos As Double = CDbl(discount.GetEx("discount", "0"))
            Dim position As OrderEntry = CType(order.Items.Item(CStr(discount.Entry)), OrderEntry)
            Dim sum As Double = Math.Round(discount2Pos * position.Count, 2, MidpointRounding.AwayFromZero)
            If discount.Sum <> sum Then
                With discount
                    .Sum = sum
                    ' A failed save throws with Session.LastException as inner exception, whereas
                    ' the else branch returns the Save result.
                    If Not .Save(Nothing) Then Throw New Exception("Не удалось обновить скидку из-за ошибки", Session.LastException)
                End With
            End If
            ' Appended on every recalculation, whether or not Sum changed.
            position.AppendDiscount(discount, discount2Pos)
            Return True
        Else
            With discount
                .Sum = 0
                Return .Save(Nothing)
            End With
        End If
    End Function

    Public Overrides Function GetApplicableList(order As Order, discount As OrderDiscounts) As List(Of OrderEntry)
        Dim lst As New List(Of OrderEntry)
        For Each entry As OrderEntry In order.Items
            ' Only car-type entries can receive this discount.
            If entry.GoodData.Type = Good.Types.Car Then
                lst.Add(entry)
            End If
        Next
        Return lst
    End Function

End Class

''' <summary>
''' Only ID and name differ; applicability, creation and recalculation come from
''' DiscountTypePerPosition.
''' </summary>
Public Class DiscountTypeGarant : Inherits DiscountTypePerPosition

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 8
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Гарантия низкой цены"
        End Get
    End Property

End Class

Public Class DiscountTypeSalonPerAuto : Inherits DiscountType


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 9
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Персональная скидка на автомбиль"
        End Get
    End Property

    Public Overrides Function CreateDiscount(order As Order) As OrderDiscounts
        ' Creation is delegated to a form, whose result is returned unchanged.
        Dim frm As New frmDiscountTypeSalonPerAutoCreate
        Return frm.CreateDiscount(order)
    End Function

    Public Overrides Function Edit(od As OrderDiscounts) As Boolean
        UI.Error("Редактирование персональной скидки не доступно", Nothing)
        Return False
    End Function

    Public Overrides Function Applicable(order As Order) As Boolean
        For Each i As OrderEntry In order.Items
            ' Applies as soon as any entry carries item code 500003.
            If i.Code = 500003 Then Return True
        Next
        Return False
    End Function

    Public Overrides Function GetApplicableList(order As Order, discount As OrderDiscounts) As System.Collections.Generic.List(Of OrderEntry)
        ' Keeps the base entry list unchanged.
        Return MyBase.GetApplicableList(order, discount)
    End Function

End Class
