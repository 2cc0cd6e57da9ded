' Defines the cash retail contract with deferred payment and keeps its money ledger in step with
' orders and return documents. The constructor subscribes to global order and ware-document
' events. Each handler acts only when the event's contract type equals this type's ID, and it
' appends SQL text to the event's list instead of running it. Accepting an order posts a debt row
' and bonus rows, all linked by the order GUID. Un-accepting deletes every row with that link and
' unlocks the order, and return documents follow the same link-and-delete pairing.
Imports lordetra.ui
Imports soldaro.pos

''' <summary>
''' Тип договоров - Розница наличная с отсрочкой
''' </summary>
Public Class ContractTypeInDolg
    Inherits ContractType

    Public Overrides ReadOnly Property UseLimit As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        ' Only clients whose Type is 1 or 5 qualify; any other value, including 0, returns False.
        Return cl.Type = 1 Or cl.Type = 5
    End Function

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean

        ' The right key is built from this type's ID, giving "contract_3"; any value other than
        ' exactly "Create" refuses configuration with a warning and returns False.
        If Rights.GetRight("contract_" & ID.ToString) <> "Create" Then
            UI.Warning("Нет доступа")
            Return False

        End If
        ' Defaults are set only for unsaved contracts, so editing an existing one keeps its stored
        ' getter, extra data, RS and output time. The getter becomes the client itself, and RS is
        ' copied from the current division's sale contract.
        If cont.IsNew Then
            cont.Getter = cont.Client
            cont.Ex.LoadXml("<data />")
            cont.RS = DevisionServices.CurrentDevision.GetSaleContract.RS
            cont.Outputed = Now
        End If

        Dim frm As New frmContractTypeInDolg
        ' A cancelled form returns False. After a confirmed edit, an already signed contract
        ' returns True at once; otherwise the result of SetSigned(False) decides the outcome.
        If frm.Edit(cont, ord) Then
            If cont.IsSigned Then
                Return True
            End If
            Return cont.SetSigned(False)
        End If
        Return False
    End Function

    Public Overrides ReadOnly Property DiscountRounding As Rounding
        Get
            Return Rounding.goodview
        End Get
    End Property

    ''' <summary>
    ''' The event handlers compare contract.Type against this value and the rights key is built from
    ''' it, so changing it reroutes both.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Кассы"
        End Get
    End Property

    Public Overrides Function LoadReport(ByVal doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Розница (наличный расчет) с отсрочкой"
        End Get
    End Property

    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisation
        End Get
    End Property

    ''' <summary>
    ''' Attaches the return-document handlers; it is called from the constructor, so each instance
    ''' subscribes them once.
    ''' </summary>
    Private Sub WareHandlers()
        AddHandler GlobalEvents.WareDocumentCompleteAccept,
            Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)

                ' Reacts only to ware documents of type 4 or 44 that carry a contract of this
                ' type.
                If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing Then
                    If e.contract.Type = ID Then
                        ''если договор реализации и контракт текущий, проводим
                        ''сумма документа если его проводить
                        Dim total As Double = 0
                        ' The return value is rebuilt from the items instead of being read from
                        ' the document; for example, 2 × 150 plus 1 × 99.5 gives 399.5.
                        For Each it As WareDocumentsEntry In e.document.Items
                            total += it.Count * it.Price
                        Next


                        ' The return is posted as an executed incoming row with a positive sum,
                        ' which offsets the negative debt row written when the order was accepted.
                        ' Its Link is the document GUID, so the un-accept handler can delete it.
                        Dim cn As New MoneyIO(0)
                        With cn
                            .Contract = e.contract.ID
                            .Link = e.document.GUID
                            .Sum = total
                            .IsInput = True
                            .State = MoneyIO.States.Executed
                            .Devision = e.document.Devision
                            .Description = "Возврат покупателя №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", по реализации №" & e.document.GetEx("returnorder", "н/д")
                            .Date = e.document.Date
                            .PayDate = e.document.Date
                            e.sql.Add(.ScriptInsert)
                        End With
                        Dim dval As Double = ctrlBonus.GetBonusBase(e.document)
                        For Each bd As ctrlBonus.BonusData In ctrlBonus.GetBonusData(e.contract)
                            If bd.Active Then
                                ' Each active bonus entry takes its ByOut percent of the bonus
                                ' base, rounded to whole units with halves away from zero. For
                                ' example, a base of 1250 at 3 percent gives 37.5, which becomes
                                ' 38. A zero result posts nothing.
                                Dim bi As Double = Math.Round(dval * (bd.ByOut / 100), 0, MidpointRounding.AwayFromZero)
                                If Not bi = 0 Then
                                    Dim pio As New MoneyIO(0)
                                    With pio
                                        .Contract = bd.Contract
                                        .Link = e.document.GUID
                                        .Type = 0 ''bonus
                                        .State = MoneyIO.States.Executed
                                        .IsInput = True
                                        .IsManual = False
                                        .Devision = e.document.Devision
                                        .Date = e.document.Date
                                        .PayDate = e.document.Date
                                        ' The bonus is negated here, which reverses the positive
                                        ' bonus row that order acceptance credits to the same
                                        ' bonus contract.
                                        .Sum = -bi
                                        .Description = "Возврат №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", по реализации №" & e.document.GetEx("returnorder", "н/д")
                                    End With
                                    e.sql.Add(pio.SaveSQL)
                                End If
                            End If
                        Next
                    End If
                End If

            End Sub

        ' Un-accepting a return deletes every MoneyIO row linked to the document GUID, so one
        ' statement removes both the refund row and any bonus reversals.
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept,
            Sub(ByRef e As GlobalEvents.WareDocumentAcceptArgs)


                If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing Then
                    If e.contract.Type = ID Then
                        ''если договор реализации и контракт текущий, проводим
                        e.sql.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
                    End If
                End If

            End Sub
    End Sub
    ''' <summary>
    ''' Each instance subscribes its own handlers, so every instance created adds another set of
    ''' subscriptions.
    ''' </summary>
    Public Sub New()
        WareHandlers()
        AddHandler GlobalEvents.OrderCompleteAccept,
            Sub(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)


                ' ID resolves to this type's value 3, so orders under other contract types pass
                ' through untouched.
                If ea.contract.Type = ID Then
                    ''если договор текущий, проводим
                    ''сумма документа если его проводить
                    Dim total As Double = ea.order.GetSumm

                    Dim cn As New MoneyIO(0)
                    Dim cl As New Client(ea.contract.Client)

                    With cn
                        .Date = ea.order.Date
                        ' The due date counts PayProsrochka working days from the order's first
                        ' completion, or from the current time when FirstComplete is still
                        ' Date.MinValue.
                        .PayDate = WorkDays.AddWorkDays(If(ea.order.FirstComplete = Date.MinValue, Now, ea.order.FirstComplete), ea.contract.PayProsrochka)
                        .Description = "Реализация №" & ea.order.ID
                        .Link = ea.order.GUID
                        ' Subtracting from the new row's zero sum stores the order total as a
                        ' negative outgoing payment; for example, a total of 1200 gives Sum -1200,
                        ' which is recorded as the client's debt.
                        .Sum -= total
                        .Type = MoneyIO.Types.Payment
                        .State = MoneyIO.States.Executed
                        .IsInput = False
                        .Devision = ea.order.Devision
                        .Contract = ea.contract.ID
                    End With
                    ea.sqls.Add(cn.SaveSQL)

                    ''начисляется сразу при формировании договора
                    Dim by As Double = ctrlBonus.GetBonusBase(ea.order)
                    For Each bd As ctrlBonus.BonusData In ctrlBonus.GetBonusData(ea.contract)
                        If bd.Active Then
                            ' The rounding rule is the same as for returns, but the bonus is
                            ' credited positively here, and the row takes the current division
                            ' instead of the order's.
                            Dim bi As Double = Math.Round(by * (bd.ByOut / 100), 0, MidpointRounding.AwayFromZero)
                            If Not bi = 0 Then
                                Dim pio As New MoneyIO(0)
                                With pio
                                    .Contract = bd.Contract
                                    .Link = ea.order.GUID
                                    .Type = 0 ''bonus
                                    .State = MoneyIO.States.Executed
                                    .IsInput = True
                                    .IsManual = False
                                    .Devision = DevisionServices.CurrentDevision.ID
                                    .Date = ea.order.Date
                                    .PayDate = ea.order.Date
                                    .Sum = bi
                                    .Description = "Отгрузка №" & ea.order.ID & " от " & ea.order.Date.ToShortDateString
                                End With
                                ea.sqls.Add(pio.SaveSQL)
                            End If
                        End If
                    Next

                    ''блокируем заказ
                    Dim cscl As New soldaro.services.SQL.classSQLCollection
                    ' Lock level 1 marks the accepted order as locked; the un-accept handler
                    ' resets it to 0.
                    cscl.Add("ordLockLevel", 1)
                    ea.sqls.Add("update [Orders] " & cscl.UpdateData & " where ordID = " & ea.order.ID)

                End If

            End Sub

        AddHandler GlobalEvents.OrderUnCompleteAccept,
            Sub(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)


                ' Undo mirrors acceptance: the order is unlocked, and every money row carrying the
                ' order GUID is removed, debt and bonuses alike.
                If ea.contract.Type = ID Then
                    ''если договор реализации и контракт текущий, проводим
                    ea.sqls.Add("update orders set [ordLockLevel] = 0 where ordID = " & ea.order.ID & "")
                    ea.sqls.Add("delete from MoneyIO where [pioLink] = '" & ea.order.GUID.ToString & "'")
                End If


            End Sub

    End Sub

End Class
