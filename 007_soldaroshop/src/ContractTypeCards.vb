' Implements the card-acquiring contract type and attaches its handlers to global order and
' warehouse-document events when an instance is constructed. Before an order completes,
' DoCardRules can cancel it. After acceptance, DoCardPay charges the card terminal for any part
' not already paid, stores an AcquiringRecords row and prints a sale receipt on the register. It
' then queues MoneyIO payment and commission rows into the event's SQL list. DoReturnCardPay does
' the same for client returns with a terminal refund, a return receipt and one outgoing MoneyIO
' row, and the un-accept handlers delete only the MoneyIO rows linked to the GUID. Re-running is
' safe because each step first counts accepted AcquiringRecords and CashRecords rows linked to the
' order or document GUID and skips work already recorded. The document return and output handlers
' reset or set the lock level of orders linked to a document.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.device.client
Imports lordetra.ui
Imports System.Xml

Public Class ContractTypeCards
    Inherits ContractType

    ''' <summary>
    ''' Returning True makes the contract configurable, so callers can reach Config.
    ''' </summary>
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Only users whose right for this contract type reads exactly "Create" get past the check; any
    ''' other value shows a warning and returns False. With an order, the card-info form fills that
    ''' order and its result is returned. Without one, the contract editor edits cont.
    ''' </summary>
    Public Overrides Function Config(ord As soldaro.shop.Order, cont As soldaro.shop.Contract) As Boolean
        If Rights.GetRight("contract_" & ID) <> "Create" Then
            Warning("Нет доступа", Nothing)
            Return False
        End If

        ' When both arguments are given, the order wins and cont is ignored.
        If Not ord Is Nothing Then
            Dim frm As New frmCardSetInfo
            Return frm.SetInfo(ord)
        Else
            Dim frm As New frmContractTypeCards
            Return frm.EditContract(cont)
        End If
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property

    Public Overrides ReadOnly Property DiscountRounding As Rounding
        Get
            ' Округляем цены так, чтобы они хорошо выглядели
            Return Rounding.goodview
        End Get
    End Property

    ''' <summary>
    ''' This value is compared with Contract.Type in every event handler below, because the events
    ''' fire for all contracts. It is also part of the rights key read in Config.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 5
        End Get
    End Property

    ''' <summary>
    ''' No report form exists for this contract type, so Nothing is returned.
    ''' </summary>
    Public Overrides Function LoadReport(doc As soldaro.shop.Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Эквайринг"
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Кассы"
        End Get
    End Property

    ''' <summary>
    ''' Always warns and returns False, so printing is refused for every contract of this type.
    ''' </summary>
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Warning("Данная форма контрактов не содержит печатной формы", Nothing)
        Return False
    End Function

    ''' <summary>
    ''' The events are global, so each handler filters on the contract type itself and returns
    ''' without effect for other contracts.
    ''' </summary>
    Sub New()
        MyBase.New()
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf DoCardRules
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf DoCardPay
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf UnDoCardPay
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete, AddressOf DoReturnUnCheck
        AddHandler GlobalEvents.WareDocumentBeforeComplete, AddressOf DoReturnCheck
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf DoReturnCardPay
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf UnDoReturnCardPay
        AddHandler GlobalEvents.DocumentReturn, AddressOf DisableDocumentFromOrders
        AddHandler GlobalEvents.DocumentOutput, AddressOf EnableOrdersWithDocument
    End Sub

    ''' <summary>
    ''' Scores candidate contracts while matching a bank statement line. A contract of this type
    ''' that ended more than ten days ago gets -10000. Otherwise, four points are shared equally
    ''' among its ";"-separated terminals, and the share is added for each terminal found in the
    ''' payment description.
    ''' </summary>
    Public Overrides Sub ClientBankRate(bi As frmBankInvoice.RecogniseItem, cont As Microsoft.VisualBasic.Collection)
        For Each c As frmBankInvoice.ContractData In cont
            If c.Contract.Type = ID Then
                ' DateTime.MinValue means the contract has no end date. The ten-day grace means a
                ' contract that ended five days ago is still scored by its terminals.
                If c.Contract.EndDate <> DateTime.MinValue AndAlso c.Contract.EndDate < Now.AddDays(-10) Then
                    c.Raiting = -10000
                Else
                    Dim terms As String = c.Contract.GetEx("terminals", "")
                    If terms <> "" Then
                        Dim tt() As String = Split(terms, ";")
                        ' Example: "T1;T2;T3" gives 4 / 3, rounded to 1.33. If two of the three
                        ' terminals appear in the description, the rating rises by 2.66.
                        Dim addRaiting As Double = Math.Round(4 / tt.Length, 2, MidpointRounding.AwayFromZero)
                        For Each t As String In tt
                            ' Case-insensitive substring search, so a terminal code embedded in
                            ' longer text also matches.
                            If InStr(bi.BankItem.PayDescription, t, CompareMethod.Text) > 0 Then
                                c.Raiting += addRaiting
                            End If
                        Next
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs before an order is completed. It exits at once if an earlier handler already cancelled.
    ''' On the first failed rule it sets cancel, adds one explanatory exception and stops, so only
    ''' one reason is reported.
    ''' </summary>
    Private Sub DoCardRules(ByRef e As soldaro.shop.GlobalEvents.OrderEventArgs)
        If e.cancel Then Exit Sub
        If Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            ' Unlike the bank-statement rating, there is no grace period: any contract end before
            ' the current moment blocks completion.
            If e.contract.EndDate <> DateTime.MinValue AndAlso e.contract.EndDate < Now() Then
                e.cancel = True
                e.exceptions.Add(New Exception("Текущий договор эквайринга уже не действует. Укажите действующий договор эквайринга."))
                Exit Sub
            End If

            ' Проверим на запрет проводить товар заглушку
            If Rights.GetRight("cash_dummy") = "False" Then
                ' Only an exact "False" right triggers the scan. Any item whose good type is 22
                ' cancels the order.
                For Each item As soldaro.shop.OrderEntry In e.ord.Items
                    If item.GoodData.Type = 22 Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("Запрещено проводить товар заглушку в розничном договоре"))
                        Exit Sub
                    End If
                Next
            End If

            ' Проверяем, не было ли уже чеков по заказу
            Dim paidalready As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & e.ord.GUID.ToString & "'", False, Nothing)
            ' The readiness test runs only on a workstation with a register configured (KKM > 0)
            ' and only while no receipt exists for the order.
            If DevisionServices.CurrentDevice.KKM > 0 And paidalready = 0 Then
                ' ККМ. Проверяем готовность
                Dim cash As New Cash(DevisionServices.CurrentDevice.KKM)
                Dim kkm As New OnlineKKM(cash.EntryPoint)
                ' The register is probed before completion so that a register that is not ready
                ' stops the order before any card is charged.
                Dim res As OnlineKKM.OperationResult = kkm.Test()
                If Not res.IsOk Then
                    e.cancel = True
                    Dim mes As String = ""
                    For Each exc As String In res.Exceptions
                        ' Joins all reported register errors with line breaks into one message.
                        mes &= If(mes = "", "", vbCrLf) & exc
                    Next
                    e.exceptions.Add(New Exception("ККМ не готова: " & mes))
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Обработка проведения реализации: оплата по карте, фискализация и формирование платежей
    ''' </summary>
    ''' <param name="e">Аргументы события проведения реализации</param>
    Private Sub DoCardPay(ByRef e As soldaro.shop.GlobalEvents.OrderCompleteAcceptEventArgs)
        ' Runs after the order is accepted. Failures are thrown rather than signalled with cancel,
        ' so they surface to whatever raised the event. Each stage checks the database for work
        ' already recorded, so a retry continues where the previous attempt stopped.
        If Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            If Not Program.Session.CheckConnection() Then Throw New Exception("Подключение к серверу утеряно, повторите попытку позднее")

            ' The contract's "comission" is a percentage, used when no card-specific or recorded
            ' rate overrides it. "payoffset" is the number of working days added to the order date
            ' to get the payment date.
            Dim comission As Double = CDbl(e.contract.GetEx("comission", 0))
            Dim payoffset As Integer = CInt(e.contract.GetEx("payoffset", 0))
            ' The amount the order expects to be paid by card. Amounts already paid are subtracted
            ' from it before charging.
            Dim totalorder As Double = e.order.GetOrderPayment
            Dim paid As Double

            If Not Program.Session.CheckConnection() Then Throw New Exception("Соединение с сервером баз данных утеряно, операция отменена")

            ' Исходно, пробегаем заявки и суммируем уже полученное
            Dim returns As New Collection
            Dim ids As String = ""
            ' Service-type entries are treated as links to earlier direct orders. Their "directid"
            ' values build a comma list such as "12,15" for the IN clauses below.
            For Each oe As OrderEntry In e.order.Items
                If oe.GoodData.Type = Good.Types.service Then
                    returns.Add(oe)
                    ids &= If(ids = "", "", ",") & oe.GetEx("directid", 0)
                End If
            Next
            paid = 0
            If ids.Trim <> "" Then
                ' Sums accepted card payments linked either to the direct orders containing those
                ' entries or to the entries themselves. This is the money already taken by card
                ' before this sale; it is 0 when there are no service entries.
                paid = Program.Session.ExecuteScalar(String.Format("select isnull(sum([acqAmount]),0) from [dbo].[AcquiringRecords] where [acqAccepted] = 1 
                                                    And (
	                                                    [acqLink] in (select dioGUID from [DirectOrder] where dioID in (SELECT distinct dieOrder FROM [DirectOrderEntry] where [dieID] in ({0}))) -- оплата заказы
                                                    or	[acqLink] in (SELECT dieGUID from [DirectOrderEntry] where [dieID] in ({1})) -- возраты по товарам до момента продажи
                                                    )", ids, ids), False, Nothing)
            End If
            ' A non-zero count means the terminal charge for this order was recorded on an earlier
            ' attempt, so it must not be repeated.
            Dim acqcount As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[AcquiringRecords] where [acqLink] = '" & e.order.GUID.ToString & "' and [acqAccepted] = 1", False, Nothing)

            ' Проверка для случая лечения сбоев с фискализацией и прочего,
            ' НЕ использовать в штатной работе
            If My.Computer.Keyboard.CtrlKeyDown And Rights.GetRight("acq_canskip") = "True" Then
                ' Forcing acqcount to 1 skips the terminal charge but still lets fiscalization and
                ' payment rows proceed.
                If UI.QuestionImportant("Вы действительно хотите пропустить операцию оплаты по карте? Этот режим только для исправления сбоя по кассе", Nothing) Then acqcount = 1
            End If

            ' Проверка если сумма оплаты через карточные меньше или равна уже проведенному то это значит, что эквайринг уже пробит и ввод не требуется
            If totalorder <= paid Then
                ' Example: the order total is 1000 and 1000 was prepaid, so nothing is left to
                ' charge. The terminal step is marked as done so that the receipt can still be
                ' printed.
                acqcount = 1
            End If

            ' Example: the total is 1500 and 1000 was prepaid, so the terminal is asked for 500.
            ' The same difference is stored as the record amount.
            If acqcount = 0 And totalorder - paid > 0 Then
                ' Если это первая оплата по карте и общая сумма больше оплаченного то проведём эквайринг
                Dim terminal As String = DevisionServices.GetEquaringTerminal()
                If terminal = "" Then Throw New Exception("Эквайринговая система не настроена")

                ' A declined or failed terminal operation throws its description, which aborts the
                ' handler before anything is recorded.
                Dim result As Equaring.Result = Equaring.DoPaymentGUI(terminal, totalorder - paid, -1)
                If Not result.IsOK Then Throw New Exception(result.Description)
                acqcount = 1
                Dim acq As New AcquiringRecords(0)
                ' For the bank's own cards, the contract's XML "data/comissions" list may give a
                ' rate per card name. When several nodes match, the last matching one wins.
                If result.Params("OwnCard") = 1 Then  ' Наша
                    If Not e.contract.Ex("data")("comissions") Is Nothing Then
                        Dim tcard As String = result.Params("CardName")
                        For Each node As Xml.XmlElement In e.contract.Ex("data")("comissions").ChildNodes
                            If node.GetAttribute("cardtype") = tcard Then
                                comission = CDbl(node.GetAttribute("comission"))
                            End If
                        Next
                    End If
                End If
                ' Copies the terminal response into the acquiring record. All response parameters
                ' are also stored as extra values, which is how the slip text is read back under
                ' "Cheque" further down.
                With acq
                    .Link = e.order.GUID
                    .Owner = result.Params("ClientName")
                    .Own = (result.Params("OwnCard") = 1)
                    .Comission = comission
                    .Processed = CDate(result.Params("TrxDate") & " " & result.Params("TrxTime"))
                    .Amount = totalorder - paid
                    .Card = result.Params("ClientCard")
                    .Type = result.Params("CardName")
                    .Devision = DevisionServices.CurrentDevision.ID
                    .Merchant = result.Params("MerchNum")
                    .Terminal = result.Params("TermNum")
                    .AuthCode = result.Params("AuthCode")
                    .CardExpired = result.Params("ClientExpiryDate")
                    .RRN = result.Params("RRN")
                    .Hash = result.Params("Hash")
                    .PIN = (result.Params("IsPIN") = "1")
                    For Each par As String In result.Params.AllKeys
                        .SetEx(par, result.Params(par))
                    Next
                    .Accepted = True
                    ' Надо сохранить в базе
                    If Not .Save(Nothing) Then Throw New Exception("Не удалось сохранить информацию о платеже")
                End With
                ' The card number is kept on the order so that the MoneyIO descriptions below can
                ' show it.
                e.order.SetEx("cardnumber", acq.Card)
                e.order.Save(Nothing)
            Else
                ' The terminal was not used on this pass. If the order is not fully covered by
                ' prepayments, a charge was recorded earlier, and its stored commission is reused.
                If totalorder <> paid Then
                    ' Можно уточнить как эквайринг пробивался
                    Dim ar As New AcquiringRecords(e.order.GUID, Nothing)
                    comission = ar.Comission
                    ar = Nothing
                Else
                    ' Но комиссию желательно выдавать реальную
                    comission = Program.Session.ExecuteScalar(String.Format("select isnull(avg([acqComission]),0) from [dbo].[AcquiringRecords] where [acqAccepted] = 1 
                                                        and	[acqLink] in (select dioGUID from [DirectOrder] where dioID in (SELECT distinct dieOrder FROM [DirectOrderEntry] where [dieID] in ({0})))", ids), False, Nothing)
                End If

            End If

            ' Falls back to the contract rate whenever the lookups above produced 0.
            If comission = 0 Then comission = CDbl(e.contract.GetEx("comission", 0))

            ' Здесь выписываем чек
            Dim fiscale As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & e.order.GUID.ToString & "'", False, Nothing)

            If fiscale = 0 And acqcount > 0 Then
                ' Выписываем чек на всю оставшуюся сумму, которая является остатком от оплаты через эквайринг
                If DevisionServices.CurrentDevice.KKM > 0 Then
                    Dim cash As New Cash(DevisionServices.CurrentDevice.KKM)
                    Dim org As New Organisation(cash.Firm, Nothing)

                    Dim kkm As New OnlineKKM(cash.EntryPoint)
                    Dim acq As New AcquiringRecords(e.order.GUID, Nothing)
                    ' The terminal slip goes through the register only when the workstation has no
                    ' separate printer. A failed slip print only raises an alert and does not stop
                    ' fiscalization.
                    If acq.GetEx("Cheque", "") <> "" Then
                        If DevisionServices.CurrentDevice.Printer = "" Then
                            Dim printres As OnlineKKM.OperationResult = kkm.PrintSlip(acq.GetEx("Cheque", ""))
                            If Not printres.IsOk Then
                                Alert(String.Format("Ошибка печати слипа: {0}", acq.GetEx("Cheque", "")), Nothing)
                            End If
                        End If
                    End If

                    ' Receipt header: document number, card number, cashier name and INN, and the
                    ' tax mode of the register's firm.
                    Dim nCheck As New OnlineKKM.Cheque
                    With nCheck
                        .DocumentNumber = "Реализация №" & e.order.ID
                        .DocumentInformation = "Плат. карта: " & acq.Card
                        .UserName = cash.Kassir.Name
                        .UserINN = cash.Kassir.INN
                        .NalogMode = org.NalogMode
                    End With

                    ' The setting is a comma-separated list of warehouses compared exactly, with
                    ' no trimming. When the current warehouse is listed, the optional message, QR
                    ' code and footer text from settings are added to the receipt.
                    Dim infoForWH As String() = pos.Settings.GetValueString("PrintInfoInWarehouses", "VacSettings").Split(",")
                    ' Инфо для покупателя в чеке (подвал чека) если надо
                    If infoForWH.Contains(DevisionServices.CurrentDevision.Warehouse) Then
                        Dim MsgBeforeQR As String = pos.Settings.GetValueString("MsgBeforeQR", "VacSettings")
                        Dim QRcode As String = pos.Settings.GetValueString("QRcode", "VacSettings")
                        Dim MsgAfterQR As String = pos.Settings.GetValueString("MsgAfterQR", "VacSettings")
                        If MsgBeforeQR.Trim <> "" Then nCheck.DocumentNumber &= vbCrLf & vbCrLf & MsgBeforeQR
                        If QRcode.Trim <> "" Then nCheck.DocumentBarcode = QRcode
                        If MsgAfterQR.Trim <> "" Then nCheck.DocumentInformation = MsgAfterQR & vbCrLf & nCheck.DocumentInformation
                    End If

                    ' The buyer's email from the order's client is passed to the register so that
                    ' an electronic receipt can be sent.
                    Dim cl As New Client(e.order.Getter, Nothing)
                    If cl.Email <> "" Then
                        nCheck.Email = cl.Email
                    Else
                        Dim cl2 As New Client(e.order.Getter, Nothing)
                        If cl2.Email <> "" Then nCheck.Email = cl2.Email
                    End If
                    ' When a separate printer is configured, the register does not print. An email
                    ' is then required, so a fixed placeholder address is used if the client has
                    ' none.
                    If DevisionServices.CurrentDevice.Printer <> "" Then
                        If (nCheck.Email = "") Then
                            nCheck.Email = "noreply@taxcom.ru"
                        End If
                        nCheck.PrintIt = False
                    End If

                    ' Only visible lines with a positive count and a positive paid price go on the
                    ' receipt. Each line's count and price are rounded to two decimals, and the
                    ' total is built from the rounded values. Example: 2 × 149.999 is entered as 2
                    ' × 150.00 and adds 300.00.
                    Dim fiscalsumm As Double = 0
                    For Each oe As OrderEntry In e.order.Items
                        If oe.PrintVisible And oe.Count > 0 And oe.PayPrice > 0 Then
                            Dim code As String = ""
                            If oe.GoodData.GetDefinition.ShowCode Then code = oe.Code
                            Dim gname As String = oe.Name
                            If gname = "" Then gname = oe.GoodData.Name
                            ' Marked goods must have a linked marking record, a count of exactly
                            ' one and a code that the query still finds unsold. Any violation
                            ' throws before the register is called.
                            If oe.IsMarked And oe.MarkID = 0 Then Throw New Exception("Ошибка привязки кода маркировки для позиции " & oe.Name)
                            ' Проверяем код маркировки (КИЗ)
                            Dim marker As String = ""
                            If oe.MarkID <> 0 Then
                                ' при сканировании GoodsMarkirovka.gmkSaleDocument попадает в нашу кладовку
                                ' чтобы второй раз не выберается этот код, ставим проверку чтобы GoodsMarkirovka.gmkSaleDocument было пустое
                                marker = Program.Session.ExecuteScalar("SELECT [gmkKIZ] FROM [de].[dbo].[GoodsMarkirovka] WHERE [gmkSaleDocument] is null and gmkID = " & oe.MarkID, False, Nothing)
                                If marker Is Nothing Then
                                    Throw New Exception("Ошибка привязки кода маркировки в позиции " & oe.Name)
                                End If
                            End If

                            ' Проверим не случилась ли ошибка и не пытаемся ли мы продать маркированные товар в количестве 2,3,19 и т.п.
                            If oe.IsMarked AndAlso oe.Count <> 1 Then
                                Throw New Exception("Попытка продать маркированный товар в количестве более одного " & oe.Name)
                            End If

                            ' Проверяем в одном месте
                            If oe.IsMarked And marker = "" Then
                                Throw New Exception("Ошибка определения кода маркировки для " & oe.Name)
                            End If

                            ' Count and price are rounded the same way as the running total, so
                            ' the single payment matches the sum of the lines.
                            Dim item As New OnlineKKM.Cheque.Item With {.Name = gname,
                                                    .Count = Math.Round(oe.Count, 2, MidpointRounding.AwayFromZero),
                                                    .Price = Math.Round(oe.PayPrice, 2, MidpointRounding.AwayFromZero),
                                                    .NalogTax = OnlineKKM.GetNalogByRate(oe.Nalog, OnlineKKM.Cheque.Item.NalogTaxes.Nds20),
                                                    .MarkKIZ = marker
                                                    }
                            With item
                                ' Names starting with "Масло " are sent as excise goods. Work
                                ' entries are sent as services and everything else as goods, all
                                ' with full settlement.
                                If oe.Name.StartsWith("Масло ") Then
                                    .ItemType = OnlineKKM.Cheque.Item.ItemTypes.Excise
                                Else
                                    If oe.EntryType = soldaro.shop.OrderEntry.EntryTypes.etWork Then
                                        .ItemType = OnlineKKM.Cheque.Item.ItemTypes.Service
                                    Else
                                        .ItemType = OnlineKKM.Cheque.Item.ItemTypes.Item
                                    End If
                                End If
                                .PaymentMode = OnlineKKM.Cheque.Item.PaymentModes.FullRaschet
                            End With
                            nCheck.Items.Add(item)
                            fiscalsumm += Math.Round(oe.Count, 2, MidpointRounding.AwayFromZero) * Math.Round(oe.PayPrice, 2, MidpointRounding.AwayFromZero)
                        End If
                    Next

                    ' One card payment covers the whole rounded total of the printed lines.
                    nCheck.Payments.Add(New OnlineKKM.Cheque.Payment() With {.Sum = Math.Round(fiscalsumm, 2, MidpointRounding.AwayFromZero), .Type = OnlineKKM.Cheque.Payment.PaymentTypes.Card})

                    ' Sends the sale receipt to the register.
                    Dim result As OnlineKKM.OperationResult = kkm.Sale(nCheck)
                    If result.IsOk Then
                        ' Keeps the stored register serial in step with the one reported by the
                        ' register.
                        If result.Results("SerialNumber") <> cash.Serial Then
                            cash.Serial = result.Results("SerialNumber")
                            cash.Save(Nothing)
                        End If

                        ' Builds the CashRecords row linked to the order GUID. That row is what
                        ' later duplicate checks count. The stored sum is the order total, not the
                        ' receipt total. Optional fiscal fields are added only when the register
                        ' returned them.
                        Dim sqls As New classSQLCollection
                        With sqls
                            .Add("cshLink", e.order.GUID, False)
                            If result.Results("CheckDate") <> "" Then
                                .Add("[cshDate]", CDate(result.Results("CheckDate")), False)
                            End If
                            .Add("[cshType]", 3, False) ' Повторный чек. Временно
                            .Add("[cshCash]", cash.ID, False)
                            .Add("[cshSumm]", e.order.GetSumm(), False)
                            .Add("[cshComment]", "Оплата (эквайринг) по реализации №" & e.order.ID & " от " & e.order.Date.ToShortDateString, False)
                            If result.Results("Session") <> "" Then
                                .Add("[cshSession]", CInt(result.Results("Session")), False)
                            End If
                            If result.Results("DocNumber") <> "" Then
                                .Add("[cshDocNumberAll]", CInt(result.Results("DocNumber")), False)
                            End If
                            If result.Results("CheckInSession") <> "" Then
                                .Add("[cshDocNumber]", CInt(result.Results("CheckInSession")), False)
                            End If
                            If result.Results("RNKKT") <> "" Then
                                .Add("[cshKKT]", result.Results("RNKKT"), False)
                            End If
                            If result.Results("FN") <> "" Then
                                .Add("[cshFP]", result.Results("FN"), False)
                            End If
                            If result.Results("FiscalSign") <> "" Then
                                .Add("[cshSign]", result.Results("FiscalSign"), False)
                            End If
                        End With

                        ' Execute reports failure through LastException, so it is checked and
                        ' rethrown explicitly.
                        Program.Session.Execute("insert into [dbo].[CashRecords] " & sqls.InsertData, False, Nothing)
                        If Not Program.Session.LastException Is Nothing Then Throw Program.Session.LastException

                        ' Узнаем надо ли печатать чеки
                        If DevisionServices.CurrentDevice.Printer <> "" Then
                            ' Loads the receipt just saved so that it can be printed on the
                            ' workstation printer. If none is found, the handler warns and returns
                            ' before the payment and commission rows below are queued.
                            Dim cr As New CashRecords(e.order.GUID, Nothing)
                            If cr.IsNew Then
                                Warning("По текущей реализации не формировались кассовые чеки.", Nothing)
                                Exit Sub
                            End If
                            cr.PrintByRealisation(DevisionServices.CurrentDevice.Printer)
                        End If

                    Else
                        ' Что то пошло не так, собираем сообщение об ошибке
                        Dim mes As String = ""
                        For Each exc As String In result.Exceptions
                            mes &= If(mes = "", "", vbCrLf) & exc
                        Next
                        If mes = "" Then mes = "Непредвиденная проблема при фискализации. Обратитесь к администратору"
                        Throw New Exception(mes)
                    End If
                End If
            End If

            ' Комиссию вычитаем из суммы график платежа
            Dim cms As Double = Math.Round(totalorder * comission / 100, 2, MidpointRounding.AwayFromZero)
            totalorder -= cms

            ' Основная оплата
            Dim pay As New MoneyIO(0, Nothing)
            With pay
                .Date = e.order.Date
                .PayDate = WorkDays.AddWorkDays(e.order.Date, payoffset)
                .Description = "Банковская карта (" & e.order.GetEx("cardnumber", "") & "), заказ №" & e.order.ID
                .Link = e.order.GUID
                .Sum -= totalorder
                .Type = MoneyIO.Types.Payment ' По бн
                .State = MoneyIO.States.Executed ' По бн
                .IsInput = False
                .Devision = e.order.Devision
                .Contract = e.contract.ID
            End With
            e.sqls.Add(pay.SaveSQL)

            ' Комиссия
            pay = New MoneyIO(0, Nothing)
            With pay
                .Date = e.order.Date
                .PayDate = WorkDays.AddWorkDays(e.order.Date, payoffset)
                .Description = "Комиссия банка по эквайрингу (" & e.order.GetEx("cardnumber", "") & "), заказ №" & e.order.ID
                .Link = e.order.GUID
                .Sum = cms
                .Type = MoneyIO.Types.Payment ' По бн
                .State = 0 ' По бн
                .IsInput = True
                .Devision = e.order.Devision
                .Contract = e.contract.ID
            End With
            If MoneyIOFilter(pay, e.order, e.contract, Nothing) Then
                e.sqls.Add(pay.SaveSQL)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Un-accepting removes every MoneyIO row linked to the order, both payment and commission.
    ''' Acquiring and cash records are kept, so a later acceptance skips the terminal charge and the
    ''' receipt.
    ''' </summary>
    Private Sub UnDoCardPay(ByRef e As soldaro.shop.GlobalEvents.OrderCompleteAcceptEventArgs)
        If Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.order.GUID.ToString & "'")
        End If
    End Sub

    ''' <summary>
    ''' Taking a card client return out of the accepted state needs explicit confirmation. Declining
    ''' cancels the operation with an explanation.
    ''' </summary>
    Private Sub DoReturnUnCheck(ByRef e As soldaro.shop.GlobalEvents.WareDocumentEventArgs)
        If (e.document.Type = WareDocument.Types.ClientReturn Or e.document.Type = WareDocument.Types.ClientReturnNoChange) And Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            If Not UI.Question("Снятие с проведения возврата по эквайрингу не вернет оплату покупателя и не даст провести повторно без карты. Вы настаиваете на отмене?", Nothing) Then
                e.cancel = True
                e.exceptions.Add(New Exception("По всем эквайринговым операциям формируется возврат. Поэтому, нельзя снимать с проведения"))
            End If
        End If

    End Sub

    Private Sub DoReturnCheck(ByRef e As soldaro.shop.GlobalEvents.WareDocumentEventArgs)
        If (e.document.Type = WareDocument.Types.ClientReturn Or e.document.Type = WareDocument.Types.ClientReturnNoChange) And Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            ' Возвращаем, проведение без провденного чека 
        End If

    End Sub

    ''' <summary>
    ''' Handles acceptance of client returns (both return types) under this contract. A register is
    ''' required because the refund must be fiscalized.
    ''' </summary>
    Private Sub DoReturnCardPay(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
        Dim cash As Cash

        If Not (e.document.Type <> WareDocument.Types.ClientReturn AndAlso e.document.Type <> WareDocument.Types.ClientReturnNoChange) AndAlso e.contract IsNot Nothing AndAlso e.contract.Type = ID Then
            ' Возвращаем, проведение

            If DevisionServices.CurrentDevice.KKM = 0 Then Throw New Exception("Исходная реализация была фискализирована. Возврат без чека не допустим. Перейдите на рабочее место с ККМ.")
            cash = New Cash(DevisionServices.CurrentDevice.KKM)
            Dim kkm As New OnlineKKM(cash.EntryPoint)

            Dim totalsumm As Double = 0
            For Each item As WareDocumentsEntry In e.document.Items
                totalsumm += Math.Round(item.Count * item.Price, 2, MidpointRounding.AwayFromZero)
            Next
            Dim payoffset As Integer = CInt(e.contract.GetEx("payoffset", 0))

            If Not Program.Session.CheckConnection() Then Throw New Exception("Соединение с сервером баз данных утеряно, операция отменена")

            ' Эквайринговая операция. Провести возврат
            ' Проверяем - возможно он уже пробит
            Dim iacq As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[AcquiringRecords] where [acqLink] = '" & e.document.GUID.ToString & "' and [acqAccepted] = 1", False, Nothing)
            If iacq = 0 Then
                ' Необходимо инициировать возврат на эквайринговой операции которя сделана ранее
                ' Эквайринг определяем по возвращаемому заказу
                Dim terminal As String = DevisionServices.GetEquaringTerminal()
                If terminal = "" Then Throw New Exception("Эквайринговая система не настроена")
                ' The document must carry the numeric ID of the original order under
                ' "returnorder". An empty value makes CInt throw.
                Dim ro As New Order(CInt(e.document.GetEx("returnorder", "")), Nothing)
                ' Карта и владелец исходной оплаты подставляются для удобства, но могут быть пропущены
                Dim card As String = ""
                Dim owner As String = ""
                Dim ar As New AcquiringRecords(ro.GUID, Nothing)
                ' The original payment's card and owner are suggested to the terminal. With Ctrl
                ' held and the "acq_allowany" right, they are left empty so that any card can be
                ' used.
                If ar.ID > 0 Then
                    If Not (My.Computer.Keyboard.CtrlKeyDown And Rights.GetRight("acq_allowany") = "True") Then
                        card = ar.Card
                        owner = ar.Owner
                    End If
                End If
                Dim result As Equaring.Result = Equaring.DoReturnGUI(terminal, totalsumm, -1, card, owner)
                If result.IsOK Then
                    ' The refund slip is always printed on the register, and its result is not
                    ' checked.
                    kkm.PrintSlip(result.Params("Cheque"))
                    Dim acq As New AcquiringRecords(0)
                    With acq
                        .Link = e.document.GUID
                        .Owner = result.Params("ClientName")
                        .Own = (result.Params("OwnCard") = 1)
                        .Processed = CDate(result.Params("TrxDate") & " " & result.Params("TrxTime"))
                        ' The refund is stored as a negative amount, so summing a sale and its
                        ' return in AcquiringRecords nets them.
                        .Amount = -totalsumm
                        .Card = result.Params("ClientCard")
                        .Type = result.Params("CardName")
                        .Devision = DevisionServices.CurrentDevision.ID
                        .Merchant = result.Params("MerchNum")
                        .Terminal = result.Params("TermNum")
                        .AuthCode = result.Params("AuthCode")
                        .CardExpired = result.Params("ClientExpiryDate")
                        .RRN = result.Params("RRN")
                        .Hash = result.Params("Hash")
                        .PIN = (result.Params("IsPIN") = "1")
                        For Each par As String In result.Params.AllKeys
                            .SetEx(par, result.Params(par))
                        Next
                        If Not .Save(Nothing) Then
                            Throw New Exception("При записи эквайринговой операции произошла ошибка")
                        End If
                    End With
                Else
                    Throw New Exception(result.Description)
                End If

            End If

            ' Проверка фискализации и формирование чека
            Dim fiscale As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & e.document.GUID.ToString & "'", False, Nothing)
            If fiscale = 0 Then

                ' Чек возврата
                Dim nCheck As New OnlineKKM.Cheque With {.DocumentNumber = "Возврат №" & e.document.ID,
                                                            .UserName = cash.Kassir.Name,
                                                            .UserINN = cash.Kassir.INN,
                                                            .EnableCheckSumm = False}
                For Each item As WareDocumentsEntry In e.document.Items
                    Dim code As String = ""
                    If item.GoodData.GetDefinition.ShowCode Then code = item.Code
                    Dim gname As String = item.Name
                    If gname = "" Then gname = item.GoodData.Name

                    Dim it As New OnlineKKM.Cheque.Item With {.Name = gname, .Count = item.Count, .Price = item.Price, .NalogTax = OnlineKKM.GetNalogByRate(item.Nalog, OnlineKKM.Cheque.Item.NalogTaxes.Nds20)}
                    With it
                        If item.Name.StartsWith("Масло ") Then
                            .ItemType = OnlineKKM.Cheque.Item.ItemTypes.Excise
                        Else
                            ' В отличие от розничной реализации не разделяем на услуги и товары
                            .ItemType = OnlineKKM.Cheque.Item.ItemTypes.Item
                        End If
                        .PaymentMode = OnlineKKM.Cheque.Item.PaymentModes.FullRaschet
                    End With
                    nCheck.Items.Add(it)
                Next
                nCheck.Payments.Add(New OnlineKKM.Cheque.Payment() With {.Sum = Math.Round(totalsumm, 2, MidpointRounding.AwayFromZero), .Type = OnlineKKM.Cheque.Payment.PaymentTypes.Card})
                ' Sends the return receipt to the register. On success, a CashRecords row with a
                ' negative sum is stored for the document.
                Dim result As OnlineKKM.OperationResult = kkm.Returns(nCheck)
                If result.IsOk Then
                    If result.Results("SerialNumber") <> cash.Serial Then
                        cash.Serial = result.Results("SerialNumber")
                        cash.Save(Nothing)
                    End If

                    Dim sqls As New classSQLCollection
                    With sqls
                        .Add("cshLink", e.document.GUID, False)
                        If result.Results("CheckDate") <> "" Then
                            .Add("[cshDate]", CDate(result.Results("CheckDate")), False)
                        End If
                        .Add("[cshType]", 3, False) ' Повторный чек. Временно
                        .Add("[cshCash]", cash.ID, False)
                        .Add("[cshSumm]", -totalsumm, False)
                        .Add("[cshComment]", "Возврат (эквайринг) №" & e.document.ID & " от " & e.document.Date.ToShortDateString & " по реализации №" & e.document.GetEx("returnorder", 0), False)
                        If result.Results("Session") <> "" Then
                            .Add("[cshSession]", CInt(result.Results("Session")), False)
                        End If
                        If result.Results("DocNumber") <> "" Then
                            .Add("[cshDocNumberAll]", CInt(result.Results("DocNumber")), False)
                        End If
                        If result.Results("CheckInSession") <> "" Then
                            .Add("[cshDocNumber]", CInt(result.Results("CheckInSession")), False)
                        End If
                        If result.Results("RNKKT") <> "" Then
                            .Add("[cshKKT]", result.Results("RNKKT"), False)
                        End If
                        If result.Results("FN") <> "" Then
                            .Add("[cshFP]", result.Results("FN"), False)
                        End If
                        If result.Results("FiscalSign") <> "" Then
                            .Add("[cshSign]", result.Results("FiscalSign"), False)
                        End If
                    End With

                    Program.Session.Execute("insert into [dbo].[CashRecords] " & sqls.InsertData, False, Nothing)
                    ' Insert errors surface only through LastException, so they are rethrown here.
                    If Not Program.Session.LastException Is Nothing Then Throw Program.Session.LastException
                Else
                    ' Что то пошло не так, собираем сообщение об ошибке
                    Dim mes As String = ""
                    ' Joins register errors, with a generic message when none were returned.
                    For Each exc As String In result.Exceptions
                        mes &= If(mes = "", "", vbCrLf) & exc
                    Next
                    If mes = "" Then mes = "Непредвиденная проблема при фискализации. Обратитесь к администратору"
                    Throw New Exception(mes)
                End If
            End If

            ' A single outgoing MoneyIO row for the rounded refund total, due on the document
            ' date. Unlike a sale, there is no pay offset and no commission row.
            Dim pay As New MoneyIO(0, Nothing)
            With pay
                .Contract = e.contract.ID
                .Link = e.document.GUID
                .Sum = Math.Round(totalsumm, 2, MidpointRounding.AwayFromZero)
                .IsInput = False
                .State = MoneyIO.States.Executed
                .Devision = e.document.Devision

                .Description = "Возврат покупателя №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", по реализации №" & e.document.GetEx("returnorder", "н/д")
                .Date = e.document.Date
                .PayDate = e.document.Date
                e.sql.Add(pay.ScriptInsert)
            End With

        End If
    End Sub

    ''' <summary>
    ''' Removes only the MoneyIO rows for the return. The terminal refund and receipt records
    ''' remain, so re-accepting does not refund the card again.
    ''' </summary>
    Private Sub UnDoReturnCardPay(ByRef e As soldaro.shop.GlobalEvents.WareDocumentAcceptArgs)
        If (e.document.Type = WareDocument.Types.ClientReturn Or e.document.Type = WareDocument.Types.ClientReturnNoChange) And Not e.contract Is Nothing AndAlso e.contract.Type = ID Then
            ' Снимаем / отменяем проведение возврата
            e.sql.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
        End If
    End Sub

    ''' <summary>
    ''' Процедура снимает блокировку заказов, связанных с документом, при возврате документа
    ''' </summary>
    ''' <param name="e">Аргументы события возврата</param>
    Private Sub DisableDocumentFromOrders(ByRef e As soldaro.shop.GlobalEvents.DocumentEventArgs)
        ' Skipped when the event is already cancelled.
        If e.cancel Then Exit Sub
        ' For type 2 or sale documents under this contract, resets the lock level to 0. This
        ' applies to orders linked to the document and to orders whose ordIncluded points at a
        ' linked order. Each update also increments ordSaveVersion.
        If (e.document.Type = 2 Or e.document.Type = Contract.Documents.Реализация) And e.contract.Type = ID Then
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")

        End If
    End Sub

    ''' <summary>
    ''' Процедура блокирует заказы, связанные с документом, при выдаче документа
    ''' </summary>
    ''' <param name="e">Аргументы события выдачи</param>
    Private Sub EnableOrdersWithDocument(ByRef e As soldaro.shop.GlobalEvents.DocumentEventArgs)
        ' The mirror of the return handler: sets lock level 1 on the same two groups of orders.
        ' Here the cancel check runs only after the document-type and contract test.
        If (e.document.Type = 2 Or e.document.Type = Contract.Documents.Реализация) And e.contract.Type = ID Then
            If e.cancel Then Exit Sub
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        End If
    End Sub

End Class
