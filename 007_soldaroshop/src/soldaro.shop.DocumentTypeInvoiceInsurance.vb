' Defines document type 15 (DoucumentTypeInvoiceInsurance), which is offered only for contracts
' whose Type equals 402, the same rule the act type 19 uses. It overrides CanMultiply to True and
' needs no signature. Printing is always allowed and PrePrint does no checks, so LoadReport opens
' repDocumentInvoiceInsurance.rpt with the session and the docid parameter. Numbers come from
' NumberScopeID 1, scoped to the order, with yearly numeration.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.reporting
Imports lordetra.ui
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Public Class DoucumentTypeInvoiceInsurance
Inherits DocumentType

    ''' <summary>
    ''' The order argument is not read, so only the contract's Type decides; 402 returns True and
    ''' any other value returns False.
    ''' </summary>
    Public Overrides Function CanCreate(ByRef ord As soldaro.shop.Order, ByVal cont As soldaro.shop.Contract) As Boolean
        If cont.Type = 402 Then
            Return True
        End If
        Return False
    End Function
    Public Overrides Function CanCreate(ByVal cont As soldaro.shop.Contract) As Boolean
        If cont.Type = 402 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' The act type 19 does not override this member; this type sets it to True.
    ''' </summary>
    Public Overrides ReadOnly Property CanMultiply() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 15
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Счет на оплату (ремонт, старховая)"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScopeID() As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Order scope combined with NumberScopeID 1 differs from the act type, which numbers within
    ''' its own scope 14.
    ''' </summary>
    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return NumberingScope.order
        End Get
    End Property

    ''' <summary>
    ''' The structure matches the act type's LoadReport; only the .rpt file name differs, and that
    ''' file must exist under .\reports in the current directory.
    ''' </summary>
    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim repParams As New Collection
        repParams.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        rep.LoadReport(".\reports\repDocumentInvoiceInsurance.rpt", soldaro.shop.Program.Session, repParams)
        Return rep
    End Function

    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property
End Class
