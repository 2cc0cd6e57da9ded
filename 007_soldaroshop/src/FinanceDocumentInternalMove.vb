''' <summary>
''' Recognises a bank statement item as a transfer between two accounts of the same organisation,
''' and edits such items through a simple bank form. IsThis loads the shared list of accounts whose
''' reClosed is null on first use, then looks up the item's payer and destination account numbers in
''' it.
''' </summary>
Public Class FinanceDocumentInternalMove
    Inherits FinanceDocumentType

    ''' <summary>
    ''' Shared by all instances and filled only while still Nothing, so accounts opened or closed
    ''' after the first IsThis call are not seen.
    ''' </summary>
    Private Shared _localrs As List(Of RS)

    Private Class RS
        Public Firm As Integer = 0
        Public Number As String = String.Empty
    End Class

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 14
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Движение между счетами"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim frm As New frmBankIOSimpleForm
        Return frm.Edit(bio)
    End Function

    Private Sub CreateLocalRS()
        Dim rd = Program.Session.ExecuteReader("select rsOrg, rsNumber from OrganisationRS rs
where rs.reClosed is null
order by rsOrg, rsNumber", False, Nothing)
        _localrs = New List(Of RS)
        While rd.Read
            Dim t As New RS With {.Firm = CInt(rd("rsOrg")), .Number = CStr(rd("rsNumber"))}
            _localrs.Add(t)
        End While
        rd.Close()
    End Sub

    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, setting As System.Xml.XmlDocument) As Double
        If _localrs Is Nothing Then
            CreateLocalRS()
        End If
        Dim rsd, rsk As RS
        rsd = Nothing
        rsk = Nothing
        ' A number listed for several firms keeps the last match in ordering.
        For Each irs In _localrs
            If irs.Number = bt.BankItem.PayerRS Then rsd = irs
            If irs.Number = bt.BankItem.DestinationRS Then rsk = irs
        Next

        ' Score 5 only when both numbers are found, differ and share one firm: accounts of firm 7
        ' on both sides give 5, firms 7 and 8 give 0.
        If Not rsd Is Nothing And Not rsk Is Nothing Then
            If rsd.Number <> rsk.Number And rsd.Firm = rsk.Firm Then Return 5
        End If

        Return 0
    End Function

End Class
