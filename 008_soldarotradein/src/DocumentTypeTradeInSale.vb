' Defines a printable order document for a used-car sale agreement, which is offered only for
' orders holding a particular item code. Printing first shows a dialog that asks for the deal form
' and saves it on the document. It then opens a report window keyed by the document's ID.
' Cancelling the dialog produces no report.
Imports soldaro.shop
Imports soldaro.pos
Imports Xceed.Grid
Imports taa.ui.dialogs

Public Class DocumentTypeTradeInSale
    Inherits DocumentType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 37
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Договор купли-продажи автомобиля (б/у)"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedSign() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
        Get
            Return DocumentType.NumerationScopes.Devision
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        Dim oe As OrderEntry
        ' Scans every order line, and one entry with code 500029 is enough to allow the document;
        ' an order with no items yields False.
        For Each oe In ord.Items
            If oe.Code = 500029 Then Return True
        Next
        Return False
    End Function

    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function

    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim frm As New frmDocumentTypeTradeInSale
        ' Prepare returns True only when the dialog closed with OK, which means the chosen mode
        ' was either saved or left unchanged.
        If frm.Prepare(doc) Then
            Dim rf As New soldaro.services.Reporting.ReportForm
            Dim cfgparams As New Collection
            cfgparams.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", doc.ID))
            With rf
                .LoadReport(".\reports\repTradeInSell.rpt", program.Session, cfgparams)
                ' The report opens as an MDI child of the main window and stays open, and the same
                ' form is returned to the caller.
                .MdiParent = PrimaryWindow
                .Show()
            End With
            Return rf
        End If
        ' Cancelling the dialog returns Nothing and opens no report.
        Return Nothing
    End Function

    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        Return True
    End Function
End Class
