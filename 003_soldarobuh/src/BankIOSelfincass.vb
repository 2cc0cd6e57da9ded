' Recognises incoming bank statement items as the finance document type with ID 141 and links each
' one to a contract. PrepareDetectors loads open organisation accounts and open contracts of type
' 145 into two collections that Detect reads, so it must run before Detect. IsThis scores items by
' keywords in the payment description, while Detect matches the destination account to a contract
' on that account. Handlers attached in the constructor respond to accept and unaccept events:
' accepting builds a cash MoneyIO linked by the document GUID, and unaccepting queues deletion of
' rows with that link.
Imports soldaro.shop

Public Class BankIOSelfincass
    Inherits FinanceDocumentType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 141
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Самоинкассация"
        End Get
    End Property

    ''' <summary>
    ''' Outgoing items always score 0. Incoming ones get the keyword score computed from the payment
    ''' description against the keyword settings passed in.
    ''' </summary>
    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, setting As Xml.XmlDocument) As Double
        If bt.IsInput Then
            Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription, 3, setting)
        Else
            Return 0
        End If
    End Function


    Public Overrides ReadOnly Property InternalDetector As Boolean
        Get
            Return True
        End Get
    End Property

    Public Sub New()
        ' Handlers are attached per instance, so every constructed instance reacts to every accept
        ' and unaccept event.
        AddHandler FinanceDocumentsModule.BankIOAccept, AddressOf BankIOAccepted
        ' Nothing is deleted here. The statement is appended to e.sqls for the caller to run, and
        ' it removes MoneyIO rows whose link equals the document GUID, the same value the accept
        ' handler stores in Link.
        AddHandler FinanceDocumentsModule.BankIOUnAccept, Sub(e As FinanceDocumentsModule.BankIOAcceptArgs)
                                                              e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
                                                          End Sub
    End Sub

    ''' <summary>
    ''' Open organisation accounts keyed by account number. PrepareDetectors fills it and Detect
    ''' reads it.
    ''' </summary>
    Private _rs As New Collection
    ''' <summary>
    ''' Open contracts of type 145 keyed by their ID. GetRSCont scans it.
    ''' </summary>
    Private _conts As New Collection

    Public Overrides Sub PrepareDetectors()
        ' Clearing first lets PrepareDetectors be rerun without Collection.Add raising
        ' duplicate-key errors for entries loaded earlier.
        _rs.Clear()
        _conts.Clear()
        Database.Session.ExecuteReader("select * from [dbo].[OrganisationRS] where [reClosed] is null",
                                       Sub(e As soldaro.services.Session.ReaderArgs)
                                           If e.IsOk Then
                                               Dim o As OrganisationRS
                                               While e.Read
                                                   o = New OrganisationRS(e.Reader)
                                                   ' Collection.Add raises an error if two open
                                                   ' accounts share the same number.
                                                   _rs.Add(o, o.Number, Nothing, Nothing)
                                               End While
                                           End If
                                       End Sub, 60)
        Database.Session.ExecuteReader("select * from [dbo].[Contract] where contType = 145 and contClosed is null",
                                       Sub(e As soldaro.services.Session.ReaderArgs)
                                           Dim o As Contract
                                           While e.Read
                                               o = New Contract(e.Reader)
                                               _conts.Add(o, o.ID, Nothing, Nothing)
                                           End While
                                       End Sub, 60)
    End Sub

    ''' <summary>
    ''' Performs a linear scan and returns the first contract whose RS equals the account ID, or
    ''' Nothing if none does. If several contracts share an account, collection order decides which
    ''' one is returned.
    ''' </summary>
    Private Function GetRSCont(id As Integer) As Contract
        For Each c As Contract In _conts
            If c.RS = id Then
                Return c
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A match needs an open account with the destination number and an open contract on that
    ''' account. The contract is then added with zero balance and a fixed rating of 1000 and also
    ''' assigned directly.
    ''' </summary>
    Public Overrides Function Detect(ri As frmBankInvoice.RecogniseItem) As Boolean
        If _rs.Contains(ri.BankItem.DestinationRS) Then
            Dim rs As OrganisationRS = _rs(ri.BankItem.DestinationRS)
            Dim c As Contract = GetRSCont(rs.ID)
            If c IsNot Nothing Then
                Dim d As New frmBankInvoice.ContractData
                With d
                    .Balance = 0
                    .Contract = c
                    .Raiting = 1000
                End With
                ri.LinkedContracts.Add(d)
                ri.AssignedContract = d
                Return True
            End If
        End If
        Return False
    End Function

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(xml As Xml.XmlDocument) As Boolean
        Return New frmFinanceDocumentSimpleKeywords().Edit(xml)
    End Function

    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim f As New frmBankIOSimpleForm
        f.Text = "Самоинкассация"
        Return f.Edit(bio)
    End Function

    Private Sub BankIOAccepted(e As FinanceDocumentsModule.BankIOAcceptArgs)
        ' The events fire for every document type, so the type check limits this handler to its
        ' own documents. Without a contract, nothing is built.
        If e.doc.Type = Me.ID AndAlso e.cont IsNot Nothing Then
            With New MoneyIO(0)
                .Link = e.doc.GUID
                .Type = MoneyIO.Types.Cash
                .State = MoneyIO.States.Executed
                .IsInput = True
                .IsManual = False
                ' The division comes from the current session, not from the bank document.
                .Devision = DevisionServices.CurrentDevision.ID
                .Date = e.doc.BankDate
                .PayDate = e.doc.BankDate
                .Sum = e.doc.Summ
                .Contract = e.doc.Contract
                ' For example, document 57 with description "rent" gives the type name followed by
                ' " №57 rent".
                .Description = Me.Name & " №" & e.doc.ID & " " & e.doc.Description
            End With
        End If
    End Sub

End Class
