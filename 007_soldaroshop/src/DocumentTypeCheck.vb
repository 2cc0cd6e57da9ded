' Defines the retail sales receipt document type for orders. It can be created only for a saved
' order that has a client and at least one entry whose good type is in a fixed list. Printing is
' always allowed, with no signature and no pre-print step. It prints through a report file that
' receives the document ID.
Imports soldaro.pos

Public Class DocumentTypeCheck
    Inherits DocumentType

    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        ' An order with client 0, one not yet saved, or one with no item list is rejected before
        ' any items are examined.
        If ord.Client = 0 Then Return False
        If ord.IsNew Then Return False
        If (ord.Items Is Nothing) Then Return False
        For Each i As OrderEntry In ord.Items
            ' Returns True at the first matching entry. For example, entries of types 5 then 4
            ' give True at the second entry, while entries of type 5 alone fall through to False.
            If {20, 0, 4, 22, 24}.Contains(i.GoodData.Type) Then Return True
        Next
        Return False
    End Function

    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 4
        End Get
    End Property

    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim r As New soldaro.services.Reporting.frmReport
        Dim f As New Collection

        ' The report gets the document ID as its "docid" parameter, and the window title adds the
        ' document number.
        f.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        r.LoadReport(".\reports\repDocumentCheck.rpt", Program.Session, f)
        r.Text = "Товарный чек №" & doc.Number
        Return r
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Товарный чек (розница)"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope As DocumentType.NumberingScope
        Get
            Return DocumentType.NumberingScope.order
        End Get
    End Property


    Public Overrides ReadOnly Property NumerationScope As DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property

    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        Return True
    End Function

End Class
