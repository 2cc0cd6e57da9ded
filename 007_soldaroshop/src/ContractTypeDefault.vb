' Implements a cash retail contract type whose fixed properties describe it, and whose real work
' happens in handlers subscribed to GlobalEvents in the constructor. Each handler acts only when
' the event's contract Type equals ID, which is 0. When an order completes, OnOrderBeforeCompleted
' validates the order and the register first, and then OnOrderCompleteAccept prints a fiscal sale
' receipt through OnlineKKM, stores it in CashRecords and queues a MoneyIO row. Return documents
' get a fiscal return receipt and a MoneyIO row the same way. The uncomplete, unaccept, return and
' output handlers undo that work or change the lock level of the linked orders. All handlers share
' Program.Session and the current device settings.
Imports soldaro.services.SQL
Imports soldaro.pos
Imports soldaro.pos.SQL
Imports soldaro.std
Imports taa.ui.UI

Public Class ContractTypeDefault
    Inherits ContractType

    ''' <summary>
    ''' Always True, so orders are never blocked here. Blocking checks run in
    ''' OnOrderBeforeCompleted.
    ''' </summary>
    Public Overrides Function CanComplete(ByRef ord As Order) As Boolean
        Return True
    End Function

    Public Overrides Function CheckCapability(ByRef cl As Client) As Boolean
        ' Only clients whose Type is exactly 1 qualify. Any other value returns False.
        Return (cl.Type = 1)
    End Function

    Public Overrides ReadOnly Property AllowSwithGetter As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property AllowSwithPayer As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Needs the right "contract_0" (built from ID) to equal exactly "Create". Editing is allowed
    ''' only when no order is passed. The result is the edit form's result, so cancelling the form
    ''' gives False.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If Rights.GetRight("contract_" & ID) <> "Create" Then
            Warning("Нет доступа")
            Return False
        End If
        If ord IsNot Nothing Then
            Warning("Редактирование данного договора не допустимо")
            Return False
        End If
        Dim f As New frmSaleContract
        If f.Edit(cont) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' No rounding is applied to discounts for this contract type.
    ''' </summary>
    Public Overrides ReadOnly Property DiscountRounding As Rounding
        Get
            Return Rounding.none
        End Get
    End Property

    ''' <summary>
    ''' Every event handler below compares the contract's Type with this 0 to decide whether the
    ''' event is its own.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Кассы"
        End Get
    End Property

    ''' <summary>
    ''' This type has no report form, so callers receive Nothing.
    ''' </summary>
    Public Overrides Function LoadReport(doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Розница (наличный расчет)"
        End Get
    End Property

    ''' <summary>
    ''' Shows an alert and returns False, so the caller's print step does not go on.
    ''' </summary>
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Alert("Данная форма договора не имеет печатной формы")
        Return False
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property

    ''' <summary>
    ''' Each instance adds its handlers to the shared GlobalEvents. They stay attached for as long
    ''' as those events hold the delegates.
    ''' </summary>
    Public Sub New()
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OnOrderBeforeCompleted
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnOrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OnOrderUnCompleteAccept
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf OnWareDocumentCompleteAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf OnWareDocumentCompleteUnAccept
        AddHandler GlobalEvents.DocumentReturn, AddressOf OnDocumentReturn
        AddHandler GlobalEvents.DocumentOutput, AddressOf OnDocumentOutput
    End Sub

    ''' <summary>
    ''' Leaves at once if another handler already cancelled. Otherwise the checks run in order, and
    ''' the first failure sets cancel, adds one exception and returns, so the caller gets at most
    ''' one message from here.
    ''' </summary>
    Private Sub OnOrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        If e.cancel Then Return
        If e.contract IsNot Nothing AndAlso e.contract.Type = Me.ID Then
            If e.ord.IsNew Then
                e.cancel = True
                e.exceptions.Add(New Exception("Оплата: не возможно прикрепить оплату к несохраненному заказу"))
                Return
            ElseIf e.ord.Contract <= 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Оплата: не возможно прикрепить оплату к выбранному договору"))
                Return
            ElseIf e.contract.EndDate <> CDate(Nothing) AndAlso e.contract.EndDate < e.ord.Date Then
                e.cancel = True
                e.exceptions.Add(New Exception("Договор больше не действует"))
                Return
            End If


            ' Dummy goods are rejected only when the "cash_dummy" right is the exact string
            ' "False". Any other value lets them through.
            If Rights.GetRight("cash_dummy") = "False" Then
                For Each en As OrderEntry In e.ord.Items
                    If en.GoodData.Type = Good.Types.Dummy Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("Запрещено проводить товар заглушку"))
                        Return
                    End If
                Next
            End If

            ' Counts receipts already stored for this order. If one exists, the register checks
            ' below are skipped, because OnOrderCompleteAccept uses the same count and will not
            ' print again.
            Dim m As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" + e.ord.GUID.ToString + "'")

            ' A KKM value of 0 or less means no register is configured, so an order can complete
            ' without any register check.
            If DevisionServices.CurrentDevice.KKM > 0 And m = 0 Then
                Dim cash As New Cash(DevisionServices.CurrentDevice.KKM)
                If Not cash.IsActive Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Текущая ККМ (" + cash.Title + ") не активна. Укажите в настройках действующую ККМ."))
                    Return

                End If
                Dim kkmu As New device.client.OnlineKKM(cash.EntryPoint)
                ' Test probes the register. On failure, all its messages are joined with line
                ' breaks into one exception; for example, "A" and "B" become "A", a newline, then
                ' "B".
                Dim r = kkmu.Test
                If Not r.IsOk Then
                    e.cancel = True
                    Dim ose As String = ""
                    For Each s As String In r.Exceptions
                        ose += If(ose = "", "", vbCrLf) & s
                    Next
                    e.exceptions.Add(New Exception("ККМ не готова: " + ose))

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Failures here are thrown, not collected, so they leave through whoever raised
    ''' OrderCompleteAccept. Unlike the pre-check, this handler does not test ea.contract for
    ''' Nothing.
    ''' </summary>
    Private Sub OnOrderCompleteAccept(ByRef ea As GlobalEvents.OrderCompleteAcceptEventArgs)
        If ea.contract.Type <> Me.ID Then
            Return
        End If


        ' The connection is checked before anything is sent to the register.
        If Not Program.Session.CheckConnection() Then
            Throw New System.Exception("Подключение к серверу утеряно, повторите попытку позднее")
        End If

        Dim m As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" + ea.order.GUID.ToString + "'")


        ' Prints a receipt only when a register is configured, no receipt is stored yet, and the
        ' order's "nocheck" extra is not "True". The extra defaults to "False" when absent. A
        ' repeated completion therefore never prints twice.
        If (DevisionServices.CurrentDevice.KKM > 0) And m = 0 And ea.order.GetEx("nocheck", "False") <> "True" Then

            Dim cash As New Cash(DevisionServices.CurrentDevice.KKM)
            Dim fir As New Organisation(cash.Firm)
            ' The receipt header takes the cashier's name and INN from the cash record and the tax
            ' mode from the cash's firm.
            Dim ch As New device.client.OnlineKKM.Cheque
            ch.DocumentNumber = "Реализация №" & ea.order.ID
            ch.UserName = cash.Kassir.Name
            ch.UserINN = cash.Kassir.INN
            ch.NalogMode = fir.NalogMode

            'Добавление в чек дополнительной информации
            ' Entries are split on commas without trimming, so each must match the warehouse
            ' exactly, with no spaces.
            Dim ws = soldaro.pos.Settings.GetValueString("PrintInfoInWarehouses", "VacSettings").Split(",")
            If ws.Contains(DevisionServices.CurrentDevision.Warehouse) Then
                Dim tb = soldaro.pos.Settings.GetValueString("MsgBeforeQR", "VacSettings")
                Dim qr = soldaro.pos.Settings.GetValueString("QRcode", "VacSettings")
                Dim ts = soldaro.pos.Settings.GetValueString("MsgAfterQR", "VacSettings")
                ' Each setting is used only if it is non-blank after trimming, but the untrimmed
                ' text is what goes on the receipt. The text before the QR code follows two line
                ' breaks after DocumentNumber. The text after it is placed ahead of any existing
                ' DocumentInformation.
                If tb.Trim <> "" Then
                    ch.DocumentNumber &= vbCrLf & vbCrLf & tb
                End If
                If qr.Trim <> "" Then
                    ch.DocumentBarcode = qr
                End If
                If ts.Trim <> "" Then
                    ch.DocumentInformation = ts & vbCrLf & ch.DocumentInformation
                End If
            End If


            'email
            Dim cl As New Client(ea.order.Getter)
            If cl.Email <> "" Then
                ch.Email = cl.Email

            Else
                Dim vcl As New Client(ea.order.Client)
                If vcl.Email <> "" Then
                    ch.Email = vcl.Email
                End If
            End If

            ' With a local printer, the register is told not to print and gets a fixed fallback
            ' email if none was found. The paper copy is printed later through
            ' CashRecords.PrintByRealisation.
            If DevisionServices.CurrentDevice.Printer <> "" Then
                If ch.Email = "" Then ch.Email = "noreply@taxcom.ru"
                ch.PrintIt = False
            End If
            ' Only visible entries with a positive count and positive pay price become receipt
            ' lines. The payment sum below still comes from GetSumm, not from these lines.
            For Each e As OrderEntry In ea.order.Items
                If e.PrintVisible And e.Count > 0 And e.PayPrice > 0 Then
                    Dim sCode As String = ""
                    If e.GoodData.GetDefinition.ShowCode Then
                        sCode = e.Code
                    End If
                    Dim sName As String = e.Name
                    If sName = "" Then sName = e.GoodData.Name

                    'Привязка по маркировке
                    If e.IsMarked And e.MarkID = 0 Then
                        Throw New System.Exception("Ошибка привязки кода маркировки для позиции " & e.Name)
                    End If
                    Dim markcod As String = ""
                    If e.MarkID <> 0 Then
                        ' The query returns a row only while the code has no sale document, so a
                        ' code that is already sold yields Nothing.
                        markcod = Program.Session.ExecuteScalar("SELECT [gmkKIZ] FROM [de].[dbo].[GoodsMarkirovka] WHERE [gmkSaleDocument] is null and gmkID = " & e.MarkID)
                        If markcod Is Nothing Then
                            Throw New System.Exception("Ошибка привязки кода маркировки в позиции " & e.Name)
                        End If
                    End If
                    If e.IsMarked Then
                        ' Any count other than 1 is rejected, including fractions such as 0.5.
                        If e.Count <> 1 Then
                            Throw New System.Exception("Попытка продать маркированный товар в количестве более одного " & e.Name)
                        End If
                    End If
                    If (e.IsMarked And markcod = "") Then
                        Throw New System.Exception("Ошибка определения кода маркировки для " & e.Name)
                    End If

                    'Деление на номенклатуру
                    Dim ite As device.client.OnlineKKM.Cheque.Item = New device.client.OnlineKKM.Cheque.Item With {
                        .Name = sName,
                        .Count = e.Count,
                        .Price = e.PayPrice,
                        .Discount = 0,
                        .MarkKIZ = markcod,
                        .NalogTax = device.client.OnlineKKM.GetNalogByRate(e.Nalog, device.client.OnlineKKM.Cheque.Item.NalogTaxes.НДС18)}
                    ' The name prefix test comes first, so a matching work entry is sent as Excise
                    ' rather than Service. Entries that are not work entries become Good.
                    If e.Name.StartsWith("Масло ") Then
                        ite.ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.Excise
                    ElseIf e.EntryType = OrderEntry.EntryTypes.etWork Then
                        ite.ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.Service
                    Else
                        ite.ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.Good
                    End If

                    'Скидка
                    If e.DiscountedPrice > e.PayPrice Then
                        ite.Discount = Math.Round((e.DiscountedPrice - e.PayPrice) * e.Count, 2, MidpointRounding.AwayFromZero)
                    End If
                    ite.PaymentMode = device.client.OnlineKKM.Cheque.Item.PaymentModes.Полный_расчет
                    ch.Items.Add(ite)
                End If
            Next

            ' The whole order total goes in as one cash payment.
            ch.Payments.Add(New device.client.OnlineKKM.Cheque.Payment With {
                .Sum = ea.order.GetSumm,
                .Type = device.client.OnlineKKM.Cheque.Payment.PaymentTypes.Наличные
            })
            Dim kkm As New device.client.OnlineKKM(cash.EntryPoint)

            ' On success, a register serial that differs from the stored one is saved back to the
            ' cash record first.
            Dim result = kkm.Sale(ch)
            If result.IsOk Then
                If result.Results("SerialNumber") <> cash.Serial Then
                    cash.Serial = result.Results("SerialNumber")
                    cash.Save()
                End If

                ' Builds the CashRecords row linked to the order GUID, with cshType 0; the return
                ' path below never sets cshType. Optional fields are added only when the register
                ' returned them. CDate and CInt throw if the returned text cannot be converted.
                Dim cShelf As New classSQLCollection
                With cShelf
                    .Add("cshLink", ea.order.GUID)
                    If result.Results("CheckDate") <> "" Then
                        .Add("[cshDate]", CDate(result.Results("CheckDate")))
                    End If
                    .Add("[cshType]", 0)
                    .Add("[cshCash]", cash.ID)
                    .Add("[cshSumm]", ea.order.GetSumm)
                    .Add("[cshComment]", "Оплата по реализации №" & ea.order.ID & " от " & ea.order.Date.ToShortDateString)
                    If result.Results("Session") <> "" Then
                        .Add("[cshSession]", CInt(result.Results("Session")))
                    End If
                    If result.Results("DocNumber") <> "" Then
                        .Add("[cshDocNumberAll]", CInt(result.Results("DocNumber")))
                    End If
                    If result.Results("CheckInSession") <> "" Then
                        .Add("[cshDocNumber]", CInt(result.Results("CheckInSession")))
                    End If
                    If result.Results("RNKKT") <> "" Then
                        .Add("[cshKKT]", result.Results("RNKKT"))
                    End If
                    If result.Results("FN") <> "" Then
                        .Add("[cshFP]", result.Results("FN"))
                    End If
                    If result.Results("FiscalSign") <> "" Then
                        .Add("[cshSign]", result.Results("FiscalSign"))
                    End If
                End With
                ' A failed insert is detected through Session.LastException and rethrown, which
                ' stops the handler before the MoneyIO step.
                Program.Session.Execute("insert into [dbo].[CashRecords] " & cShelf.InsertData)
                If Program.Session.LastException IsNot Nothing Then
                    Throw Program.Session.LastException
                End If
                'Печать кассового чека
                If DevisionServices.CurrentDevice.Printer <> "" Then
                    ' Reads back the stored receipts for the order to print them. If none are
                    ' found, a warning is shown and the handler returns, which also skips the
                    ' MoneyIO step below.
                    Dim cashr As New CashRecords(ea.order.GUID)

                    If cashr.IsNew Then
                        Warning("По текущей реализации не формировались кассовые чеки.")
                        Return
                    End If

                    cashr.PrintByRealisation(DevisionServices.CurrentDevice.Printer)
                End If
            Else
                ' The register's messages are joined one per line. A generic text replaces an
                ' empty result, so the thrown exception always has a message.
                Dim ose As String = ""
                For Each s As String In result.Exceptions
                    ose += If(ose = "", "", vbCrLf) & s
                Next
                If ose = "" Then
                    ose = "Непредвиденная проблема при фискализации. Обратитесь к администратору"
                End If
                Throw New System.Exception(ose)
            End If
        End If


        ' Runs whether or not a receipt was printed. It records an executed outgoing payment whose
        ' Sum is the order payment negated, so a payment of 1500 gives -1500. It is dated
        ' FirstComplete, or Now if that date is unset, and is queued only when MoneyIOFilter
        ' returns True.
        Dim cl1 As New Client(ea.contract.Client)
        Dim mio As New MoneyIO
        With mio
            .Link = ea.order.GUID
            .Sum = -ea.order.GetOrderPayment
            .Contract = ea.contract.ID
            .State = MoneyIO.States.Executed
            .IsInput = False
            .Devision = ea.order.Devision
            .Description = "Реализация №" & ea.order.ID
            If ea.order.FirstComplete <> CDate(Nothing) Then
                .Date = ea.order.FirstComplete
                .PayDate = ea.order.FirstComplete
            Else
                .Date = Now
                .PayDate = Now
            End If
            If MoneyIOFilter(mio, ea.order, ea.contract, cl1) Then ea.sqls.Add(mio.ScriptInsert)

        End With
        ' A "nocheck" order is locked (lock level 1) here, in the same batch as the completion.
        ' OnOrderUnCompleteAccept sets it back to 0.
        If ea.order.GetEx("nocheck", "False") = "True" Then
            ea.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID = " + ea.order.ID.ToString)
        End If

    End Sub


    ''' <summary>
    ''' Undoes the completion. A "nocheck" order is unlocked, and every MoneyIO row linked to the
    ''' order GUID is deleted. CashRecords rows are not touched.
    ''' </summary>
    Private Sub OnOrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract.Type = Me.ID Then

            If e.order.GetEx("nocheck", "False") = "True" Then
                e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID = " + e.order.ID.ToString)
            End If

            e.sqls.Add("delete from dbo.MoneyIO where pioLink = '" + e.order.GUID.ToString + "'")
        End If
    End Sub

    Private Sub OnWareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        ' Acts only on document types 4 and 44 with a contract of this type.
        If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing AndAlso e.contract.Type = Me.ID Then
            ' TotalSum is the sum of count times price over all lines; for example, 2 at 50 plus 1
            ' at 30 gives 130. It sets the CashRecords and MoneyIO amounts, while the register
            ' payment uses GetSumm.
            Dim TotalSum As Double = 0
            For Each e0 As WareDocumentsEntry In e.document.Items
                TotalSum += e0.Count * e0.Price
            Next

            ' The original sale comes from the "returnorder" extra, which defaults to 0.
            Dim oo As New Order(e.document.GetEx("returnorder", 0))

            'Фискализация
            Dim saleReceipts As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" + oo.GUID.ToString + "'")
            ' If the original sale had a receipt, the return must be done at a workstation with a
            ' register. If the original sale had no receipt, no return receipt is made at all.
            If saleReceipts > 0 Then
                If DevisionServices.CurrentDevice.KKM = 0 Then
                    Throw New System.Exception("Исходная реализация была фискализирована. Возврат без чека не допустим. Перейдите на рабочее место с ККМ.")
                End If
            End If
            ' Counts receipts already stored for this return document, so accepting the same
            ' return again does not print a second return receipt.
            Dim m As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" + e.document.GUID.ToString + "'")
            If m = 0 And saleReceipts > 0 Then
                Dim cash As New Cash(DevisionServices.CurrentDevice.KKM)
                Dim fir As New Organisation(cash.Firm)
                Dim ch As New device.client.OnlineKKM.Cheque
                ch.DocumentNumber = "Возврат №" & e.document.ID
                ch.UserName = cash.Kassir.Name
                ch.UserINN = cash.Kassir.INN
                ch.NalogMode = fir.NalogMode
                ' Unlike the sale, every line is included whatever its visibility, count or price.
                ' No discount, service type or marking code is set.
                For Each e0 As WareDocumentsEntry In e.document.Items
                    Dim sCode As String = ""
                    If e0.GoodData.GetDefinition.ShowCode Then
                        sCode = e0.Code
                    End If
                    Dim sName As String = e0.Name
                    If sName = "" Then sName = e0.GoodData.Name
                    Dim i0 As device.client.OnlineKKM.Cheque.Item = New device.client.OnlineKKM.Cheque.Item With {.Name = sName,
                        .Count = e0.Count,
                        .NalogTax = device.client.OnlineKKM.GetNalogByRate(e0.Nalog, device.client.OnlineKKM.Cheque.Item.NalogTaxes.НДС18),
                        .Price = e0.Price}
                    If e0.Name.StartsWith("Масло ") Then
                        i0.ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.Excise
                    Else
                        i0.ItemType = device.client.OnlineKKM.Cheque.Item.ItemTypes.Good
                    End If
                    i0.PaymentMode = device.client.OnlineKKM.Cheque.Item.PaymentModes.Полный_расчет
                    ch.Items.Add(i0)
                Next
                ch.Payments.Add(New device.client.OnlineKKM.Cheque.Payment With {.Type = device.client.OnlineKKM.Cheque.Payment.PaymentTypes.Наличные,
                    .Sum = e.document.GetSumm()})

                Dim kkm As New device.client.OnlineKKM(cash.EntryPoint)
                Dim result = kkm.Returns(ch)
                If result.IsOk Then
                    If result.Results("SerialNumber") <> cash.Serial Then
                        cash.Serial = result.Results("SerialNumber")
                        cash.Save()
                    End If

                    Dim cShelf As New classSQLCollection
                    With cShelf
                        .Add("cshLink", e.document.GUID)
                        If result.Results("CheckDate") <> "" Then
                            .Add("[cshDate]", CDate(result.Results("CheckDate")))
                        End If
                        .Add("[cshCash]", cash.ID)
                        ' The amount is stored as negative TotalSum, and no cshType is added.
                        .Add("[cshSumm]", -TotalSum)
                        .Add("[cshComment]", "Возврат №" & e.document.ID & " от " & e.document.Date.ToShortDateString & " по реализации №" & e.document.GetEx("returnorder", 0))
                        If result.Results("Session") <> "" Then
                            .Add("[cshSession]", CInt(result.Results("Session")))
                        End If
                        If result.Results("DocNumber") <> "" Then
                            .Add("[cshDocNumberAll]", CInt(result.Results("DocNumber")))
                        End If
                        If result.Results("CheckInSession") <> "" Then
                            .Add("[cshDocNumber]", CInt(result.Results("CheckInSession")))
                        End If
                        If result.Results("RNKKT") <> "" Then
                            .Add("[cshKKT]", result.Results("RNKKT"))
                        End If
                        If result.Results("FN") <> "" Then
                            .Add("[cshFP]", result.Results("FN"))
                        End If
                        If result.Results("FiscalSign") <> "" Then
                            .Add("[cshSign]", result.Results("FiscalSign"))
                        End If
                    End With
                    Program.Session.Execute("insert into [dbo].[CashRecords] " & cShelf.InsertData)
                    If Program.Session.LastException IsNot Nothing Then
                        Throw Program.Session.LastException
                    End If
                Else
                    Dim ose As String = ""
                    For Each s As String In result.Exceptions
                        ose += If(ose = "", "", vbCrLf) & s
                    Next
                    If ose = "" Then
                        ose = "Непредвиденная проблема при фискализации. Обратитесь к администратору"
                    End If
                    Throw New System.Exception(ose)
                End If
            End If

            ' The MoneyIO row is queued into e.sql with the positive TotalSum and the document
            ' date. It has no filter, so it is queued even when no receipt was printed.
            Dim mio As New MoneyIO
            With mio
                .Contract = e.contract.ID
                .Link = e.document.GUID
                .Sum = TotalSum
                .IsInput = False
                .State = MoneyIO.States.Executed
                .Devision = e.document.Devision
                .Description = "Возврат покупателя №" & e.document.ID & " от " & e.document.Date.ToShortDateString & ", по реализации №" & e.document.GetEx("returnorder", "н/д")
                .Date = e.document.Date
                .PayDate = e.document.Date
                e.sql.Add(mio.ScriptInsert)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the MoneyIO rows linked to the return document. Its CashRecords rows remain.
    ''' </summary>
    Private Sub OnWareDocumentCompleteUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        If {4, 44}.Contains(e.document.Type) And e.contract IsNot Nothing AndAlso e.contract.Type = Me.ID Then
            e.sql.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" + e.document.GUID.ToString + "'")
        End If
    End Sub

    ''' <summary>
    ''' For document types 2 and 6, unlocks the orders linked to the document, plus orders whose
    ''' ordIncluded points at those linked orders.
    ''' </summary>
    Private Sub OnDocumentReturn(ByRef e As GlobalEvents.DocumentEventArgs)
        If e.cancel Then Return
        If {2, 6}.Contains(e.document.Type) And e.contract.Type = Me.ID Then
            ' The isnull turns a missing "nocheck" node into an empty string, so orders without
            ' the flag are unlocked. Orders flagged "True" are skipped, because their lock level
            ' is set by the complete and uncomplete handlers instead.
            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in " _
                + "(select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " + e.document.ID.ToString + ")" _
                + " and isnull(ordEx.value('(data/nocheck)[1]', 'varchar(10)'), '') <> 'True'")

            e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordIncluded in " _
                + "(select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " + e.document.ID.ToString + ")")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors OnDocumentReturn but sets lock level 1. Here the cancel test comes after the type
    ''' test, which has the same effect.
    ''' </summary>
    Private Sub OnDocumentOutput(ByRef e As GlobalEvents.DocumentEventArgs)
        If {2, 6}.Contains(e.document.Type) And e.contract.Type = Me.ID Then

            If e.cancel Then Return
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in " _
            + "(select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " + e.document.ID.ToString + ")" _
            + " and isnull(ordEx.value('(data/nocheck)[1]', 'varchar(10)'), '') <> 'True'")

            ' Orders included in the linked ones are locked with no "nocheck" filter, just like
            ' the unlock in OnDocumentReturn.
            e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where [ordIncluded] in " _
            + "(select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " + e.document.ID.ToString + ")")
        End If
    End Sub

End Class
