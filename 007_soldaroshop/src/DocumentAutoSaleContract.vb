' Describes a car sale contract document type. It can be created only for a saved order that has
' at least one car item and whose getter client is not of type 2, and it needs authority and a
' signature. Printing runs PrePrint first, which opens a date form. LoadReport then writes a
' subcontract reference onto each linked order and builds a combined reference string for the
' guarantee contract report. Numbering uses scope ID 3 with a yearly numeration scope.
Imports soldaro.pos

Public Class DocumentAutoSaleContract
    Inherits soldaro.shop.DocumentType
    Public Overrides ReadOnly Property NeedAuthority As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean

        ' Unsaved orders are rejected before the client is loaded. Otherwise only a car item found
        ' by the loop below returns True, so an order with no items returns False.
        If ord.IsNew Then Return False
        Dim clnt As New Client(ord.Getter)
        If clnt.Type = 2 Then Return False

        For Each ent As OrderEntry In ord.Items
            If ent.GoodData.Type = Good.Types.Car Then
                Return True
            End If
        Next

        Return False

    End Function
    Protected Overrides Function LoadReport(ByVal doc As soldaro.shop.OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim cparam As New Collection
        Dim paramnoent As Integer = 0
        ' Link processing and the car count run only when the document has no links loaded yet.
        ' Otherwise paramnoent stays 0 and only the base reference is built.
        If doc.Links.Count = 0 Then
            If doc.ReFillLinks = False Then Return Nothing
            Dim subcontstr As String = doc.Contract & "/" & doc.Number & " от " & doc.Date.ToShortDateString

            For Each link As OrderDocumentLink In doc.Links
                Dim ord As New soldaro.shop.Order(link.Order)
                ' The order is saved only when its stored subcontract text differs, so repeated
                ' printing leaves unchanged orders alone. A failed save shows the session's last
                ' exception and returns no report.
                If ord.GetEx("subcontract", "") <> subcontstr Then
                    ord.SetEx("subcontract", subcontstr)
                    If ord.Save = False Then
                        lordetra.ui.UI.Error(Program.Session.LastException)
                        Return Nothing
                    End If
                End If
                ord.FillItems()
                For Each ord_ent As OrderEntry In ord.Items
                    If ord_ent.GoodData.Type = Good.Types.Car Then paramnoent += 1
                Next


            Next
        End If

        Dim subcontractid As String = doc.Contract & "/" & doc.Number & " от " & doc.Date.ToShortDateString
        ' Each car beyond the first appends a numbered reference. For example, with 3 cars,
        ' contract C, number 5 and date d, the result is "C/5 от d, C/5/1 от d, C/5/2 от d".
        For i As Integer = 2 To paramnoent
            subcontractid &= ", " & doc.Contract & "/" & doc.Number & "/" & (i - 1) & " от " & doc.Date.ToShortDateString
        Next

        ' The report file is loaded only when SubcontractSet accepts the combined reference, but
        ' the form is returned in both cases.
        If doc.SubcontractSet(subcontractid) Then
            cparam.Add(New frmReport.ReportSettings.ReportParams("orderid", doc.ID))
            rep.LoadReport(".\reports\repDocumentAutoGuaranteeContract.rpt", Program.Session, cparam)
        End If

        Return rep
    End Function


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScopeID As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Договор-купли продажи автомобиля"
        End Get
    End Property


    Protected Overrides Function PrePrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Dim df As New frmDocumentTypeAutoSaleDate
        ' A document still numbered 0 is reloaded before the date form edits it, and the form's
        ' result decides whether printing continues.
        If doc.Number = 0 Then doc.QuickReload()
        Return df.Edit(doc)
    End Function

    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property NumberScope As soldaro.shop.DocumentType.NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property

    Public Overrides ReadOnly Property NumerationScope As soldaro.shop.DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property
End Class
