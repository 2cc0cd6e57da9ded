' Document type for a car sale contract with trade-in, numbered per year within its own scope 3.
' It is offered only for saved orders that have a car line whose sale and pay prices differ.
' Before printing, PrePrint opens an editor form on the document; LoadReport then builds the
' report from a file.
Imports soldaro.services.Reporting

Public Class DocumentAutoSaleTradeIn
    Inherits DocumentType

    Public Overrides ReadOnly Property NeedAuthority As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean
        ' An unsaved order never qualifies, whatever its lines hold.
        If ord.IsNew Then Return False

        Dim oe As OrderEntry
        For Each oe In ord.Items
            ' One car line with different prices is enough, for example SalePrice 500000 and
            ' PayPrice 400000; lines of other good types are ignored.
            If oe.GoodData.Type = Good.Types.Car And oe.SalePrice <> oe.PayPrice Then
                Return True
            End If
        Next oe

        Return False
    End Function

    Public Overrides Function CanPrint(ByVal doc As OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 27
        End Get
    End Property

    Protected Overrides Function LoadReport(ByVal doc As OrderDocument) As frmReport
        Dim rep As New frmReport

        Dim par As New Collection
        ' The report's "orderid" parameter receives the document's ID.
        par.Add(New frmReport.ReportSettings.ReportParams("orderid", doc.ID))

        ' The relative path is resolved against the process working directory.
        rep.LoadReport(".\reports\repDocumentAutoTradeIn.rpt", Program.Session, par)

        Return rep
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Автомобиль: Договор с Trade-In"
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScopeID As Integer
        Get
            Return 3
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

    Protected Overrides Function PrePrint(ByVal doc As OrderDocument) As Boolean
        With New frmDocumentTypeAutoSaleTradeIn
            ' A document still at Number 0 is reloaded before the editor receives it.
            If doc.Number = 0 Then
                doc.QuickReload()
            End If
            Return .Edit(doc)
        End With
    End Function
End Class
