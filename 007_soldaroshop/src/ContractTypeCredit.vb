' Treats credits from a lender bank as a contract type: it ranks open credits against an incoming
' bank payment and writes the money movements when a credit sale is completed or reopened.
' ClientBankRateUnknown loads every credit from one stored procedure into CreditInfo objects,
' scores each against the payment, and hands back positive scores as ContractData, highest first.
' The constructor subscribes three order events, and each handler acts only when the event's
' contract has this type's ID. Completion handlers do not write to the database directly; they
' append SQL strings to e.sqls for the caller to run.
Imports soldaro.pos
Imports soldaro.device.client
Public Class ContractTypeCredit
    Inherits ContractType

    ''' <summary>
    ''' One credit row from the dump; Raiting starts at 0 and is raised only by the scoring loop in
    ''' ClientBankRateUnknown.
    ''' </summary>
    Private Class CreditInfo
        Property OrderID As Integer
        Property ContractID As Integer
        Property Dogovor As String
        Property Summ As Double
        Property Client As String
        Property INN As String
        Public Property Raiting As Double = 0
        Public Sub New(reader As SessionReader)
            OrderID = reader("ordID")
            ContractID = reader("ordContract")
            Dogovor = reader("creditDog")
            ' The sum is rounded to 2 places so it can be compared by equality with the payment
            ' sum in the scoring loop.
            Summ = Math.Round(reader("oreSumm"), 2, MidpointRounding.AwayFromZero)
            Client = reader("creditFIO")
            INN = reader("clINN")
        End Sub
    End Class

    Public Overrides Sub ClientBankRateUnknown(bi As frmBankInvoice.RecogniseItem, cont As Collection)
        If bi.BankItem.PayerINN = "000000000000" Then Exit Sub
        If bi.BankItem.PayerINN.Length <> 12 And bi.BankItem.PayerINN.Length > 0 Then Exit Sub
        If bi.BankItem.PayerINN.Length = 12 And Not ValidateINN(bi.BankItem.PayerINN) Then Exit Sub
        If bi.BankItem.PayerINN = "" Then Exit Sub
        Dim list As New Collection
        Dim reader As SessionReader = Program.Session.ExecuteReader("exec clientbank_creditsdump", False, Nothing)
        While reader.Read
            Dim cr As New CreditInfo(reader)
            list.Add(cr)
        End While
        reader.Close()
        ' Scores add up independently: sum match +1, INN match +1, contract number in the
        ' description +5, each name part +0.5 in the description and +0.5 in the payer title,
        ' order reference +5 or +3.
        For Each cr As CreditInfo In list
            'Совпадение суммы
            If bi.BankItem.PaySumm = cr.Summ Then
                cr.Raiting += 1
            End If
            'Совпадение инн
            If bi.BankItem.PayerINN <> "" Then
                If bi.BankItem.PayerINN = cr.INN Then cr.Raiting += 1
            End If
            'Номер договора
            If InStr(bi.BankItem.PayDescription, cr.Dogovor, CompareMethod.Text) > 0 Then cr.Raiting += 5
            'ФИО
            For Each a As String In Split(cr.Client.Trim, " ", 3)
                If a.Length > 1 Then
                    If InStr(bi.BankItem.PayDescription, a, CompareMethod.Text) > 0 Then cr.Raiting += 0.5
                    If InStr(bi.BankItem.PayerTitle, a, CompareMethod.Text) > 0 Then cr.Raiting += 0.5
                End If
            Next
            'Номер заказа
            If InStr(bi.BankItem.PayDescription, cr.ContractID & "/" & cr.OrderID.ToString.PadLeft(6, "0")) > 0 Then 'Полное совпадение
                cr.Raiting += 5
            ElseIf InStr(bi.BankItem.PayDescription, cr.ContractID) > 0 And InStr(bi.BankItem.PayDescription, cr.OrderID) > 0 Then
                cr.Raiting += 3
            End If
        Next
        ' Credits with no evidence (rating 0) are dropped; the rest go out sorted by rating, best
        ' first.
        Dim ordered = From ce As Object In list Select cr = CType(ce, CreditInfo) Where cr.Raiting > 0 Order By cr.Raiting Descending
        For Each ce As CreditInfo In ordered
            Dim rt = New frmBankInvoice.ContractData
            With rt
                .Contract = New Contract(ce.ContractID, Nothing)
                .Raiting = ce.Raiting
            End With
            cont.Add(rt)
        Next
    End Sub

    ''' <summary>
    ''' Every instance subscribes its own handlers; the ID checks inside them keep other contract
    ''' types untouched.
    ''' </summary>
    Sub New()
        MyBase.New()
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf Handler_Completed
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf HandlerComplete
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf HandlerUNComplete
    End Sub

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        lordetra.ui.UI.Alert("Договор с банком-кредитором не имеет печатной формы", Nothing)
        Return False
    End Function

    ''' <summary>
    ''' With an order, edits that order's credit details; without one, edits the contract itself and
    ''' needs the "Create" right for this type's ID.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If ord IsNot Nothing Then
            Dim frm As New frmCreditSetInfo
            Return frm.SetData(ord)
        Else
            If Rights.GetRight("contract_" & ID) <> "Create" Then
                lordetra.ui.UI.Warning("Нет доступа", Nothing)
                Return False
            End If
            ' New contracts get an initial Ex document and docmode before the editor opens.
            If cont.IsNew Then
                cont.Ex.LoadXml("<data><discounts><g0>-7</g0></discounts></data>")
                cont.SetEx("docmode", "1")
            End If
            With New frmContractTypeCredit
                Return .EditContract(cont)
            End With
        End If
    End Function

    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs before an order completes: a completion already cancelled by another handler is left
    ''' alone, and a credit order whose credit info form fails cancels completion with an
    ''' explanatory exception.
    ''' </summary>
    Private Sub Handler_Completed(ByRef e As GlobalEvents.OrderEventArgs)
        If e.cancel Then Exit Sub
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            Dim frm As New frmCreditSetInfo
            If Not frm.SetData(e.ord) Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указана полная информация о кредите."))
            End If
        End If
    End Sub

    Private Sub HandlerComplete(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            ' The credit program named in the order supplies the commission percentage and the
            ' number of work days until the bank pays.
            Dim CP As New CreditPrograms(e.order.GetEx("creditprogram", ""), Nothing)
            Dim comission As Double = CP.Comission
            Dim payOffset As Integer = CP.PaymentOffset
            Dim PV As Double = e.order.GetEx("creditPV", 0)
            Dim summ As Double = e.order.GetSumm
            Dim mio As New MoneyIO(0, Nothing)
            With mio
                .Date = e.order.Date
                .PayDate = WorkDays.AddWorkDays(e.order.Date, payOffset)
                .Description = "Кредит. " & e.order.GetEx("creditKD", "") & ", реализация №" & e.order.ID
                If PV = 0 Then
                    .Description &= ", без первоначального взноса"
                Else
                    If e.order.GetEx("creditPVinCredit", "") = "True" Then
                        .Description &= ", с первоначальным взносом " & FormatNumber(PV) & " без кассы (ДК)"
                    Else
                        Dim dv As Devision = Devisions(e.order.Devision)
                        .Description &= ", с первоначальным взносом " & FormatNumber(PV) & " в кассу №" & dv.SaleContract & " (" & dv.Name & ")"
                    End If
                End If
                .Link = e.order.GUID
                ' The bank payout is the credit part after commission, stored as a negative sum;
                ' e.g. order 10000, down payment 2000, commission 5 gives -(8000 * 95 / 100) =
                ' -7600.
                .Sum = -Math.Round((summ - PV) * (100 - comission) / 100, 2)
                .Type = 2
                .State = MoneyIO.States.Executed
                .IsInput = False
                .Devision = e.order.Devision
                .Contract = e.contract.ID
            End With
            e.sqls.Add(mio.SaveSQL)
            If PV <> 0 Then
                Dim pvmio As New MoneyIO(0, Nothing)
                With pvmio
                    ' A FirstComplete equal to the default date value means none was recorded, so
                    ' the current time is used instead.
                    If e.order.FirstComplete <> #12:00:00 AM# Then
                        .Date = e.order.FirstComplete
                        .PayDate = e.order.FirstComplete
                    Else
                        .Date = Now
                        .PayDate = Now
                    End If
                    .Description = "Первоначальный взнос. " & e.order.GetEx("creditKD", "") & ", реализация №" & e.order.ID
                    .Link = e.order.GUID
                    .Sum = -PV
                    .Type = MoneyIO.Types.Payment
                    .State = MoneyIO.States.Executed
                    .IsInput = False
                    .Devision = e.order.Devision
                    ' A down payment included in the credit is booked as input against contract
                    ' 602; otherwise it goes to the sale contract of the order's division.
                    If e.order.GetEx("creditPVinCredit", "") = "True" Then
                        .IsInput = True
                        .Contract = 602
                    Else
                        Dim dv As Devision = Devisions(.Devision)
                        .Contract = dv.SaleContract
                    End If
                End With
                e.sqls.Add(pvmio.SaveSQL)

                ' This entry is pending (State 0) and carries +PV against the credit contract.
                Dim repmio As New MoneyIO(0, Nothing) 'Гашение первоначального взноса (к выдаче первоначального взноса)
                With repmio
                    .Date = pvmio.Date
                    .PayDate = pvmio.Date
                    .Description = "Гашение первоначального взноса (банк), заказ №" & e.order.ID
                    .Link = e.order.GUID
                    .Sum = PV
                    .Type = MoneyIO.Types.Payment
                    .State = 0
                    .IsInput = True
                    .Devision = e.order.Devision
                    .Contract = e.contract.ID
                End With
                e.sqls.Add(repmio.SaveSQL)

                ' repmio is reused; its first SQL is already in e.sqls, so changing it here adds a
                ' second, separate pending entry of -PV on the down payment's contract.
                If e.order.GetEx("creditPVinCredit", "") <> "True" Then
                    With repmio '(когда приходит сумма первоначального взноса)
                        Dim dv As Devision = Devisions(.Devision)
                        .Contract = pvmio.Contract
                        .Date = pvmio.Date
                        .PayDate = pvmio.Date
                        .Description = "Гашение первоначального взноса (касса), заказ №" & e.order.ID
                        .Link = e.order.GUID
                        .Sum = -PV
                        .Type = MoneyIO.Types.Payment
                        .State = 0
                        .IsInput = True
                        .Devision = e.order.Devision
                    End With
                    e.sqls.Add(repmio.SaveSQL)
                End If
            End If
            'Дополнительное платёжное поручение
            If CP.GetEx("bonusmode", "") <> "0" And CP.GetEx("bonusmode", "") <> "" Then
                Dim bmio As New MoneyIO(0, Nothing)
                With bmio
                    .Date = e.order.Date
                    .PayDate = WorkDays.AddWorkDays(bmio.Date, payOffset)
                    .Description = "Агентское вознаграждение. " & e.order.GetEx("creditKD", "") & ", реализация №" & e.order.ID & " от " & e.order.Date.ToShortDateString
                    .Link = e.order.GUID
                    Dim v As Double = CP.GetEx("bonusvalue", "")
                    If CP.GetEx("bonusmode", "") = "1" Then
                        .Sum = -v 'Фиксируем сумму
                    ElseIf CP.GetEx("bonusmode", "") = "2" Then
                        .Sum = mio.Sum * v / 100 '% от суммы
                    End If
                    .Type = 2
                    .State = MoneyIO.States.Executed
                    .IsInput = True
                    .Devision = e.order.Devision
                    .Contract = CP.GetEx("bonuscontract", "")
                End With
                ' The bonus entry is added only if MoneyIOFilter accepts the main payout entry.
                If MoneyIOFilter(mio, e.order, e.contract, Nothing) Then
                    e.sqls.Add(bmio.SaveSQL)
                End If
            End If
            ' Completion locks the order and bumps its save version in the same batch as the money
            ' entries.
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1 where ordID = " & e.order.ID)
        End If
    End Sub

    ''' <summary>
    ''' Reopening deletes every MoneyIO linked to the order's GUID, including the ones added on
    ''' completion, and unlocks the order.
    ''' </summary>
    Private Sub HandlerUNComplete(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.order.GUID.ToString & "'")
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1 where ordID = " & e.order.ID)
        End If
    End Sub

    Public Overrides ReadOnly Property ContractApplication() As ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property

    ''' <summary>
    ''' This value selects the contracts the event handlers act on and forms the "contract_" right
    ''' key in Config.
    ''' </summary>
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 7
        End Get
    End Property

    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Реализациии (продажи товары)"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Кредит"
        End Get
    End Property

    Public Overrides ReadOnly Property AllowSwithGetter() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

End Class
