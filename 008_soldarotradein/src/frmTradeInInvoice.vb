' Shows one trade-in ware document in an MDI child form: client, buy scheme, credit burden, payout
' mode, vehicle rows and linked contract. Callers must use Open, which stores the document in
' c_doc and fills every control through LoadInfo before showing the form. All later actions work
' on that same c_doc, and the buttons follow its completion state. Accept and UnAccept only change
' the document, and the form redraws its buttons when the document raises its lock events. A
' right-click on the VIN cell feeds a context menu that copies the VIN to the clipboard.
Imports soldaro.shop

Public Class frmTradeInInvoice
    ''' <summary>
    ''' WithEvents lets the DocumentLocked and DocumentUnlocked handlers below follow whichever
    ''' document Open assigns.
    ''' </summary>
    Private WithEvents c_doc As WareDocument

    Public Sub Open(ByVal doc As WareDocument)
        c_doc = doc
        LoadInfo()
        Me.MdiParent = pos.Program.PrimaryWindow
        Me.Show()
    End Sub

    Private Sub LoadInfo()
        With c_doc
            Dim c As Client = New Client(.Client, Nothing)
            lnkClient.Text = c.FullName & " (" & c.Phone & ")"
            ' The document must carry a numeric "autoid" extra value, because CInt of the empty
            ' default cannot convert.
            Dim ta As TradeinAutomobile = New TradeinAutomobile(CInt(.GetEx("autoid", "")))
            ' BuyMode values 0 to 3 each get a fixed label, and any other value gets the
            ' unknown-scheme text.
            Select Case ta.BuyMode
                Case 0
                    lblMode.Text = "Зачет в счет стоимости нового автомобиля с доплатой наличным расчетом"
                Case 1
                    lblMode.Text = "Зачет в счет стоимости нового автомобиля с доплатой кредитом"
                Case 2
                    lblMode.Text = "Зачет в счет стоимости автомобиля с нашей доплатой"
                Case 3
                    lblMode.Text = "Выкуп автомобиля"
                Case Else
                    lblMode.Text = "НЕИЗВЕСТНАЯ СХЕМА"
            End Select
            ' A positive debt is shown with two decimals, so 150000 displays as 150,000.00 in a
            ' culture that groups digits with commas.
            If ta.CreditDebt > 0 Then
                lblCred.Text = "Да, " & FormatNumber(ta.CreditDebt, 2)
            Else
                lblCred.Text = "Без обременения"
            End If
            If ta.NoPay Then lblPay.Text = "Нет, сумма только в договоре" Else lblPay.Text = "Да, из кассы"

        End With
        ' RefreshContract runs after the text above is set, so a positive client id replaces the
        ' name-and-phone link text with the name alone.
        LoadItems()
        RefreshContract()
        RefreshLockState()
    End Sub

    Private Sub RefreshLockState()
        ' Both buttons are hidden first, then only the one that matches IsCompleted is shown, so
        ' exactly one of them is visible.
        btnAccept.Visible = False
        btnUnAccept.Visible = False
        btnPrint.Enabled = False
        lnkContract.Enabled = (c_doc.Contract > 0)
        ' UnAccept is enabled only when the right's value is exactly the string "True".
        btnUnAccept.Enabled = (pos.Rights.GetRight("tin_unware") = "True")
        If c_doc.IsCompleted Then
            btnUnAccept.Visible = True
            btnPrint.Enabled = True
        Else
            btnAccept.Visible = True
        End If
    End Sub

    Private Sub LoadItems()
        ' FillItems runs before the grid is rebuilt, so the rows reflect the document's current
        ' item list.
        c_doc.FillItems()
        grdItems.BeginInit()

        grdItems.DataRows.Clear()
        For Each entry As WareDocumentsEntry In c_doc.Items
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' Tag keeps the source entry on each row for later lookups.
            r.Tag = entry

            ' A missing autoid or year falls back to "0" and is stored as 0.
            r.Cells("itmID").Value = CInt(entry.ExGet("autoid", "0"))
            r.Cells("itmYear").Value = CInt(entry.ExGet("year", "0"))
            r.Cells("itmDocName").Value = entry.ExGet("docname", "0")
            r.Cells("itmPrice").Value = entry.Price
            r.Cells("itmVIN").Value = entry.ExGet("vin", "")
            r.EndEdit()
        Next
        grdItems.EndInit()
    End Sub


    Private Sub RefreshContract()
        Dim cd As WareDocument = c_doc
        If cd.Contract > 0 Then
            Dim c As Contract = New Contract(cd.Contract, Nothing)
            lnkContract.Text = c.GetDefinition.Name & " №" & c.ID & " от " & c.Date.ToShortDateString
        Else
            lnkContract.Text = "без зачета"
        End If
        If cd.Client > 0 Then
            Dim c As Client = New Client(cd.Client, Nothing)
            lnkClient.Text = c.FullName
        End If

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As System.EventArgs) Handles btnPrint.Click
        Dim rpt As services.Reporting.ReportForm = New services.Reporting.ReportForm
        Dim RP As New Collection()
        RP.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("id", c_doc.ID))

        With rpt
            .LoadReport(".\reports\repTradeInBuy.rpt", program.Session, RP)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Accept and UnAccept only change the document, and these handlers redraw the buttons when its
    ''' lock state changes.
    ''' </summary>
    Private Sub c_doc_DocumentLocked(doc As WareDocument) Handles c_doc.DocumentLocked
        RefreshLockState()
    End Sub

    Private Sub c_doc_DocumentUnlocked(doc As WareDocument) Handles c_doc.DocumentUnlocked
        RefreshLockState()
    End Sub

    Private Sub BtnAccept_Click(sender As Object, e As System.EventArgs) Handles btnAccept.Click
        c_doc.CompleteDocument()
    End Sub

    Private Sub BtnUnAccept_Click(sender As Object, e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnCompleteDocument()
    End Sub

    Private Sub LnkClient_Click(sender As Object, e As System.EventArgs) Handles lnkClient.Click
        Dim cl As Client = New Client(c_doc.Client, Nothing)
        ' The link text is updated only when Edit returns True.
        If cl.Edit Then
            lnkClient.Text = cl.FullName
        End If
    End Sub

    Private Sub LnkContract_Click(sender As Object, e As System.EventArgs) Handles lnkContract.Click
        Dim c As Contract = New Contract(c_doc.Contract, Nothing)
        If c.Edit Then
            lnkContract.Text = c.GetDefinition.Name & " №" & c.ID & " от " & c.Date.ToShortDateString
        End If
    End Sub

    Private Sub btnCopyVIN_Click(sender As Object, e As EventArgs) Handles btnCopyVIN.Click
        ' Tag is empty until the VIN cell has been right-clicked, and CStr of Nothing gives "", so
        ' nothing is copied then.
        Dim vin As String = CStr(ctxVIN.Tag)
        If vin <> "" Then Clipboard.SetText(vin)
    End Sub

    ''' <summary>
    ''' Subtracting the click offset gives the cell's top-left corner on screen, and adding the row
    ''' height moves the menu below the row. For example, a cursor at Y 500, a click at Y 8 and a
    ''' row height of 20 place the menu at Y 512.
    ''' </summary>
    Private Sub celldataRowTemplate1Column13_MouseUp(sender As Object, e As MouseEventArgs) _
        Handles celldataRowTemplate1Column13.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim p As Point = System.Windows.Forms.Cursor.Position
            p.X -= e.X
            p.Y -= e.Y - sender.ParentRow.Height
            With ctxVIN
                .Tag = sender.Value
                .Show(p)
            End With
        End If
    End Sub
End Class
