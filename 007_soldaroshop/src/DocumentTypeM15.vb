' Defines a document type with fixed settings: ID 23, no signature required, a self numbering
' scope and a yearly numeration scope. It can be created for any contract type except 402 and can
' always be printed. Its print form loads a report keyed by the document ID, with the contract's
' contacts as receivers. Its pre-print step returns the result of a separate form's PrePrint.
Imports soldaro.shop.DocumentType
Imports soldaro.services.Reporting
Public Class DocumentTypeM15
    Inherits DocumentType

    Private c_allowed As Integer() = {20, 0, 4, 22, 24, 1000}

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 23
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Накладная (М-15)"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope As NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property

    Public Overrides ReadOnly Property NumerationScope As NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property

    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        ' Only the contract type decides creation; the order argument is not consulted.
        If {402}.Contains(cont.Type) Then
            Return False
        End If
        Return True
    End Function

    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function

    Protected Overrides Function LoadReport(doc As OrderDocument) As frmReport
        Dim rpt As New frmReport

        Dim p As New Collection
        p.Add(New frmReport.ReportSettings.ReportParams("docid", doc.ID))

        Dim cont As New Contract(doc.Contract, Nothing)

        rpt.Receivers.AddRange(cont.GetContacts(Nothing))
        ' For these contract types the receivers stay fixed to the contract's contacts, so type 4
        ' is fixed while type 402 is not.
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
            rpt.ReceiversFixed = True
        End If

        cont = Nothing
        ' The report path is relative to the working directory, and the "docid" parameter selects
        ' the document to print.
        rpt.LoadReport(".\reports\repDocumentM15.rpt", Program.Session, p)
        rpt.Text = "Накладная М-15 №" & doc.Number

        Return rpt
    End Function

    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        Dim f As New frmDocumentTypeM15
        Return f.PrePrint(doc)
    End Function
End Class
