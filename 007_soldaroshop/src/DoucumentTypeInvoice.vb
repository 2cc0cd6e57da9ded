' Implements a payment invoice document type that is allowed for any contract except type 402, can
' be multiplied, needs no signature and is numbered per order. Before the first output, PrePrint
' fills in a pay-by date and marks the document as output. LoadReport then chooses a branded
' template, or the discount template when the document mode is "1", but only after a form confirms
' the print mode.
Imports soldaro.pos

Public Class DoucumentTypeInvoice   'invoice
    Inherits DocumentType
    ''' <summary>
    ''' Both overloads reject only contract type 402, and the order itself is never inspected.
    ''' </summary>
    Public Overrides Function CanCreate(ByVal cont As Contract) As Boolean
        If cont.Type = 402 Then Return False
        Return True
    End Function
    Public Overrides ReadOnly Property IsOfficial As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean
        If cont.Type = 402 Then Return False
        Return True
    End Function

    Public Overrides ReadOnly Property CanMultiply As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanPrint(ByVal doc As soldaro.shop.OrderDocument) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Счет на оплату"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
        Get
            Return NumberingScope.order
        End Get
    End Property
    Protected Overrides Function LoadReport(ByVal doc As OrderDocument) As soldaro.services.Reporting.frmReport
        Dim rep As New soldaro.services.Reporting.frmReport
        Dim cparam As New Collection
        cparam.Add(New frmReport.ReportSettings.ReportParams("docid", doc.ID))

        Dim cont As New Contract(doc.Contract)
        rep.Receivers.AddRange(cont.GetContacts())
        If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then rep.ReceiversFixed = True


        doc.ReFillLinks()
        ' The template is looked up by branding, document date and type, with
        ' repDocumentInvoice.rpt passed as the default name.
        Dim repfn As String = Brandings.GetDocumentTemplate(doc.Branding, doc.Date, doc.Type, "repDocumentInvoice.rpt")

        ' When the print mode form returns False, the function ends without a Return and so yields
        ' Nothing, which makes Show and Print output nothing.
        If New frmDocTypeInvoice().PrintMode(doc) Then
            If doc.GetEx("mode", "") = "1" Then repfn = "repDocumentInvoiceDiscounts.rpt"
            ' An empty template name means no report is produced.
            If repfn <> "" Then
                rep.LoadReport(".\reports\" & repfn, Program.Session, cparam)
                Return rep
            Else
                Return Nothing
            End If

        Else

        End If
    End Function

    Protected Overrides Function PrePrint(ByVal doc As OrderDocument) As Boolean
        If doc.Outputed = Date.MinValue Then
            ' The pay-by date is set only when it is missing: 4 work days after the document date,
            ' through WorkDays.AddWorkDays. It is written before the output mark and before
            ' LoadReport runs.
            If doc.GetEx("paytill", "") = "" Then
                Dim srok As Integer = 4
                doc.SetEx("paytill", WorkDays.AddWorkDays(doc.Date, srok))
            End If
            If doc.MakeOutput = False Then
                UI.Error("Не удалось установить пометку о выдаче")
                Return False
            End If
        End If
        Return True
    End Function

    Public Overrides ReadOnly Property NumerationScope As DocumentType.NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property

End Class
