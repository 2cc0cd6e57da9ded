' Ties contract type 503, the bonus account, into the order and warehouse flows. Config opens the
' settings dialog. The constructor subscribes handlers to the shared GlobalEvents; each handler
' acts only on contracts whose Type equals this ID. Before an order is completed, the handlers can
' block it. On accept they queue SQL that writes or removes MoneyIO rows keyed by the order or
' document GUID. Un-accept queues SQL that undoes the same rows.
Imports soldaro.pos
Imports soldaro.store
Imports DevExpress.XtraGrid.Columns
Imports soldaro.shop.GlobalEvents

Public Class ContractTypeBonus
    Inherits ContractType


#Region "перегруз"

    ''' <summary>Отображает форму конфигурации</summary>
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Only users whose right "contract_503" is exactly "Create" may configure the contract; any
    ''' other value shows a warning and returns False. The result is then whatever the dialog's Edit
    ''' returns.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If soldaro.pos.Rights.GetRight("contract_" & ID) <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа")
            Return False
        End If

        cont.SetEx("nodocuments", "True")
        ' docmode is set only for new contracts, so an existing contract keeps the mode it already
        ' has, while nodocuments is forced on every call.
        If cont.IsNew Then cont.SetEx("docmode", "1")

        Dim f As New frmContractTypeBonus
        Return f.Edit(cont)
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property
    ''' <summary>
    ''' This value is used in the right key checked by Config and in every event handler filter, so
    ''' changing it changes both.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 503
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (служебное)"
        End Get
    End Property
    ''' <summary>
    ''' No report form is provided for this type, and PrePrint below always returns False.
    ''' </summary>
    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Бонусный счет"
        End Get
    End Property
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return False
    End Function


    ''' <summary>
    ''' Returns an empty string when the procedure yields no rows, which callers treat as no overdue
    ''' parent contracts; otherwise it returns a readable list of them.
    ''' </summary>
    Public Shared Function HaveParentDrops(cont As Integer) As String
        'рекурсивно проверяем все основные договора
        Dim r = Session.ExecuteReader("exec [dbo].[bonus_getlinks] " & cont, False)
        Dim res = ""
        While r.Read
            ' The balance is negated so a debt shows as a positive amount. For example, rows (12,
            ' -150) and (15, -20.5) give "№12 - 150.00, №15 - 20.50", with separators following
            ' FormatNumber's culture.
            res &= If(res = "", "", ", ") & "№" & r("cont") & " - " & FormatNumber(-r("cubBalance"), 2)
        End While
        r.Close()
        If res = "" Then
            Return ""
        Else
            Return "Договор(а) " & res
        End If
    End Function

#End Region

#Region "Отгрузка/приемка"

    '''<summary>Проверяет можно ли отгружать (оплачивать) на сумму</summary>
    Public Sub New()
        ' The three checks do not stop at the first failure: each one that fails sets cancel and
        ' adds its own exception, so the user sees every reason at once.
        AddHandler GlobalEvents.OrderBeforeCompleted,
            Sub(ByRef e As OrderEventArgs)
                If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
                    If e.contract.GetEx("lockgoods", "False") = "True" Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("По данному договору установлен запрет на отгрузки."))
                    End If

                    Dim bal = e.contract.GetBalance()
                    ' Both sides are rounded to cents away from zero before comparing. A balance
                    ' of 99.995 becomes 100.00, so an order of 100.00 is allowed; a balance of
                    ' 99.99 would block it.
                    If Math.Round(bal, 2, MidpointRounding.AwayFromZero) < Math.Round(e.ord.GetSumm(), 2, MidpointRounding.AwayFromZero) Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("На бонусном счете недостаточно средств."))
                    End If

                    ' проверка на просрочки по основным договорам
                    Dim pdrops = HaveParentDrops(e.contract.ID)
                    ' The overdue list is attached as the inner exception, so the detail reaches
                    ' whoever reads the exception chain.
                    If pdrops <> "" Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("Отгрузка не возможна, из-за просрочек по основным договорам.", New Exception(pdrops)))
                    Else
                    End If
                Else

                End If

            End Sub

        '' ВНИМАНИЕ заменено на MoneyIO
        ' создание/удаление прихода
        AddHandler GlobalEvents.OrderCompleteAccept, Sub(ByRef ea As OrderCompleteAcceptEventArgs)
                                                         ' Runs when an order on a bonus contract is accepted
                                                         ' and turns the order sum into an executed outgoing
                                                         ' payment on the contract.
                                                         If ea.contract.Type = ID Then
                                                             Dim summ = ea.order.GetSumm


                                                             ' This is queued before the insert, so accepting the
                                                             ' same order again replaces its MoneyIO row instead
                                                             ' of adding a second one.
                                                             ea.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & ea.order.GUID.ToString & "'")

                                                             Dim io As New MoneyIO
                                                             Dim cl As New Client(ea.contract.Client)
                                                             With io
                                                                 .Date = ea.order.Date
                                                                 ' Uses the first completion time when there is one,
                                                                 ' otherwise the current time.
                                                                 .PayDate = If(ea.order.FirstComplete = Nothing, Now, ea.order.FirstComplete)
                                                                 .Description = "Реализация №" & ea.order.ID
                                                                 .Link = ea.order.GUID
                                                                 ' The order sum is subtracted from the new record's
                                                                 ' initial Sum, which makes it a debit against the
                                                                 ' bonus balance.
                                                                 .Sum -= summ
                                                                 .Type = MoneyIO.Types.Payment
                                                                 .State = MoneyIO.States.Executed
                                                                 .IsInput = False
                                                                 .Devision = ea.order.Devision
                                                                 .Contract = ea.contract.ID
                                                             End With
                                                             ea.sqls.Add(io.SaveSQL)
                                                             ' The order is locked and its save version bumped in
                                                             ' the same batch, so edits based on the previous
                                                             ' version can be detected.
                                                             ea.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1 where ordID = " & ea.order.ID)
                                                         End If

                                                     End Sub

        AddHandler GlobalEvents.OrderUnCompleteAccept, Sub(ByRef ea As OrderCompleteAcceptEventArgs)
                                                           If ea.contract.Type = ID Then
                                                               ' Reverses the accept handler: it unlocks the order,
                                                               ' bumps its version and deletes the payment linked
                                                               ' to the order GUID.
                                                               ea.sqls.Add("update orders set [ordLockLevel] = 0, [ordSaveVersion] = [ordSaveVersion] + 1 where ordID = " & ea.order.ID & "")
                                                               ea.sqls.Add("delete from MoneyIO where [pioLink] = '" & ea.order.GUID.ToString & "'")
                                                           End If
                                                       End Sub

        ' создание/удаление возвратного прихода
        AddHandler GlobalEvents.WareDocumentCompleteAccept, Sub(ByRef e As WareDocumentAcceptArgs)

                                                                ' Only warehouse documents of type 4 or 44 on a
                                                                ' bonus contract produce a credit back to the bonus
                                                                ' account.
                                                                If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
                                                                    ' по сути MoneyIO2
                                                                    Dim summ = 0.0
                                                                    For Each it As WareDocumentsEntry In e.document.Items
                                                                        ' The credit is the sum of Count × Price over the
                                                                        ' items. For example, 2 × 50 plus 1 × 30 gives 130.
                                                                        summ += it.Count * it.Price
                                                                    Next
                                                                    Dim m As New MoneyIO
                                                                    With m
                                                                        .Contract = e.contract.ID
                                                                        .Link = e.document.GUID
                                                                        .Sum = summ
                                                                        .IsInput = True
                                                                        .State = MoneyIO.States.Executed
                                                                        .Devision = e.document.Devision
                                                                        .Description = "Возврат покупателя №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", по реализации №" & e.document.GetEx("returnorder", "н/д")
                                                                        .Date = e.document.Date
                                                                        .PayDate = e.document.Date
                                                                        ' Unlike the order handler, no delete of an existing
                                                                        ' row is queued before this insert.
                                                                        e.sql.Add(m.ScriptInsert)
                                                                    End With
                                                                End If
                                                            End Sub
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, Sub(ByRef e As WareDocumentAcceptArgs)
                                                                  If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
                                                                      ' Removes the credit written on accept by matching
                                                                      ' the document GUID.
                                                                      e.sql.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
                                                                  End If
                                                              End Sub

    End Sub


#End Region

End Class
