''' <summary>
''' Тип скидки 1 - Скидка на АКБ
''' </summary>
Public Class DiscountTypeAKB
    Inherits DiscountType

    ''' <summary>
    ''' Good-class identifier that GetApplicableList compares with each entry's GoodData.GoodClass.
    ''' Entries of any other class are never eligible for this discount.
    ''' </summary>
    Private ReadOnly c_class As New Guid("9191C013-2E77-48E2-ABB4-9CA6152793A6") 'АКБ

    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' The event handlers below compare this value with OrderDiscounts.Type to find
            ' discounts of this kind in an order.
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Скидка на АКБ (прием старой)"
        End Get
    End Property

    Public Overrides Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        Dim frm As New frmGoodAKB
        ' Creation is left entirely to frmGoodAKB, and whatever that form returns is passed on
        ' unchanged.
        Return frm.CreateDiscount(order)
    End Function

    Public Overrides Function Edit(ByVal od As OrderDiscounts) As Boolean
        ' Always returns False, so a discount of this type cannot be edited through this class
        ' once it has been created.
        Return False
    End Function

    Public Overrides Function Applicable(ByVal order As Order) As Boolean
        ' True when at least one item is of the class in c_class. An order with no items gives an
        ' empty list and so returns False.
        If Me.GetApplicableList(order, Nothing).Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The discount argument is ignored. The list depends only on the order's items and keeps their
    ''' order.
    ''' </summary>
    Public Overrides Function GetApplicableList(ByVal order As Order, ByVal discount As OrderDiscounts) As System.Collections.Generic.List(Of OrderEntry)
        Dim lst As New System.Collections.Generic.List(Of OrderEntry)

        For Each entry As OrderEntry In order.Items
            If entry.GoodData.GoodClass = Me.c_class Then
                lst.Add(entry)
            End If
        Next

        Return lst
    End Function

#Region "Создание связанных документов"

    Public Sub New()
        MyBase.New()

        ' Each instance subscribes its own handlers to the global events, so every instance
        ' created adds one more call of each handler per event.
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept

        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf OnWareDocumentCompleteAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf OnWareDocumentCompleteUnAccept
    End Sub

    ' Проведение РЕАЛИЗАЦИИ -- провели скидку АКБ
    Private Sub OnOrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        ' Orders with no discount of this type leave before the contract lookup, so missing
        ' contract settings only block orders that use this discount.
        Dim check As Boolean = False
        For Each disc As OrderDiscounts In e.order.Discounts
            If disc.Type = Me.ID Then
                check = True
                Exit For
            End If
        Next
        If Not check Then Exit Sub

        Dim lst As List(Of GoodAKB.ContractAssign) = GoodAKB.GetContracts

        Dim ct As Integer = 0

        Dim dv As Devision = New Devision(e.order.Devision)

        ' The first assignment whose warehouse equals the warehouse of the order's division wins.
        ' If none matches, ct stays 0.
        For Each ca As GoodAKB.ContractAssign In lst
            If ca.Warehouse = dv.Warehouse Then
                ct = ca.Contract
                Exit For
            End If
        Next

        ' A ct of 0 means no contract is set up. Throwing here stops the acceptance before any
        ' MoneyIO statement is queued.
        If ct = 0 Then
            Throw New System.Exception("Не настроены параметры учета приема АКБ")
        End If

        For Each disc As OrderDiscounts In e.order.Discounts
            If disc.Type = Me.ID Then

                ' One MoneyIO record is made per discount of this type. Each is linked to the
                ' order GUID, so OnOrderUnCompleteAccept can remove all of them with a single
                ' delete by link.
                Dim mo As New MoneyIO
                With mo
                    .Link = e.order.GUID
                    .Contract = ct
                    .Date = e.order.Date
                    .Devision = e.order.Devision
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .IsManual = False
                    .Type = 0   ' Расходная операция

                    ' The stored price is negated. An "akbprice" of 1500 gives a Sum of -1500, and
                    ' a missing value falls back to "0", giving 0.
                    .Sum = -CDbl(disc.GetEx("akbprice", "0"))
                    .Description = "Аккумулятор " & disc.GetEx("akbtitle", "") & ", 1 шт., реализ. №" & e.order.ID

                End With
                ' The SQL is only queued in e.sqls. Nothing is written to the database in this
                ' handler.
                e.sqls.Add(mo.SaveSQL)
            End If
        Next
    End Sub

    ' Распроведение РЕАЛИЗАЦИИ -- удаляем двжиение по карточке
    Private Sub OnOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        Dim check As Boolean = False
        For Each disc As OrderDiscounts In e.order.Discounts
            If disc.Type = Me.ID Then
                check = True
                Exit For
            End If
        Next
        If Not check Then Exit Sub

        Dim lst As List(Of GoodAKB.ContractAssign) = GoodAKB.GetContracts

        Dim ct As Integer = 0

        Dim dv As Devision = New Devision(e.order.Devision)

        For Each ca As GoodAKB.ContractAssign In lst
            If ca.Warehouse = dv.Warehouse Then
                ct = ca.Contract
                Exit For
            End If
        Next

        ' ct is not used by the delete below. The lookup acts only as a check, so un-accepting
        ' also fails when the warehouse has no contract assignment.
        If ct = 0 Then
            Throw New System.Exception("Не настроены параметры учета приема АКБ")
        End If

        ' One statement removes every MoneyIO row linked to this order's GUID, which covers all
        ' records added by OnOrderCompleteAccept for the order.
        e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.order.GUID.ToString & "'")
    End Sub

    Private Sub OnWareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        ' Only ware documents of types 4 and 44 are handled. All other types pass through with no
        ' effect.
        If {4, 44}.Contains(e.document.Type) Then

            ' The original order is found through the document's "returnorder" extra value, which
            ' defaults to "0". Its discounts are loaded so they can be checked for this type.
            Dim retOrder As Order = New Order(e.document.GetEx("returnorder", "0"), Nothing)
            retOrder.FillDiscounts()

            Dim check As Boolean = False
            For Each disc As OrderDiscounts In retOrder.Discounts
                If disc.Type = Me.ID Then
                    check = True
                End If
            Next
            If Not check Then Exit Sub

            Dim lst As List(Of GoodAKB.ContractAssign) = GoodAKB.GetContracts

            ' Unlike the order handlers, a ct of 0 is not rejected here. It only throws later,
            ' when a returned line actually carries a discount of this type.
            Dim ct As Integer = 0

            Dim dv As Devision = New Devision(e.document.Devision)

            For Each ca As GoodAKB.ContractAssign In lst
                If ca.Warehouse = dv.Warehouse Then
                    ct = ca.Contract
                    Exit For
                End If
            Next

            ' Items must be loaded so that document lines can be matched to order entries by key.
            retOrder.FillItems()
            retOrder.FillDiscounts()

            For Each de As WareDocumentsEntry In e.document.Items
                ' Each document line names the order entry it returns through "returnid". Lines
                ' whose key is not among the order's items are skipped.
                Dim old_entry As String = de.ExGet("returnid", "0")

                If retOrder.Items.Contains(old_entry) Then
                    Dim oe As OrderEntry = retOrder.Items(old_entry)
                    For Each ded As OrderDiscountsEntrys In oe.Discounts
                        ' Each per-entry discount row is resolved to its parent discount, and only
                        ' parents of this type produce a money record.
                        Dim disc As OrderDiscounts = retOrder.GetDiscount(ded.Parent)

                        If disc.Type = Me.ID Then
                            If ct = 0 Then
                                Throw New System.Exception("Не настроены параметры учета приема АКБ")
                            End If
                            Dim mo As New MoneyIO
                            With mo
                                .Link = e.document.GUID
                                .Contract = ct
                                .Date = e.document.Date
                                .Devision = e.document.Devision
                                .IsInput = True
                                .State = MoneyIO.States.Executed
                                .IsManual = False
                                .Type = 0   ' Расходная операция
                                ' The sign is the opposite of the sale record. An "akbprice" of
                                ' 1500 gives +1500.
                                .Sum = disc.GetEx("akbprice", "0")
                                .Description = "Возврат аккумулятора " & disc.GetEx("akbtitle", "") & ", 1 шт., возврат. №" & e.document.ID & ", по реализации №" & retOrder.ID
                            End With

                            ' The statement is queued in the document event's e.sql list, linked
                            ' to the document GUID rather than the order's.
                            e.sql.Add(mo.SaveSQL)
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub OnWareDocumentCompleteUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If {4, 44}.Contains(e.document.Type) Then
            ' No discount check is made here. Every type 4 or 44 document deletes all MoneyIO rows
            ' linked to its GUID when it is un-accepted.
            e.sql.Add("delete from MoneyIO where pioLink = '" & e.document.GUID.ToString & "'")
        End If
    End Sub

#End Region

End Class
