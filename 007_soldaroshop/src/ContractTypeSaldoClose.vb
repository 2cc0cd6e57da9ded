' Defines the contract type for closing a debt from a past period, which limits sales on such a
' contract to its remaining balance. Config checks the user's right, prepares a new contract and
' opens the edit form. The constructor attaches three handlers to global order events. One stops
' completion of an order whose sum exceeds the contract balance, one queues a negative money
' posting and an order lock when completion is accepted, and one queues statements that undo both
' when completion is reversed.
Imports soldaro.services, soldaro.pos

Public Class ContractTypeSaldoClose
    Inherits ContractType

    ''' <summary>
    ''' Tells callers that contracts of this type have a configuration step, which Config provides.
    ''' </summary>
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Returns False, without opening the form, unless the right named from "contract_" and this
    ''' type's ID has the value "Create".
    ''' </summary>
    Public Overrides Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean
        If (soldaro.pos.Rights.GetRight("contract_" & Me.ID) <> "Create") Then
            lordetra.ui.UI.Warning("Нет доступа")
            Return False
        End If
        ' Only a new contract is seeded with this Ex XML and an Outputed time of now; an existing
        ' contract keeps its stored values.
        If (cont.IsNew) Then
            cont.Ex.LoadXml("<data><discounts><g0>-7</g0></discounts></data>")
        End If
        Dim f As New frmContractTypeSaldoClose
        If (cont.IsNew) Then
            cont.Outputed = Now
        End If
        If (f.Edit(cont)) Then
            ' After a confirmed edit, an unsigned contract is signed through SetSigned(False), and
            ' its result becomes the result of Config.
            If (Not cont.IsSigned) Then
                Return cont.SetSigned(False)
            End If
            Return True
        Else
            Return False
        End If
    End Function
    Public Overrides ReadOnly Property ContractApplication As ContractType.ContractApplications
        Get
            Return ContractType.ContractApplications.caRealisation
        End Get
    End Property
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 200
        End Get
    End Property
    ''' <summary>
    ''' Contracts of this type have no report form and no pre-print step.
    ''' </summary>
    Public Overrides Function LoadReport(ByVal doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Закрытие долга прошлого периода"
        End Get
    End Property
    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи товары)"
        End Get
    End Property
    ''' <summary>
    ''' Each construction adds another set of handlers to the shared GlobalEvents, and none are
    ''' removed here, so they run once for every instance built. Each handler acts only on contracts
    ''' whose Type equals this type's ID.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.OrderBeforeCompleted,
            Sub(ByRef e As GlobalEvents.OrderEventArgs)
                If (e.contract IsNot Nothing) Then
                    If (e.contract.Type = Me.ID) Then
                        ' A missing balance row reads as 0.
                        Dim bal As Double = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select [pioBalance] from [dbo].[shop_ContractBalance] where [pioContract] = " & e.contract.ID), 0)
                        ' Completion is stopped by setting e.cancel and adding the reason to
                        ' e.exceptions, and Exit Sub skips the second check.
                        If (bal < 0) Then
                            e.cancel = True
                            e.exceptions.Add(New Exception("Выбранному договору уже отрицательный баланс"))
                            Exit Sub
                        End If
                        ' Example: with a balance of 1000 an order of 1200 gives 1000 - 1200 =
                        ' -200, so completion is cancelled. An order of exactly 1000 leaves 0 and
                        ' passes.
                        If (bal - e.ord.GetSumm() < 0) Then
                            e.cancel = True
                            e.exceptions.Add(New Exception("Сумма реализации по данному договору не может превышать " & FormatCurrency(bal, 2)))
                            Exit Sub
                        End If
                    End If
                End If
            End Sub

        AddHandler GlobalEvents.OrderCompleteAccept, Sub(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
                                                         If (ea.contract.Type = Me.ID) Then
                                                             Dim c As New Client(ea.contract.Client)
                                                             Dim pio As soldaro.shop.MoneyIO = New soldaro.shop.MoneyIO(0)
                                                             With pio
                                                                 .Contract = ea.contract.ID
                                                                 .Link = ea.order.GUID
                                                                 ' The posting is an executed output of minus the
                                                                 ' order payment, so it lowers the contract balance
                                                                 ' checked above. It is tied to the order through the
                                                                 ' order GUID and dated on the order's date.
                                                                 .Sum = -ea.order.GetOrderPayment
                                                                 .Contract = ea.contract.ID
                                                                 .State = MoneyIO.States.Executed
                                                                 .IsInput = False
                                                                 .Devision = soldaro.shop.DevisionServices.CurrentDevice.Devision
                                                                 .Description = "Проводка по закрытию долга, реализация №" & ea.order.ID & " от " & ea.order.Date.ToShortDateString
                                                                 .Link = ea.order.GUID
                                                                 .Date = ea.order.Date
                                                                 .PayDate = ea.order.Date
                                                             End With
                                                             ' The posting is queued only when MoneyIOFilter
                                                             ' accepts it. The lock update below is queued in
                                                             ' every case.
                                                             If (MoneyIOFilter(pio, ea.order, ea.contract, c)) Then
                                                                 ' Statements go into ea.sqls and are run by whoever
                                                                 ' raised the event, so this handler writes nothing
                                                                 ' to the database itself.
                                                                 ea.sqls.Add(pio.ScriptInsert())
                                                             End If
                                                             Dim sqls As New soldaro.services.SQL.classSQLCollection
                                                             With sqls
                                                                 .Add("ordLockLevel", 1)
                                                                 .Add("[ordSaveVersion]", "[ordSaveVersion] + 1", True)
                                                             End With
                                                             ' Sets ordLockLevel to 1 and adds 1 to
                                                             ' ordSaveVersion by expression on the order row.
                                                             ea.sqls.Add("update [Orders] " & sqls.UpdateData & " where ordID = " & ea.order.ID)
                                                         End If
                                                     End Sub

        AddHandler GlobalEvents.OrderUnCompleteAccept, Sub(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
                                                           If (ea.contract.Type = Me.ID) Then
                                                               ' Reverses the accept handler: the lock level goes
                                                               ' back to 0, while the save version is raised again
                                                               ' and not restored.
                                                               ea.sqls.Add("update orders set [ordLockLevel] = 0, [ordSaveVersion] = [ordSaveVersion] + 1 where ordID = " & ea.order.ID & "")
                                                               ' Deletes the postings whose pioLink holds this
                                                               ' order's GUID, the same GUID the accept handler
                                                               ' stores in Link.
                                                               ea.sqls.Add("delete from MoneyIO where [pioLink] = '" & ea.order.GUID.ToString & "'")
                                                           End If
                                                       End Sub
    End Sub
End Class
