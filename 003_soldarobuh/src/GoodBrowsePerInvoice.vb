' Lets the user pick an incoming ware invoice and copies each of its lines into an order. All
' copied entries share one fixed good record, 500017, while keeping the line's own name, article,
' count, unit, price and tax. Entries are added between BeginBatch and EndBatch, and any the order
' rejects through CanAddItem are skipped without notice.
Imports soldaro.shop
Imports taa.ui

Public Class GoodBrowsePerInvoice
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "gb_buh_invoice"
        End Get
    End Property
    Public Overrides ReadOnly Property Title() As String
        Get
            Return "По приходной накладной"
        End Get
    End Property
    Public Overrides Sub Browse(ByVal ord As Order)
        Dim wd As WareDocument = New frmWareIOInvoices().SelectInvoice()
        If Not wd Is Nothing Then
            ' If the invoice lines cannot be loaded, the user sees an error and the method returns
            ' before the batch opens, leaving the order unchanged.
            If Not wd.FillItems Then
                UI.Error("Не удалось получить содержимое документа", Nothing)
                Exit Sub
            End If
            ord.BeginBatch()
            ' A single GoodData instance is reused for every entry. Code comes from it, while the
            ' name comes from the invoice line.
            Dim gd As New GoodData(500017)
            For Each wdi As WareDocumentsEntry In wd.Items
                Dim oi As New OrderEntry(0, Nothing)
                With oi
                    .Order = ord.ID
                    .Parent = ord
                    .GoodData = gd
                    .Name = wdi.Name
                    .Code = gd.Code
                    .Art = wdi.GoodData.Art
                    .Count = wdi.Count
                    .Ed = wdi.GoodData.Ed
                    .PrintVisible = True
                    .Visible = True
                    ' Purchase, sale and discounted price all equal the invoice price with a pay
                    ' coefficient of 1, so copied lines carry no markup or discount.
                    .Price = wdi.Price
                    .SalePrice = wdi.Price
                    .DiscountedPrice = wdi.Price
                    .PayCoeficent = 1
                    .Nalog = wdi.Nalog
                    .WHMove = False
                    .Nalog = wdi.Nalog
                End With
                If ord.CanAddItem(oi) Then
                    ord.AddItem(oi)
                End If
            Next
            ord.EndBatch()
        End If
    End Sub


End Class
