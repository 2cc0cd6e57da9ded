' Handles bank payments from individuals, which arrive with no payer INN. It recognises such
' incoming bank lines and links each to a contract by finding order or contract numbers in the
' payment description. When such a payment is accepted, it is fiscalised on the organisation's
' main cash register and a cash record is written. PrepareDetectors must run before Detect,
' because it refills the shared list that Detect scans. The constructor subscribes to the module's
' accept and unaccept events, and the accept handler acts only on documents whose type equals this
' ID.
Imports DevExpress.XtraEditors
Imports System
Imports System.Drawing
Imports soldaro.device.client
Imports soldaro.device.client.OnlineKKM
Imports soldaro.services
Imports lordetra.ui

Public Class FinanceDocumentPayFL
    Inherits FinanceDocumentType

    ''' <summary>
    ''' One candidate reference that a payment description may quote: the display number, the
    ''' contract and order ids, the client, and the contract balance.
    ''' </summary>
    Private Class InvoicesData
        Public Sub New(reader As SessionReader)
            ' The display number is contract and order joined by a slash, so contract 120 with
            ' order 45 gives "120/45", the text Detect looks for.
            Me.number = CStr(reader("oddContract")) & "/" & CStr(reader("odlOrder"))
            Me.cont = reader("oddContract")
            Me.order = reader("odlOrder")
            Me.client = reader("contClient")
            Me.balance = reader("balance")
        End Sub
        Public Sub New()
        End Sub
        Public number As String
        Public cont As Integer
        Public order As Integer
        Public client As Integer = 0
        Public balance As Double = 0
    End Class

    ''' <summary>
    ''' Shared by all instances, so PrepareDetectors on any instance replaces the list that every
    ''' Detect call reads.
    ''' </summary>
    Private Shared _invoices As New List(Of InvoicesData)

    Public Sub New()


        AddHandler FinanceDocumentsModule.BankIOAccept, Sub(e As FinanceDocumentsModule.BankIOAcceptArgs)
            ' Acts only on accepted documents of this type that carry a contract; other documents
            ' pass through untouched.
            If e.doc.Type = Me.ID AndAlso e.cont IsNot Nothing Then
                Dim cr As New CashRecords(e.doc.GUID)

                ' добавлем в кассу ПКО
                If cr.IsNew Then
                    Dim rs As New OrganisationRS(e.cont.RS)
                    Dim firm As New Organisation(rs.Firm)
                    If firm.MainKKM = 0 Then Throw New Exception("Для организации не настроена главная ККМ, на которой будут фискализироваться платежи от физических лиц на расчетный счет")
                    Dim c As New Cash(firm.MainKKM)
                    Dim cont As Contract = e.cont
                    Dim kkmFirm As New Organisation(c.Firm)
                    ' The register must belong to the same organisation as the settlement account.
                    ' Otherwise an error is shown and the handler returns without creating a
                    ' cheque or cash record.
                    If Not rs.Firm = c.Firm Then
                        UI.Error("ККМ принадлежит <b>" & kkmFirm.Name & "</b>. Фискализация ПКО принадлежащих <b>" & firm.Name & "</b> не допустима.")
                        Return
                    End If


                    Dim ch As New Cheque() With {
                        .DocumentNumber = "Поступление на р/с №" & e.doc.ID,
                        .UserName = c.Kassir.Name,
                        .UserINN = c.Kassir.INN,
                        .NalogMode = CType(firm.NalogMode, Cheque.NalogModes)
                        }
                    With ch : .Email = "buh@" : .PrintIt = False : End With
                    ' A single line item carries the whole amount as a prepayment. The VAT rate is
                    ' 18 when the organisation's tax mode is 1, otherwise 0.
                    ch.Items.Add(New Cheque.Item() With {
                                .Name = e.doc.Description,
                                 .Count = 1, .Price = e.doc.Summ, .NalogTax = OnlineKKM.GetNalogByRate(If(firm.NalogMode = 1, 18, 0), Cheque.Item.NalogTaxes.Mode6),
                                 .Devision = 10, .ItemType = Cheque.Item.ItemTypes.PaymentGiven, .PaymentMode = Cheque.Item.PaymentModes.Prepay})
                    ' One bank-type payment equals the item price, so the cheque total balances.
                    ch.Payments.Add(New Cheque.Payment() With {.Type = Cheque.Payment.PaymentTypes.Bank, .Sum = e.doc.Summ})
                    Dim o As New OnlineKKM(c.EntryPoint)
                    ' Register readiness is checked before the sale. All reported messages are
                    ' joined with line breaks into one exception, so nothing is sold on an unready
                    ' register.
                    Dim r As OnlineKKM.OperationResult = o.Test()
                    If Not r.IsOk Then
                        Dim ex As String = ""
                        For Each i As String In r.Exceptions
                            ex &= If(ex = "", "", vbCrLf) & i
                        Next
                        Throw New Exception("ККМ не готова: " & ex & ". Проверьте включена ли ККМ и компьютер к которому она подключена")
                    End If
                    ' If the sale does not succeed, no cash record is written and no exception is
                    ' raised here.
                    Dim x As OnlineKKM.OperationResult = o.Sale(ch)
                    If (x.IsOk) Then
                        Dim coll As New services.SQL.classSQLCollection
                        With coll
                            .Add("cshLink", e.doc.GUID)
                            ' Each fiscal value from the register is added only when non-empty, so
                            ' missing values simply leave their columns out of the insert.
                            If Not x.Results("CheckDate") = "" Then .Add("[cshDate]", CDate(x.Results("CheckDate")))
                            .Add("[cshType]", 3)
                            .Add("[cshCash]", c.ID)
                            .Add("[cshSumm]", e.doc.Summ)
                            .Add("[cshComment]", "Оплата от физ.лица на р/с №" & e.doc.ID)
                            If Not x.Results("Session") = "" Then .Add("[cshSession]", CType(x.Results("Session"), Integer))
                            If Not x.Results("DocNumber") = "" Then .Add("[cshDocNumberAll]", CType(x.Results("DocNumber"), Integer))
                            If Not x.Results("CheckInSession") = "" Then .Add("[cshDocNumber]", CType(x.Results("CheckInSession"), Integer))
                            If Not x.Results("RNKKT") = "" Then .Add("[cshKKT]", x.Results("RNKKT"))
                            If Not x.Results("FN") = "" Then .Add("[cshFP]", x.Results("FN"))
                            If Not x.Results("FiscalSign") = "" Then .Add("[cshSign]", x.Results("FiscalSign"))

                        End With
                        Session.Execute("insert into [dbo].[CashRecords] " & coll.InsertData)
                        ' The insert's failure surfaces through Session.LastException rather than
                        ' the call itself, so it is rethrown here.
                        If Session.LastException IsNot Nothing Then Throw Session.LastException
                    End If

                End If
            End If
        End Sub

        AddHandler FinanceDocumentsModule.BankIOUnAccept, Sub(e As FinanceDocumentsModule.BankIOAcceptArgs)
            ' The delete is only queued into e.sqls for the caller to run. It removes MoneyIO rows
            ' linked to this document's GUID.
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
        End Sub
    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 15
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Оплата физ.лица"
        End Get
    End Property
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim form As New frmBankIOPaymentFL
        Return form.Edit(bio)
    End Function
    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.money_add_16
        End Get
    End Property


    Public Overrides ReadOnly Property InternalDetector As Boolean
        Get
            ' Always true, since ID is the constant 15.
            Return ID = 15
        End Get
    End Property
    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Loads documents of type 1 from the last 21 days with their contract, order, client, and
    ''' balance; a missing balance row yields 0.
    ''' </summary>
    Private Sub BuildInvoices()
        Dim rdr As SessionReader = Session.ExecuteReader("select oddContract, oddNumber, odlOrder, contClient, clINN, isnull(pioBalance, 0) [balance] from OrderDocuments
inner join OrderDocumentLinks on odlDocument = oddID
inner join Contract on contID = oddContract
inner join Clients on clID = contClient
left outer join shop_ContractBalance cb on contID = cb.pioContract
where oddType = 1 and oddDate >= dateadd(day, -21, getdate())
order by odlOrder")
        While rdr.Read
            _invoices.Add(New InvoicesData(rdr))
        End While
        rdr.Close()
    End Sub
    ''' <summary>
    ''' Loads documents of types 3, 10, 18, 11 and 22 from the last 21 days. The document number
    ''' stands in for the order, so number becomes contract/document number.
    ''' </summary>
    Private Sub BuildSubContracts()
        Dim rdr As SessionReader = Session.ExecuteReader("select oddContract, oddNumber, contClient, clINN, isnull(pioBalance, 0) [balance] from OrderDocuments
inner join OrderDocumentLinks on odlDocument = oddID
inner join Contract on contID = oddContract
inner join Clients on clID = contClient
left outer join shop_ContractBalance cb on contID = cb.pioContract
where oddType in (3, 10, 18, 11, 22) and oddDate >= dateadd(day, -21, getdate())
order by odlOrder")
        While rdr.Read
            Dim id As New InvoicesData
            With id
                .cont = rdr("oddContract")
                .client = rdr("contClient")
                .balance = rdr("balance")
                .number = rdr("oddContract") & "/" & rdr("oddNumber")
                .order = rdr("oddNumber")
            End With
            _invoices.Add(id)
        End While
        rdr.Close()
    End Sub
    Public Overrides Sub PrepareDetectors()
        If ID = 15 Then
            ' Both builders append, so the list is cleared first to avoid duplicates from earlier
            ' runs.
            _invoices.Clear()
            BuildInvoices()
            BuildSubContracts()
        End If
    End Sub
    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, setting As Xml.XmlDocument) As Double
        ' Scores 1000 for an incoming line with an empty payer INN and 0 otherwise.
        Return If(bt.BankItem.PayerINN = "" And bt.IsInput, 1000, 0)
    End Function
    Public Overrides Function Detect(ByVal ri As frmBankInvoice.RecogniseItem) As Boolean
        'ищем счет
        If Not ri.BankItem.PayerINN = "" Then Return False

        ' The first matching entry wins. It matches either when the full "contract/order" text
        ' appears ignoring case, or when the contract id and order id each appear anywhere as
        ' plain digit substrings.
        For Each b As InvoicesData In _invoices
            If InStr(ri.BankItem.PayDescription, b.number, CompareMethod.Text) > 0 Then
                ri.FoundedClient = New Client(b.client)
                ri.LinkedContracts.Add(New frmBankInvoice.ContractData With {.Contract = New Contract(b.cont), .Raiting = 10, .Balance = b.balance})
                ' The assigned contract is the first in LinkedContracts, which is the one just
                ' added only if the list was empty before.
                ri.AssignedContract = ri.LinkedContracts(0)
                Exit For
            End If
            If InStr(ri.BankItem.PayDescription, CStr(b.cont), CompareMethod.Binary) > 0 And InStr(ri.BankItem.PayDescription, CStr(b.order), CompareMethod.Binary) > 0 Then
                ri.FoundedClient = New Client(b.client)
                ri.LinkedContracts.Add(New frmBankInvoice.ContractData With {.Contract = New Contract(b.cont), .Raiting = 10, .Balance = b.balance})
                ri.AssignedContract = ri.LinkedContracts(0)
                Exit For
            End If
        Next

        ' Success means a client is set on the item after the scan.
        Return ri.FoundedClient IsNot Nothing
    End Function
End Class
