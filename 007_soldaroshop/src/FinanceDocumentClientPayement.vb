''' <summary>
''' Defines two bank document types that plug into FinanceDocumentType. One scores outgoing,
''' contract-free payments against configured keywords; the other recognises incoming payments from
''' legal entities and books bonus money for them. For the second type, PrepareDetectors must run
''' before Detect: it refills a shared list of recent order documents, and Detect scans that list
''' for contract and order numbers in the payment description, then confirms a match by comparing
''' the payer INN with the client's INN. Its constructor subscribes to the module's accept and
''' unaccept events, so accepting a payment queues SQL that saves bonus MoneyIO rows linked by the
''' payment GUID, and unaccepting queues SQL that deletes them by that GUID.
''' </summary>
Public Class FinanceDocumentNalog
    Inherits FinanceDocumentType

    Public Overrides Function Edit(bio As BankIO) As Boolean
        ' Editing goes through the simple bank form rather than the payment form used by the
        ' client payment type.
        Return (New frmBankIOSimpleForm()).Edit(bio)
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 7
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Налоги"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(xml As Xml.XmlDocument) As Boolean
        ' The settings XML is edited with the keyword form; IsThis later reads the same XML when
        ' scoring.
        Return (New frmFinanceDocumentSimpleKeywords()).Edit(xml)
    End Function
    ''' <summary>
    ''' Returns a score where 0 means no match: incoming items and items that already have an
    ''' assigned contract are rejected before any keyword is checked.
    ''' </summary>
    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, settings As Xml.XmlDocument) As Double
        If bt.IsInput = True Then Return 0
        If bt.AssignedContract IsNot Nothing Then Return 0
        If bt.AssignedContract IsNot Nothing Then Return 0
        ' The payment description, destination title and destination INN are joined with spaces so
        ' a keyword can hit any of them; 2 is passed to CheckKeywords unchanged.
        Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, settings)
    End Function

End Class
''' <summary>
''' Recognises payments from legal entities by order numbers and attaches bonus postings when such a
''' payment is accepted.
''' </summary>
Public Class FinanceDocumentClientPayement
    Inherits FinanceDocumentType
    ''' <summary>
    ''' Holds one row per recent order document; number is the text searched for in payment
    ''' descriptions, formed as contract ID, a slash, then the order number.
    ''' </summary>
    Private Class InvoicesData
        Public number As String : 'Номер заказа
        Public cont As Integer : 'Счет
        Public order As Integer : 'Номер заказа
        Public client As Integer = 0
        Public balance As Double = 0

        Public Sub New(reader As SessionReader)
            ' Example: contract 512 and order 37 give "512/37".
            Me.number = CStr(reader("oddContract")) & "/" & CStr(reader("odlOrder"))
            Me.cont = reader("oddContract")
            Me.order = reader("odlOrder")
            Me.client = reader("contClient")
            Me.balance = reader("balance")
        End Sub
        Public Sub New()

        End Sub
    End Class
    ''' <summary>
    ''' Shared across all instances, so PrepareDetectors on any instance replaces the list that
    ''' every instance's Detect reads.
    ''' </summary>
    Shared _invoices As New List(Of InvoicesData)
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim f As New frmBankIOPayment
        Return f.Edit(bio)
    End Function
    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.money_add_16
        End Get
    End Property
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Оплата юр.лица"
        End Get
    End Property
    Public Sub New()
        ' Runs for every accepted bank document but acts only on this type when a contract is
        ' attached; each active bonus setting of that contract produces one MoneyIO insert.
        AddHandler FinanceDocumentsModule.BankIOAccept, Sub(ByVal e As FinanceDocumentsModule.BankIOAcceptArgs)
                                                            If e.doc.Type <> ID Then Return
                                                            If e.cont Is Nothing Then Return
                                                            For Each ee In ctrlBonus.GetBonusData(e.cont)
                                                                If ee.Active = True Then
                                                                    Dim contr As New Contract(ee.Contract, Nothing)
                                                                    ' A bonus setting that points to a contract loading
                                                                    ' with ID 0 aborts the whole acceptance with an
                                                                    ' exception instead of being skipped.
                                                                    If contr.ID = 0 Then Throw New Exception("Не верные настройки бонусного счета (отсутствует счет №" & ee.Contract & ")")
                                                                    ' ByPay is a percentage of the payment sum, rounded
                                                                    ' to whole units with halves going away from zero:
                                                                    ' 150 at 5% gives 7.5, which is booked as 8. A zero
                                                                    ' result writes nothing.
                                                                    Dim bonusSum As Double = Math.Round(e.doc.Summ * (ee.ByPay / 100), 0, MidpointRounding.AwayFromZero)
                                                                    Dim cNum As String = ""
                                                                    ' The description shows the contract's InNumber when
                                                                    ' it is set, otherwise its ID.
                                                                    If e.cont.InNumber <> "" Then
                                                                        cNum = e.cont.InNumber
                                                                    Else
                                                                        cNum = e.cont.ID
                                                                    End If
                                                                    If bonusSum <> 0 Then
                                                                        With New MoneyIO(0, Nothing)
                                                                            .Link = e.doc.GUID 'Связка на гуид платежного документа
                                                                            .Type = 0
                                                                            .State = MoneyIO.States.Executed
                                                                            .IsInput = True
                                                                            .IsManual = False
                                                                            .Devision = DevisionServices.CurrentDevision.ID
                                                                            .Date = e.doc.BankDate
                                                                            .PayDate = e.doc.BankDate
                                                                            .Sum = bonusSum
                                                                            .Contract = ee.Contract
                                                                            .Description = Name & " №" & e.doc.InNumber & " (рег. №" & e.doc.ID & ") на сумму " & FormatNumber(e.doc.Summ, 2) & ", договор №" & cNum
                                                                            ' The statement is only collected into e.sqls; the
                                                                            ' caller runs it, so nothing is saved at this point.
                                                                            e.sqls.Add(.SaveSQL)
                                                                        End With
                                                                    End If
                                                                End If
                                                            Next
                                                        End Sub
        ' Undoing acceptance removes every MoneyIO row linked to the document GUID, which covers
        ' the bonus rows written by the accept handler.
        AddHandler FinanceDocumentsModule.BankIOUnAccept, Sub(ByVal e As FinanceDocumentsModule.BankIOAcceptArgs)
                                                              e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
                                                          End Sub
    End Sub
    Public Overrides ReadOnly Property InternalDetector As Boolean
        Get
            ' Because ID returns 0 in this class, this is true.
            Return ID = 0
        End Get
    End Property
    Private Sub BuildInvoices()
        ' Takes documents of type 1 dated within the last 21 days; the left join keeps contracts
        ' that have no balance row, and isnull turns their balance into 0.
        Dim inv As SessionReader = Program.Session.ExecuteReader("select oddContract, oddNumber, odlOrder, contClient, clINN, isnull(pioBalance, 0) [balance] from OrderDocuments
inner join OrderDocumentLinks on odlDocument = oddID
inner join Contract on contID = oddContract
inner join Clients on clID = contClient
left outer join shop_ContractBalance cb on contID = cb.pioContract
where oddType = 1 and oddDate >= dateadd(day, -21, getdate())
order by odlOrder", False, Nothing)
        Do While inv.Read
            _invoices.Add(New InvoicesData(inv))
        Loop
        inv.Close()
    End Sub
    Private Sub BuildSubContracts()
        ' Uses the same 21-day window for types 3, 10, 18, 11 and 22, but fills number and order
        ' from oddNumber instead of the linked order, so the reader constructor is bypassed.
        Dim inv As SessionReader = Program.Session.ExecuteReader("select oddContract, oddNumber, contClient, clINN, isnull(pioBalance, 0) [balance] from OrderDocuments
inner join OrderDocumentLinks on odlDocument = oddID
inner join Contract on contID = oddContract
inner join Clients on clID = contClient
left outer join shop_ContractBalance cb on contID = cb.pioContract
where oddType in (3, 10, 18, 11, 22) and oddDate >= dateadd(day, -21, getdate())
order by odlOrder", False, Nothing)
        Do While inv.Read
            Dim item As New InvoicesData
            With item
                .cont = inv("oddContract") : 'Счет
                .client = inv("contClient")
                .balance = inv("balance")
                .number = inv("oddContract") & "/" & inv("oddNumber") : 'Номер заказа
                .order = inv("oddNumber")
            End With
            _invoices.Add(item)
        Loop
        inv.Close()
    End Sub
    Public Overrides Sub PrepareDetectors()
        ' The list is cleared first so that repeated preparation does not pile up copies of
        ' earlier loads.
        If ID = 0 Then
            _invoices.Clear()
            BuildInvoices()
            BuildSubContracts()
        End If
    End Sub
    Public Overrides Function Detect(ri As frmBankInvoice.RecogniseItem) As Boolean
        ' Without a payer INN no match can be confirmed, so nothing is tried.
        If ri.BankItem.PayerINN = "" Then Return False
        For Each inv In _invoices
            ' The text comparison ignores case. A match still needs the payer INN to equal the
            ' client's INN; otherwise the scan moves on to the next entry.
            If InStr(ri.BankItem.PayDescription, inv.number, CompareMethod.Text) > 0 Then
                Dim clientMy As New Client(inv.client, Nothing)
                If ri.BankItem.PayerINN = clientMy.INN Then
                    ri.FoundedClient = clientMy
                    ri.LinkedContracts.Add(New frmBankInvoice.ContractData With {.Contract = New Contract(inv.cont, Nothing), .Raiting = 10, .Balance = inv.balance})
                    ' The first element of LinkedContracts becomes the assigned contract, which is
                    ' the entry just added only if the list was empty beforehand.
                    ri.AssignedContract = ri.LinkedContracts(0)
                    Exit For
                End If
            End If
            'Может в платежке только номер счета и номер заказа
            If InStr(ri.BankItem.PayDescription, inv.cont) > 0 And InStr(ri.BankItem.PayDescription, inv.order) > 0 Then
                Dim clientMy As New Client(inv.client, Nothing)
                If ri.BankItem.PayerINN = clientMy.INN Then
                    ri.FoundedClient = clientMy
                    ri.LinkedContracts.Add(New frmBankInvoice.ContractData With {.Contract = New Contract(inv.cont, Nothing), .Raiting = 10, .Balance = inv.balance})
                    ri.AssignedContract = ri.LinkedContracts(0)
                    Exit For
                End If
            End If
        Next
        ' Also returns true if FoundedClient was already set before this call.
        If ri.FoundedClient IsNot Nothing Then Return True
        Return False
    End Function
End Class
