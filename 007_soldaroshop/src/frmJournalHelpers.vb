''' <summary>Shows the card terminal slip of an acquiring record (its "Cheque" text).</summary>
Public Class frmAcquaringSlip
    Inherits Form
    ''' <summary>
    ''' A monospaced font keeps the fixed-width lines of a terminal slip aligned.
    ''' </summary>
    Private ReadOnly txtSlip As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Font = New Font(FontFamily.GenericMonospace, 9)}
    Public Sub New()
        Size = New Size(380, 520) : StartPosition = FormStartPosition.CenterParent : Text = "Слип"
        Controls.Add(txtSlip)
    End Sub
    Public Sub ShowSlip(id As Integer)
        Dim acq As New AcquiringRecords(id)
        ' The slip text comes from the record's "Cheque" value read through GetEx, with "" passed
        ' as the second argument.
        txtSlip.Text = CStr(acq.GetEx("Cheque", ""))
        ' When there is no slip text, only the warning is shown and the dialog never opens.
        If txtSlip.Text = "" Then UI.Warning("Слип по операции не сохранен") : Return
        ShowDialog(Program.PrimaryWindow)
    End Sub
End Class

''' <summary>Prices of the model by body colour (AutoColorPrices); an empty price removes the colour's own price.</summary>
Public Class frmAutoColorPrices
    Inherits Form
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    ''' <summary>
    ''' EditPrices sets this, and SavePrice uses its ID to address the price rows.
    ''' </summary>
    Private c_model As AutoModels
    Public Sub New()
        Size = New Size(520, 560) : StartPosition = FormStartPosition.CenterParent
        grdItems.Columns.Add("itmColor", "Цвет") : grdItems.Columns.Add("itmPrice", "Цена")
        grdItems.Columns("itmColor").ReadOnly = True
        Controls.Add(grdItems)
        AddHandler grdItems.CellEndEdit, AddressOf SavePrice
    End Sub
    Public Sub EditPrices(model As AutoModels)
        c_model = model
        Text = "Цены по цветам: " & model.Title
        ' The left join lists every colour of the model's mark, including colours with no price
        ' for this model. Those rows get a NULL acpPrice, which shows as an empty cell.
        Dim r As SessionReader = Program.Session.ExecuteReader("select acrID, acrTitle, acpPrice from [AutoColors] left join [AutoColorPrices] on acpColor = acrID and acpModel = " & model.ID &
                                                               " where acrMark = " & model.Mark & " order by acrTitle", False, Nothing)
        If r Is Nothing Then UI.Error(Program.Session.LastException) : Return
        While r.Read
            ' The row's Tag keeps acrID, which SavePrice needs to address the colour.
            grdItems.Rows(grdItems.Rows.Add(r("acrTitle"), DatabaseServices.IsNull(r("acpPrice"), Nothing))).Tag = r("acrID")
        End While
        r.Close()
        ' There is no OK step, because each price is written as soon as its cell edit ends.
        ShowDialog(Program.PrimaryWindow)
    End Sub
    Private Sub SavePrice(sender As Object, e As DataGridViewCellEventArgs)
        Dim row = grdItems.Rows(e.RowIndex)
        ' CStr of an empty cell gives "". In that case only the delete below runs, and the colour
        ' loses its own price.
        Dim v = CStr(row.Cells("itmPrice").Value)
        Dim sql = "delete from [AutoColorPrices] where acpModel = " & c_model.ID & " and acpColor = " & CInt(row.Tag)
        ' Delete and insert go to the server as one batch. So each edit replaces the colour's row
        ' rather than adding a second one.
        If v <> "" Then sql &= vbNewLine & "insert into [AutoColorPrices] (acpModel, acpColor, acpPrice) values (" & c_model.ID & ", " & CInt(row.Tag) & ", " &
                              Val(v.Replace(",", ".")).ToString(Globalization.CultureInfo.InvariantCulture) & ")"
        Program.Session.Execute(sql, False, Nothing)
        ' Success is judged by Session.LastException after the batch has run.
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException)
    End Sub
End Class

''' <summary>Prints the turnover of the contracts chosen by the journal's filter.</summary>
Public Class frmContractsOborots
    Public Sub Print(filter As String)
        Dim rep As New soldaro.services.Reporting.frmReport()
        ' The journal's filter string is passed to the report loader along with the session. The
        ' report then opens as a non-modal MDI child.
        rep.LoadReport(".\reports\repContractsOborots.rpt", Program.Session, filter, Nothing)
        rep.MdiParent = Program.PrimaryWindow
        rep.Show()
    End Sub
End Class

''' <summary>A small window that tells the user the prices of an invoice are being recalculated.</summary>
Public Class frmWareIOInvoicePriceRecalc
    Inherits Form
    Public Sub New()
        ' Without a control box the user has no close button, so the code that shows this window
        ' must also close it.
        Size = New Size(360, 90) : StartPosition = FormStartPosition.CenterScreen : FormBorderStyle = FormBorderStyle.FixedToolWindow
        Text = "Пересчет цен" : ControlBox = False
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "Выполняется пересчет цен по накладной..."})
    End Sub
End Class

''' <summary>Document flow: the official documents given out and not yet returned signed; a double click marks one as returned signed.</summary>
Public Class frmDocumentControl
    Inherits frmSimpleJournal
    Public Sub InitController()
        Text = "Документооборот"
        MdiParent = Program.PrimaryWindow
        Show()
    End Sub
    Protected Overrides ReadOnly Property Query As String
        Get
            ' When GetPrimayIDs returns "", "-1" is used in its place so that the IN list stays
            ' valid SQL. Rows are ordered so the longest-outstanding documents come first.
            Return "select oddID, oddNumber, oddDate, oddOutputed, oddContract from [OrderDocuments] where oddOutputed is not null and oddReturned is null" &
                   " and oddType in (" & If(DocumentType.GetPrimayIDs() = "", "-1", DocumentType.GetPrimayIDs()) & ") order by oddOutputed"
        End Get
    End Property
    ''' <summary>
    ''' oddID is selected first, so it becomes the row key that OpenItem receives.
    ''' </summary>
    Protected Overrides ReadOnly Property Columns As String() = {"oddID|№", "oddNumber|Номер", "oddDate|Дата", "oddOutputed|Выдан", "oddContract|Договор"}
    ''' <summary>
    ''' The base journal reloads the list after OpenItem returns, whether or not the user confirmed.
    ''' </summary>
    Protected Overrides Sub OpenItem(id As Object)
        If Not UI.Question("Отметить возврат подписанного документа?") Then Return
        Dim d As New OrderDocument(CInt(id), Nothing)
        If Not d.SetSigned() Then UI.Error(Program.Session.LastException)
    End Sub
End Class
