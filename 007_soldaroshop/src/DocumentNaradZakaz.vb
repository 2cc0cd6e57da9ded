''' <summary>
''' Defines a document type for orders, deciding whether it may be created for a given order and
''' contract and supplying its report, fixed identifier, display name, signing requirement and
''' numbering settings. Creation is refused for new orders, recall orders, orders with no work
''' entries and contracts of the dvig type, while printing and the pre-print step always succeed.
''' The printed report is loaded from a fixed file and given the document's ID.
''' </summary>
Public Class DocumentNaradZakaz
    Inherits DocumentType
    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        ' Checks return early in order, so later checks never read the contract for a new or
        ' recall order.
        If ord.IsNew Then Return False
        If ord.Type = Order.OrderType.recall Then Return False
        Dim hasWork As Boolean = False
        ' Stops at the first work entry; an order with no items leaves hasWork False and cannot
        ' create this document.
        For Each entry As OrderEntry In ord.Items
            If entry.EntryType = OrderEntry.EntryTypes.etWork Then
                hasWork = True
                Exit For
            End If
        Next
        If Not hasWork Then Return False
        If cont.Type = Contract.Types.dvig Then Return False
        Return True
    End Function

    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 5
        End Get
    End Property

    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim r As New services.Reporting.frmReport
        Dim p As New Microsoft.VisualBasic.Collection
        ' The report receives the document's ID as its "docid" parameter.
        p.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
        ' The relative path is resolved against the process's current directory.
        r.LoadReport(".\reports\repDocumentNaryadZakaz.rpt", Program.Session, p)
        Return r
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Наряд-заказ"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope As DocumentType.NumberingScope
        Get
            Return NumberingScope.self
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
