' Displays a supply document in an MDI child window, with a header panel for its source check and
' a grid of its item entries. OpenMe must come first: it stores the document in c_doc, which
' LoadInfo and LoadItems then read, and only after both have run does the form attach to the main
' window and appear.
Imports soldaro.pos


Public Class frmWareIODocumentInvoicer

    Private WithEvents c_doc As WareDocument

    Public Sub OpenMe(doc As WareDocument)
        c_doc = doc
        LoadInfo()
        LoadItems()
        Me.MdiParent = PrimaryWindow
        Show()
    End Sub

    ''' <summary>
    ''' Places the panel 3 pixels below the toolbar and lets the grid fill the remaining form
    ''' height. For example, a toolbar at Top 0 with Height 25 puts the panel at 28.
    ''' </summary>
    Private Sub ArrangeToPanel(p As Panel)
        With p
            .Visible = True
            .Top = toolPrimary.Top + toolPrimary.Height + 3
            .Left = 3
            .Width = Width - 6
            .Anchor = AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Right
        End With

        grdItems.Top = p.Top + p.Height + 3
        grdItems.Height = Height - grdItems.Top - 3
    End Sub

    Private Sub LoadInfo()
        ' The panel is shown and its labels are filled only when the document's "sourcecheck"
        ' value is positive; otherwise the grid keeps its designer layout.
        If c_doc.GetEx("sourcecheck", 0) > 0 Then
            ArrangeToPanel(Panel1)
            Dim chk As New WareCheck(CInt(c_doc.GetEx("sourcecheck", 0)), Nothing)
            Label2.Text = chk.ID & " от " & chk.Date.ToShortDateString
            Dim sdoc As New WareDocument(chk.Source, Nothing)
            Label4.Text = sdoc.GetDefinition.Name & " №" & sdoc.ID & " от " & sdoc.Date.ToShortDateString & " (" & sdoc.ExternalNumber & ")"
            If sdoc.Contract > 0 Then
                Dim cntr As New Contract(sdoc.Contract, Nothing)
                Label6.Text = cntr.GetDefinition.Name & " №" & cntr.ID & " (" & cntr.InNumber & ")"
            Else
                Label6.Text = "Без договора"
            End If

            If sdoc.Client > 0 Then
                Dim clnt As New Client(sdoc.Client, Nothing)
                Label8.Text = clnt.Name
            Else
                Label8.Text = "Не указан"
            End If
        End If
        txtComment.Text = c_doc.Comment
        Text = "Документ снабжения №" & c_doc.ID
    End Sub

    Private Sub LoadItems()
        ' If loading fails, this exception stops OpenMe before Show, so the form never appears.
        If Not c_doc.FillItems() Then Throw New Exception("Не удалось загрузить состав документа")
        For Each de As WareDocumentsEntry In c_doc.Items
            Dim gr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            gr.Tag = de
            Dim g As Good = de.GoodData.GetDefinition()
            gr.Cells("itmType").Value = g.Name
            If g.ShowCode Then gr.Cells("itmCode").Value = de.Code
            If g.ShowArticul Then gr.Cells("itmArt").Value = de.GoodData.Art
            If de.GoodData.IsSystem Then gr.Cells("itmName").Value = de.Name Else gr.Cells("itmName").Value = de.GoodData.Name
            ' A positive count goes to the In column and a negative one to the Out column; a zero
            ' count leaves both empty. The sum keeps the sign, so a price of 10 with a count of -3
            ' shows -30.
            If de.Count > 0 Then
                gr.Cells("itmIn").Value = de.Count
            ElseIf de.Count < 0 Then
                gr.Cells("itmOut").Value = de.Count
            End If
            gr.Cells("itmPrice").Value = de.Price
            gr.Cells("itmSumm").Value = de.Price * de.Count

            If de.Devision > 0 Then
                Dim d As Devision = Devisions(de.Devision)
                gr.Cells("itmDevision").Value = d.Name
            End If

            ' Commits the new row after all of its cells are set.
            gr.EndEdit()
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
