Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.reporting
Imports lordetra.ui
Imports soldaro.shop.DALC
Imports System.Data.SqlClient
''' <summary>
''' VAT invoice for insurance repairs on contract type 402. It must be signed, has numbering scope
''' self with year numeration under scope ID 2, sets MultyLinked, and has a wizard.
''' </summary>
Public Class DocumentTypeSFInsurance
Inherits DocumentType
    ''' <summary>
    ''' Creation is allowed only when the contract's Type is 402; the order argument is not
    ''' examined, so any order on a type-402 contract qualifies, while for example type 401 returns
    ''' False.
    ''' </summary>
    Public Overrides Function CanCreate(ByRef ord As soldaro.shop.Order, ByVal cont As soldaro.shop.Contract) As Boolean
        If cont.Type = 402 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' This contract-only overload applies the same type-402 rule, so the two CanCreate overloads
    ''' must be changed together to keep them consistent.
    ''' </summary>
    Public Overrides Function CanCreate(ByVal cont As soldaro.shop.Contract) As Boolean
        If cont.Type = 402 Then
            Return True
        End If
        Return False
    End Function
    Public Overrides ReadOnly Property CanMultiply() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Printing is allowed for every document regardless of its state; the output-mark check
    ''' happens later, in PrePrint.
    ''' </summary>
    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property NumberScopeID() As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 16
        End Get
    End Property

    Public Overrides ReadOnly Property MultyLinked() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Builds a single report parameter named docid from doc.ID and loads the report file from a
    ''' relative path with the current session, returning the loaded form to the caller.
    ''' </summary>
    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim repParams As New Collection
        repParams.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        rep.LoadReport(".\reports\repDocumentSFInsurance.rpt", soldaro.shop.Program.Session, repParams)
        Return rep
    End Function

   Public Overrides ReadOnly Property Name() As String
        Get
            Return "Счет-фактура (ремонт, страховая)"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property

    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        ' With no barcode connection, the first print marks the document as output. Date.MinValue
        ' means no output mark is set yet. If marking fails, printing is cancelled.
        If Not soldaro.pos.GlobalBarcode.BarcodeIsConnected Then
                ' Only the first print sets the mark; once Outputed holds a real date, later
                ' prints skip MakeOutput.
                If doc.Outputed = Date.MinValue Then
                    If Not doc.MakeOutput() Then
                        UI.Error("Не удалось установить пометку о выдаче", Nothing)
                        Return False
                    End If
            End If
        End If
            ' When a barcode connection exists or the mark is already set, printing proceeds with
            ' no marking.
            Return True
    End Function

    Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property
    ''' <summary>
    ''' Delegates to the base implementation unchanged, so return checks for this type are whatever
    ''' the base class does.
    ''' </summary>
    Public Overrides Function PreOutputReturn(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return MyBase.PreOutputReturn(doc)
    End Function
    Public Overrides ReadOnly Property HaveWizard() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Single-element arrays holding client type 3 and contract type -1; they are private and read
    ''' nowhere in this class.
    ''' </summary>
    Private c_lockedclienttype As Integer() = {3}
    Private c_lockedcontracttype As Integer() = {-1}
End Class
