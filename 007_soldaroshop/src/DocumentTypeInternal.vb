''' <summary>
''' Defines a document type whose checks all return fixed answers: it can be created for any order
''' and contract, multiplied and printed, needs no signature, and has no pre-print work. Printing
''' loads one fixed report file under the program session. Numbering uses the order scope with no
''' numeration scope.
''' </summary>
Public Class DocumentTypeInternal
    Inherits DocumentType

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property CanMultiply As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 13
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Журнал отгрузок"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property NumberScope As NumberingScope
        Get
            Return NumberingScope.order
        End Get
    End Property
    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim frm As New soldaro.services.Reporting.frmReport
        Dim coll As New Collection
        ' The report gets a single parameter, "docid", set to the document's ID, so it shows the
        ' data stored for that one document.
        coll.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        frm.LoadReport(".\reports\repDocumentInternal.rpt", Program.Session, coll)
        Return frm
    End Function
    ''' <summary>
    ''' Printing always goes ahead, and the document is not reloaded or changed first.
    ''' </summary>
    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property NumerationScope As NumerationScopes
        Get
            Return NumerationScopes.noscopes
        End Get
    End Property
End Class
