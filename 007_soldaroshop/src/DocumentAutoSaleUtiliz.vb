' Defines an order document type that needs authority but no signature, is numbered in its own
' scope and restarts numbering each year, and prints from a report keyed by the document's ID.
' Whether it can be created depends on the order's car entries. Before printing, a document still
' at number 0 is reloaded and then passed to an edit form, and printing goes ahead only if that
' form reports success.
Imports soldaro.services
Imports soldaro.services.Reporting

Public Class DocumentAutoSaleUtiliz
    Inherits DocumentType

    Public Overrides ReadOnly Property NeedAuthority() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanCreate(ByRef ord As soldaro.shop.Order, ByVal cont As Contract) As Boolean
        ' Unsaved orders are rejected before any of their entries are examined.
        If ord.IsNew Then Return False
        For Each e As OrderEntry In ord.Items
            ' Offered when at least one car entry has a sale price different from its pay price.
            If e.GoodData.Type = Good.Types.Car And e.SalePrice <> e.PayPrice Then Return True
        Next
        Return False
    End Function

    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 20
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScopeID() As Integer
        Get
            Return 3
        End Get
    End Property

    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim par As New Collection()
        ' The report's only parameter is named orderid and is given the document's ID.
        par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("orderid", doc.ID))

        ' The report path is relative, so it resolves against the process's current directory.
        rep.LoadReport(".\reports\repDocumentAutoUtil.rpt", Program.Session, par)

        Return rep
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Автомобиль: Договор с утилизацией"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return DocumentType.NumberingScope.self
        End Get
    End Property

    Public Overrides ReadOnly Property NumerationScope() As soldaro.shop.DocumentType.NumerationScopes
        Get
            Return DocumentType.NumerationScopes.year
        End Get
    End Property

    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Dim frm As New frmDocumentTypeAutoSaleUtiliz

        ' When Number is still 0, the document is reloaded first so the form receives whatever
        ' number the reload supplies.
        If doc.Number = 0 Then doc.QuickReload()

        ' The form's Edit result becomes PrePrint's result, so a cancelled or failed edit stops
        ' printing.
        Return frm.Edit(doc)
    End Function
End Class
