''' <summary>
''' Recognises bank items that belong to active contracts of type 5 (no contEndDate) by looking for
''' each contract's terminal fragments in the payment description. PrepareDetectors must run first:
''' it refills two shared lists, one of terminal data per contract and one of distinct client clINN
''' values. IsThis scores an item by the total number of fragment hits. Detect assigns the client
''' and contract of the first contract with any hit. Both reject an item outright when its PayerINN
''' is not in the loaded list.
''' </summary>
Public Class FinanceDocumentEquaring
    Inherits FinanceDocumentClientPayement

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 36
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Эквайринг"
        End Get
    End Property


    Public Overrides ReadOnly Property Icon As System.Drawing.Image
        Get
            Return My.Resources.Card___Visa_16x16
        End Get
    End Property


    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, setting As Xml.XmlDocument) As Double
        ' For example, a description containing two fragments of one contract and one fragment of
        ' another scores 3.
        If Not _inns.Contains(bt.BankItem.PayerINN) Then Return 0
        Dim c As Double = 0

        For Each t In _terminals
            For Each p In t.terminalparts
                ' CompareMethod.Text makes the search case-insensitive; InStr returns a 1-based
                ' position, so anything above 0 means the fragment was found.
                If InStr(bt.BankItem.PayDescription, p, CompareMethod.Text) > 0 Then c += 1
            Next
        Next
        Return c
    End Function


    Private Class TerminalData
        Public cont As Integer
        Public client As Integer
        Public terminal As String
        Public terminalparts() As String
        Public balance As Double = 0

        Sub New(ByVal reader As services.SessionReader)
            cont = reader("contID")
            client = reader("contClient")
            ' Convert.ToString turns a NULL terminals value into an empty string, which leaves no
            ' parts, so that contract can never match.
            terminal = Convert.ToString(reader("terminals"))
            ' ";" separates fragments and empty entries are dropped, so "A;;B;" yields A and B.
            terminalparts = terminal.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            balance = reader("balance")
        End Sub

    End Class
    ''' <summary>
    ''' Shared, so every instance sees the same data; PrepareDetectors clears and reloads both
    ''' lists.
    ''' </summary>
    Private Shared _terminals As New List(Of TerminalData)
    Private Shared _inns As New List(Of String)

    Public Overrides Function Detect(ri As frmBankInvoice.RecogniseItem) As Boolean
        If Not _inns.Contains(ri.BankItem.PayerINN) Then Return False

        ' Contracts are visited in the query's descending order of terminals text, and Exit For
        ' stops at the first one with a hit, so that contract wins when several match.
        For Each t In _terminals
            Dim n As Double = 0
            For Each p In t.terminalparts
                If InStr(ri.BankItem.PayDescription, p, CompareMethod.Text) > 0 Then n += 1
            Next
            If n > 0 Then
                '\/ В данных счета есть введа. Думаем дальше.
                ri.FoundedClient = New Client(t.client, Nothing)

                Dim cd As New frmBankInvoice.ContractData With {
                    .Contract = New Contract(t.cont, Nothing),
                    .Raiting = 10,
                    .Balance = t.balance
                }
                ri.LinkedContracts.Add(cd)
                ri.AssignedContract = ri.LinkedContracts(0)
                Exit For
            End If
        Next


        If ri.FoundedClient Is Nothing Then Return False

        Return True

    End Function

    Public Overrides Sub PrepareDetectors()
        Dim R = Program.Session.ExecuteReader("select contID, contClient, contEx.value('(data/terminals)[1]', 'varchar(200)') [terminals], isnull(cb.pioBalance, 0) [balance], clINN from Contract
inner join Clients on clID = contClient
left outer join shop_ContractBalance cb on cb.pioContract = contID
where contType = 5 and contEndDate is null
order by contEx.value('(data/terminals)[1]', 'varchar(200)')  desc", False, Nothing)

        _terminals.Clear()
        _inns.Clear()
        Do While R.Read
            _terminals.Add(New TerminalData(R))
            ' A client with several contracts adds its clINN only once.
            If Not _inns.Contains(R("clINN")) Then _inns.Add(R("clINN"))
        Loop
        R.Close()

    End Sub

    Public Overrides ReadOnly Property InternalDetector As Boolean
        Get
            Return True
        End Get
    End Property


End Class
