' Shows a vendor-return ware document, lets the user accept or unaccept it and edit its comment,
' and prints a TORG-12 report or a label for it. OpenMe binds the document, fills the header and
' the item grid, and then shows the form as an MDI child. The c_loading flag stays True until the
' form is shown, so the comment set during loading is not saved back. Lock and unlock events from
' the document re-run the button-state logic.
Imports soldaro.device.client
Imports soldaro.exceed
Imports soldaro.services

Public Class frmWareIODocumentVendorReturnKSF

    Private WithEvents c_doc As WareDocument
    ''' <summary>
    ''' Blocks txtComment_TextChanged from saving while LoadInfo assigns the comment text.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Sub OpenMe(doc As WareDocument)
        c_doc = doc
        LoadInfo()

        LoadItems()

        Me.MdiParent = pos.Program.PrimaryWindow

        Me.Show()

        ' Cleared only after Show, so loading the comment never triggers a save.
        c_loading = False
    End Sub

    ''' <summary>
    ''' Puts the panel under the toolbar with 3-pixel margins and moves the grid below it to fill
    ''' the rest of the form: a panel with Top 30 and Height 50 gives the grid a Top of 83.
    ''' </summary>
    Private Sub ArrangeToPanel(p As Panel)
        With p
            .Visible = True
            .Top = Me.toolPrimary.Top + Me.toolPrimary.Height + 3
            .Left = 3
            .Width = Me.Width - 6
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            Me.grdItems.Top = .Top + .Height + 3
            Me.grdItems.Height = Me.Height - Me.grdItems.Top - 3
        End With
    End Sub

    Private Sub LoadInfo()
        ' A positive "sourcecheck" value means the return is based on a check. The labels then
        ' describe that check, its source document, and that document's contract and client.
        ' Otherwise the free-invoice panel is shown instead.
        If CType(c_doc.GetEx("sourcecheck", 0), Double) > 0 Then
            'Накладная ТОРГ
            Dim ch As New WareCheck(CType(c_doc.GetEx("sourcecheck", 0), Integer), Nothing)
            Me.Label2.Text = ch.ID & " от " & ch.Date.ToShortDateString
            Dim doc As WareDocument = New WareDocument(ch.Source, Nothing)
            Me.Label4.Text = doc.GetDefinition.Name & " №" & doc.ID & " от " & doc.Date.ToShortDateString & " (" & doc.ExternalNumber & ")"

            ' A contract or client ID of 0 or less gets placeholder text instead of a lookup.
            If doc.Contract > 0 Then
                Dim con As New Contract(doc.Contract, Nothing)
                Me.Label6.Text = con.GetDefinition.Name & " №" & con.ID & " (" & con.InNumber & ")"
            Else
                Me.Label6.Text = "Без договора"
            End If

            If doc.Client > 0 Then
                Dim cli As New Client(doc.Client, Nothing)
                Me.Label8.Text = cli.Name
            Else
                Me.Label8.Text = "Не указан"
            End If
        Else
            'Свободная накладная
            ArrangeToPanel(Me.Panel1)
        End If

        RefreshLockState()

        Me.txtComment.Text = c_doc.Comment

        Me.Text = "Возврат с КСФ №" & c_doc.ID
    End Sub

    ''' <summary>
    ''' Print buttons work only on completed documents. Accept and unaccept show only when the
    ''' right's value is the string "True", and then exactly one of them is visible.
    ''' </summary>
    Private Sub RefreshLockState()
        Me.btnPrintTorg12.Enabled = c_doc.IsCompleted
        Me.btnPrintLabel.Enabled = c_doc.IsCompleted
        If pos.Rights.GetRight("ware_venretdirect") = "True" Then
            Me.btnAccept.Visible = Not c_doc.IsCompleted
            Me.btnUnAccept.Visible = c_doc.IsCompleted
        Else
            Me.btnAccept.Visible = False
            Me.btnUnAccept.Visible = False
        End If
    End Sub

    Private Sub LoadItems()
        ' The exception leaves OpenMe before Show, so the form is never displayed.
        If Not c_doc.FillItems() Then
            Throw New Exception("Не удалось загрузить состав документа")
        End If

        For Each itm As WareDocumentsEntry In c_doc.Items
            Dim i As Xceed.Grid.DataRow

            i = Me.grdItems.DataRows.AddNew
            i.Tag = itm

            Dim good As Good = itm.GoodData.GetDefinition()

            i.Cells("itmType").Value = good.Name
            i.Cells("itmCode").Value = itm.ExGet("vegcode", "")
            ' Missing "returngood" and "returncount" extras show as 0.
            i.Cells("itmOurCode").Value = CType(itm.ExGet("returngood", 0), Integer)
            i.Cells("itmOurCount").Value = CType(itm.ExGet("returncount", 0), Double)
            If itm.GoodData.IsSystem Then
                i.Cells("itmName").Value = itm.Name
            Else
                i.Cells("itmName").Value = itm.GoodData.Name
            End If

            ' The sign of Count picks the column: a count of -3 shows 3 under itmOut, and a count
            ' of 0 fills neither column. The sum is absolute, so a price of 10 and a count of -3
            ' give 30.
            If itm.Count > 0 Then
                i.Cells("itmIn").Value = itm.Count
            ElseIf itm.Count < 0 Then
                i.Cells("itmOut").Value = 0 - itm.Count
            End If

            i.Cells("itmPrice").Value = itm.Price
            i.Cells("itmSumm").Value = Math.Abs(itm.Price * itm.Count)

            ' Only positive division IDs are looked up in Devisions.
            If itm.Devision > 0 Then
                Dim dev As Devision = Devisions(itm.Devision)
                i.Cells("itmDevision").Value = dev.Name
            End If

            i.EndEdit()
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrintTorg12_Click(sender As Object, e As EventArgs) Handles btnPrintTorg12.Click
        Dim f As New Reporting.frmReport
        Dim params As New Collection

        params.Add(New Reporting.frmReport.ReportSettings.ReportParams("wdcid", c_doc.ID))
        With f
            .LoadReport(".\reports\repWareDocumentReturnTORG12.rpt", Session, params)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnPrintLabel_Click(sender As Object, e As EventArgs) Handles btnPrintLabel.Click
        Dim lbl As New device.client.Label

        Dim ld As New Xml.XmlDocument
        ld.LoadXml(My.Resources.label_invoice)

        With lbl
            .AddParam("code", c_doc.ID)
            ' The ID is written as hex padded to six digits, so 255 becomes "0000FF".
            .AddParam("codehex", Hex(c_doc.ID).PadLeft(6, "0"c))
            .AddParam("author", ManagersService.CurrentManager.Name)
            .AddParam("number", c_doc.ExternalNumber)
            .AddParam("contract", CType(c_doc.Contract, String))
            ' The template is the inner XML of the resource's root element.
            .Template = ld.Item("root").InnerXml
            ' Any result other than 1 printed label counts as a failure.
            If .Print(1) <> 1 Then
                UI.Error("Ошибка печати этикетки. Проверьте настройки принтера этикеток.")
                Exit Sub
            End If
        End With
    End Sub

    Private Sub frmWareIODocumentVendorReturnKSF_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Button states follow these events, so the accept and unaccept handlers below do not refresh
    ''' the buttons themselves.
    ''' </summary>
    Private Sub c_doc_DocumentLocked(doc As WareDocument) Handles c_doc.DocumentLocked
        RefreshLockState()
    End Sub

    Private Sub c_doc_DocumentUnlocked(doc As WareDocument) Handles c_doc.DocumentUnlocked
        RefreshLockState()
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        c_doc.CompleteDocument()
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        c_doc.UnCompleteDocument()
    End Sub

    Private Sub txtComment_TextChanged(sender As Object, e As EventArgs) Handles txtComment.TextChanged
        ' Every text change saves the whole document, and a failed save shows
        ' Session.LastException.
        If c_loading Then Exit Sub
        With c_doc
            .Comment = Me.txtComment.Text
            If Not .Save Then UI.Error(Session.LastException)
        End With
    End Sub
End Class
