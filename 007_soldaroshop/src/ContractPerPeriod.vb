' Describes a supply contract type for periodic sales: fixed capability flags, an access-checked
' editor, a choice of report template and handlers for document events. The constructor subscribes
' the handlers to global document events. When a sale or receivable write-off document under this
' type is saved or returned, the handlers append SQL to e.sqls rather than running it. On save
' they lock linked orders, check prices and included sums, and record the outgoing payment and any
' bonus accruals. On return they remove those payments and unlock the orders.
Imports soldaro.services
Imports soldaro.pos
Imports Janus.Windows.GridEX
Imports System.Windows.Forms
Imports lordetra.ui

Public Class ContractPerPeriod
    Inherits ContractType
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function CheckCapability(ByRef ord As Order) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property CanReInclude As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property CanCompareAct As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property NeedAuthority As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Editing needs the right keyed "contract_" plus this type's ID, which is "contract_4", to
    ''' equal "Create". A new contract gets the client as getter and an extension document with one
    ''' discount group set to 0. The result is whatever the editor form returns.
    ''' </summary>
    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        If Rights.GetRight("contract_" & ID.ToString) <> "Create" Then
            UI.Warning("Нет доступа")
            Return False
        End If
        If cont.IsNew Then
            cont.Getter = cont.Client
            cont.Ex.LoadXml("<data><discounts><g0>0</g0></discounts></data>")
        End If
        Dim c As New soldaro.shop.frmContractPerSale
        Return c.EditContract(ord, cont)
    End Function

    Public Overrides ReadOnly Property DiscountRounding As ContractType.Rounding
        Get
            Return Rounding.goodview
        End Get
    End Property
#Region "Type definition"
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Срочный договор поставки"
        End Get
    End Property

    Public Overrides ReadOnly Property Group As String
        Get
            Return "Реализациии (продажи товары)"
        End Get
    End Property
    Public Overrides ReadOnly Property UseLimit As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The report's only parameter is the contract ID. The template depends on the "docmode"
    ''' extension value: "1" selects the 2015 layout, and any other value, including a missing one
    ''' (default ""), selects the standard layout.
    ''' </summary>
    Public Overrides Function LoadReport(doc As Contract) As services.Reporting.frmReport
        Dim r As New services.Reporting.frmReport
        Dim ps As New Collection
        Dim ord As New Order(doc.DocumentLink)
        With ps
            .Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cont", doc.ID))
        End With
        If doc.GetEx("docmode", "") <> "1" Then
            r.LoadReport(".\reports\repContractPerPeriod.rpt", Program.Session, ps)
        Else
            r.LoadReport(".\reports\repContractPerPeriod_2015.rpt", Program.Session, ps)
        End If
        r.DoubleSidePriority = True
        Return r
    End Function

    Public Overrides Function PrePrint(doc As Contract) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caRealisation
        End Get
    End Property


#End Region

#Region "Linked Documents"
    Private Delegate Sub OpenDocumentLinksCall(id As Integer)
    ''' <summary>
    ''' Calls from a thread other than the primary window's re-enter through Invoke, so the journal
    ''' is always created on the UI thread. It opens as an MDI child filtered to orders linked to
    ''' the given document.
    ''' </summary>
    Private Sub OpenDocumentLinks(id As Integer)
        If soldaro.pos.Program.PrimaryWindow.InvokeRequired Then
            Dim d As New OpenDocumentLinksCall(AddressOf OpenDocumentLinks)
            soldaro.pos.Program.PrimaryWindow.Invoke(d, New Object() {id})
        Else
            Dim f As New frmOrdersJournal
            With f
                .MdiParent = soldaro.pos.Program.PrimaryWindow
                .SetOvverideFilter("ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & id & ")")
                .Show()
            End With
        End If
    End Sub
    Private Sub RegisterCommands()
    End Sub
#End Region
    ''' <summary>
    ''' ID is fixed at 4, so RegisterCommands always runs. Each constructed instance adds its own
    ''' handlers, so every instance reacts to each event.
    ''' </summary>
    Public Sub New()
        If ID = 4 Then RegisterCommands()
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OnCompleteOrder
        AddHandler GlobalEvents.DocumentReturn, AddressOf OnRemoveDocument
        AddHandler GlobalEvents.DocumentOutput, AddressOf OnSaveDocument
    End Sub
    Public Class PaymentPart
        Public [date] As Date
        Public part As Double = 0
    End Class

    Private Sub OnCompleteOrder(ByRef e As soldaro.shop.GlobalEvents.OrderCompleteAcceptEventArgs)
        If e.contract Is Nothing Then Exit Sub
        If e.contract.Type <> Me.ID Then Exit Sub
    End Sub

    ''' <summary>
    ''' Acts only on events that are not cancelled, for sale or write-off documents under this
    ''' contract type. It deletes payments linked by the document GUID and resets lock level to 0 on
    ''' linked orders and on orders included in them, bumping their save version.
    ''' </summary>
    Private Sub OnRemoveDocument(ByRef e As GlobalEvents.DocumentEventArgs)
        If e.cancel Then Exit Sub
        If Not ((New Integer() {Contract.Documents.Реализация, Contract.Documents.СписаниеДебиторки}).Contains(e.document.Type) And e.contract.Type = Me.ID) Then Exit Sub
        e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
        e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        e.sqls.Add("update [Orders] set ordLockLevel = 0, [ordSaveVersion] = [ordSaveVersion] + 1  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
    End Sub
    ''' <summary>
    ''' Unlike removal, the type filter runs before the cancel check. The lock statements are queued
    ''' before any validation, so a later cancel relies on the caller discarding e.sqls.
    ''' </summary>
    Private Sub OnSaveDocument(ByRef e As GlobalEvents.DocumentEventArgs)
        If Not ((New Integer() {Contract.Documents.Реализация, Contract.Documents.СписаниеДебиторки}).Contains(e.document.Type) And e.contract.Type = Me.ID) Then Exit Sub
        If e.cancel Then Exit Sub
        ' Lock level 1 is set on the linked orders and on orders included in them, mirroring the
        ' reset in OnRemoveDocument.
        e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        e.sqls.Add("update [Orders] set ordLockLevel = 1, [ordSaveVersion] = [ordSaveVersion] + 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
        ' Links are rebuilt before being iterated; if that fails the save is cancelled with an
        ' error.
        If Not e.document.ReFillLinks Then
            e.cancel = True
            e.exeptions.Add(New Exception("Не удалось сформировать список связанных документов реализации."))
            Exit Sub
        End If
        Dim s As Double = 0
        Dim ns As Double = 0
        Dim bs As Double = 0
        Dim str As String = ""
        For Each l As OrderDocumentLink In e.document.Links
            Dim ord As New Order(l.Order)
            ' Builds the order list for descriptions. For example, links to orders 10 and 12 give
            ' ", реализации: 10, 12"; a single link uses the singular form.
            str &= If(str = "", ", реализаци" & If(e.document.Links.Count > 1, "и", "я") & ": ", ", ") & ord.ID
            ' Items and discounts are loaded first because the bonus base and the sums below
            ' depend on them.
            ord.FillItems()
            ord.FillDiscounts()
            bs += ctrlBonus.GetBonusBase(ord)
            ' Only completed orders whose price is not fixed by invoice and whose prices are stale
            ' prompt for actualization. Declining is allowed only with the "money_limitignore"
            ' right equal to "True"; otherwise the save is cancelled.
            Dim prc As Boolean = ord.PriceIsFixedByInvoice
            If Not prc Then
                If ord.Completed AndAlso Not ord.PricesIsActual Then
                    If Not UI.Question("В связанной реализации №" & ord.ID & " не актуальные цены. Актуализировать?") Then
                        If Rights.GetRight("money_limitignore") <> "True" Then
                            e.cancel = True
                            e.exeptions.Add(New Exception("Отказ от актуализации цены в реализации №" & ord.ID))
                            Exit Sub
                        End If
                    Else
                        If ord.ActualizePrices = Order.AcutalizeResult.haserror Then
                            e.cancel = True
                            e.exeptions.Add(New Exception("Не удалось актуализировать цены в связанной с документом реализацией"))
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' s and ns accumulate the sum and tax across all linked orders.
            s += ord.GetSumm
            ns += ord.GetNalogSumm
            ' Values are compared at cents. For example, an included sum of 100.005 rounds to
            ' 100.01, which exceeds 100.00 and cancels. The loop continues, so every offending
            ' order is reported.
            If CanReInclude Then
                Dim inclsum As Double = Program.Session.ExecuteScalar("exec order_includedsum " & ord.ID)
                If Math.Round(inclsum, 2, MidpointRounding.AwayFromZero) > Math.Round(ord.GetSumm, 2, MidpointRounding.AwayFromZero) Then
                    e.cancel = True
                    e.exeptions.Add(New Exception("В реализации №" & ord.ID & " имеются вложения на сумму " & FormatNumber(inclsum, 2) & ", а сама реализация на сумму " & FormatNumber(ord.GetSumm, 2)))
                End If
            End If
        Next

#Region "Платежи"
        ' Old payments for this GUID are deleted before the new one is queued, so saving again
        ' replaces them instead of duplicating them.
        e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
        Dim p As New MoneyIO
        With p
            .Date = e.document.Date
            ' The due date is the document date plus the contract's PayProsrochka, counted in
            ' working days.
            .PayDate = WorkDays.AddWorkDays(e.document.Date, e.contract.PayProsrochka)
            ' The description names the document and its linked orders and notes the tax, cut to
            ' its first 250 characters.
            .Description = Mid(e.document.TypeDefinition.Name & " №" & e.document.Number & " (рег. №" & e.document.ID & ") от " & e.document.Date.ToShortDateString & str & If(ns = 0, ". Без НДС.", ". Включая НДС " & FormatNumber(ns, 2)), 1, 250)
            .Link = e.document.GUID
            ' Subtracts the linked orders' total from the record's initial Sum, and the payment is
            ' marked outgoing.
            .Sum -= s
            .Type = MoneyIO.Types.Payment
            .State = MoneyIO.States.Executed
            .IsInput = False
            .Devision = DevisionServices.CurrentDevice.Devision
            .Contract = e.contract.ID
            e.sqls.Add(p.SaveSQL)
        End With

#End Region

#Region "Бонусная система"
        ' Bonuses accrue only on a positive base. Each active setting adds an incoming payment of
        ' bs times ByOut percent, rounded to whole units; for example, 1234.5 at 3 gives 37.035,
        ' which becomes 37. Zero amounts are skipped. A missing bonus contract (ID 0) throws
        ' instead of cancelling.
        If bs > 0 Then
            For Each bd As ctrlBonus.BonusData In ctrlBonus.GetBonusData(e.contract)
                If bd.Active Then
                    Dim bc As New Contract(bd.Contract)
                    If bc.ID = 0 Then Throw New Exception("Не верные настройки бонусного счета (отсутствует счет №" & bd.Contract & ")")
                    Dim bSum As Double = Math.Round(bs * (bd.ByOut / 100), 0, MidpointRounding.AwayFromZero)
                    If bSum = 0 Then Continue For
                    Dim p1 As New MoneyIO
                    With p1
                        .Link = e.document.GUID
                        .Type = MoneyIO.Types.Payment
                        .State = MoneyIO.States.Executed
                        .IsInput = True
                        .IsManual = False
                        ' The division here comes from CurrentDevision.ID, while the main payment
                        ' takes it from CurrentDevice.Devision.
                        .Devision = DevisionServices.CurrentDevision.ID
                        .Date = e.document.Date
                        .PayDate = e.document.Date
                        .Sum = bSum
                        .Contract = bd.Contract
                        .Description = "Счет-фактура №" & e.document.Number & " (" & e.document.ID & "), " & str
                        e.sqls.Add(p1.SaveSQL)
                    End With
                End If
            Next
        End If

#End Region
    End Sub

End Class
