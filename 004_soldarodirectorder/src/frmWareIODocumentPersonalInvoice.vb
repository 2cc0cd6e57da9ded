''' <summary>
''' Goods receipt for ordered goods: the shop's document window with the number of the incoming
''' document, which completion requires.
''' </summary>
Public Class frmWareIODocumentPersonalInvoice
    Inherits shop.frmWareDocumentSimple
    Private ReadOnly txtNumber As New ToolStripTextBox With {.Name = "txtNumber", .ToolTipText = "Номер входящего документа"}

    Public Sub Open(doc As shop.WareDocument)
        toolMain.Items.AddRange({New ToolStripLabel("Вх. №"), txtNumber})
        LoadDocument(doc)
        txtNumber.Text = doc.ExternalNumber
        txtNumber.ReadOnly = doc.IsCompleted
        AddHandler txtNumber.TextChanged, Sub() doc.ExternalNumber = txtNumber.Text
        lblInfo.Text = "Поступление товаров под заказ" & If(doc.Contract > 0, ", договор №" & doc.Contract, "")
        MdiParent = pos.Program.PrimaryWindow
        Show()
    End Sub
End Class
