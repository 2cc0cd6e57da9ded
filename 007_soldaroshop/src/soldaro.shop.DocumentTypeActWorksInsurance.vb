' Defines document type 19, which is offered only when the contract's Type equals 402, in both
' CanCreate overloads. CanPrint always allows printing and PrePrint always returns True, so
' printing passes straight through to LoadReport. LoadReport opens repDocumentActInsurance.rpt
' with the program session and the document ID. Documents need a signature and are numbered in
' their own scope 14 with yearly numeration.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.reporting
Imports lordetra.ui
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Public Class DocumentTypeActWorksInsurance
Inherits DocumentType

    ''' <summary>
    ''' The order argument is not examined, so any order qualifies once the contract Type is 402.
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
Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property NumberScopeID() As Integer
        Get
            Return 14
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 19
        End Get
    End Property
    ''' <summary>
    ''' Each call builds a new report form. The relative .\reports\ path resolves against the
    ''' process's current directory, so the .rpt file must be found there at run time.
    ''' </summary>
    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim repParams As New Collection
        ' The report receives the document through the single parameter named docid.
        repParams.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        rep.LoadReport(".\reports\repDocumentActInsurance.rpt", soldaro.shop.Program.Session, repParams)
        Return rep
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Акт выполненных работ (ремонт, страховая)"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The self scope and NumberScopeID 14 keep these numbers apart from the insurance invoice
    ''' type, which uses order scope with NumberScopeID 1.
    ''' </summary>
    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property

    Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property

    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function
End Class
