' Gift-card discount type 12, built on the sum-based discount. CreateDiscount lets
' frmDiscountTypePresentCard fill in a new discount, and UpdateDiscount sets its sum from the card
' value stored on it. The constructor hooks order acceptance and un-acceptance. On acceptance,
' each referenced card is marked as redeemed against the order, with its save SQL queued, and the
' user is warned if the card total exceeds the order sum. On un-acceptance, those redemption marks
' are cleared.
Imports lordetra.ui

''' <summary>
''' Скидка по ПЦ
''' </summary>
Public Class DiscountTypePresentCard
    Inherits DiscountTypeSum

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 12
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Подарочная карта"
        End Get
    End Property

    Public Overrides Function Edit(ByVal od As OrderDiscounts) As Boolean
        Return False
    End Function

    Public Overrides Function Applicable(ByVal order As Order) As Boolean
        Dim ap As Boolean = MyBase.Applicable(order)
        Dim cnt As Contract = New Contract(order.Contract)
        ' Contract types other than 0 and 5 switch the discount off even when the base rule allows
        ' it.
        If Not {0, 5}.Contains(cnt.Type) Then
            ap = False
        End If
        Return ap
    End Function

    Public Overrides Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        Dim frm As New frmDiscountTypePresentCard
        Dim disc As New OrderDiscounts
        ' Only the order and type are set before the form is shown. The form fills the rest, and a
        ' False result from Edit returns Nothing.
        disc.Order = order.ID

        disc.Type = Me.ID

        Dim s As Boolean = frm.Edit(disc)

        If s Then
            Return disc
        Else
            Return Nothing
        End If
    End Function

    Public Overrides Function UpdateDiscount(ByVal order As Order, ByVal discount As OrderDiscounts) As Boolean
        If discount.Type = Me.ID Then
            ' The Sum is reset from "present_card_value" (default 0) on every update, so it always
            ' follows the stored card value before the base update runs.
            discount.Sum = discount.GetEx("present_card_value", 0)
        End If

        Return MyBase.UpdateDiscount(order, discount)
    End Function

#Region "Создание связанных документов"

    Public Sub New()
        MyBase.New()
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
    End Sub


    ' Распроведение РЕАЛИЗАЦИИ -- отменяем передачу карты в бухгалтерию
    Private Sub OnOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        Dim message As String
        For Each disc As OrderDiscounts In e.order.Discounts
            ' Discounts are recognised by GetDefinition.ID here, not by Type as in CreateDiscount.
            If disc.GetDefinition.ID = Me.ID Then
                message = ""

                ' A card id of 0, meaning none recorded, ends in the "not found" exception.
                Dim pcID As Integer = disc.GetEx("present_card_id", 0)
                If pcID <> 0 Then

                    Dim pc As New GoodPresentCard(pcID)
                    ' An unsold card throws. A sold card that was never marked returned is left
                    ' unchanged without error.
                    If pc.Saled Is Nothing Then
                        message = String.Format("Подарочная карта №{0} еще не была подана!", pc.ID)
                    Else
                        ' Снимаем отметку о возврате карты
                        If pc.Returned IsNot Nothing Then
                            ' All three redemption fields are cleared together, reversing what
                            ' OnOrderCompleteAccept set.
                            pc.Returned = Nothing
                            pc.ReturnedDevision = Nothing
                            pc.ReturnedOrder = Nothing

                            e.sqls.Add(pc.SaveSQL)
                        End If
                    End If

                Else
                    message = "Подарочная карта не найдена!"
                End If

                If message <> "" Then
                    Throw New System.Exception(message)
                End If
            End If
        Next
    End Sub

    ' Проведение РЕАЛИЗАЦИИ -- передача подарочной карты в бухгалтерию
    Private Sub OnOrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' Running total of the sale prices of cards redeemed in this acceptance. It is compared
        ' with the order sum at the end.
        Dim price As Double = 0

        Dim message As String
        For Each disc As OrderDiscounts In e.order.Discounts
            If disc.GetDefinition.ID = Me.ID Then
                message = ""

                Dim pcID As Integer = disc.GetEx("present_card_id", 0)
                If pcID <> 0 Then

                    Dim pc As New GoodPresentCard(pcID)
                    If pc.Saled IsNot Nothing Then

                        ' проверка что карта еще не была подана
                        If pc.Returned Is Nothing Then
                            pc.Returned = Date.Now
                            pc.ReturnedDevision = DevisionServices.CurrentDevision.ID
                            pc.ReturnedOrder = e.order.ID

                            ' увеличиваем сумму для сравнения с суммой проведения реализации
                            price += pc.SalePrice

                            ' Card changes reach the database only through this queued statement.
                            e.sqls.Add(pc.SaveSQL)
                        Else
                            message = String.Format("По подарочной карте №{0} уже была предоставлена скидка в реализации №{1} !", pc.ID, pc.ReturnedOrder)
                        End If


                    Else
                        message = String.Format("Подарочная карта №{0} еще не была продана!", pc.ID)
                    End If

                Else
                    message = "Подарочная карта не найдена!"
                End If

                If message <> "" Then
                    ' The first card that fails throws and ends the loop, so later cards are not
                    ' checked.
                    Throw New System.Exception(message)
                End If
            End If
        Next

        If price > 0 Then
            Dim summOrder = e.order.GetSumm

            ' Only a shortfall prompts the user. Cards worth 1000 on an order summing 800 ask for
            ' confirmation, declining throws, and an equal sum passes silently.
            If summOrder < price Then
                Dim accept = UI.QuestionImportant("Сумма документа меньше чем предоставленная скидка по подарочной карте! Продолжить ?", Nothing)
                If Not accept Then
                    Throw New System.Exception("Отмена проведения!")
                End If
            End If
        End If
    End Sub

#End Region
End Class
