Imports taa.ui

''' <summary>
''' A modal dialog for looking up goods by text, showing each item's revision count against its
''' counted total, and adding counted quantities. DoSearch stores the Counter and opens the form.
''' Pressing Enter in the search box builds the text filter and calls LoadItems, which queries Goods
''' left-joined to the revision's items and count totals and then refills the grid. A number
''' committed in the add column updates that row's totals and passes the increment to
''' c_couter.AddByCode. A right-click on a cell stores that cell in ctxItems.Tag, and the
''' label-printing and barcode handlers read the row from there.
''' </summary>
Public Class frmManualSearch
    ''' <summary>
    ''' Assigned only by DoSearch. Every query, print and add reads it, so the form has to be opened
    ''' through DoSearch.
    ''' </summary>
    Dim c_couter As Counter
    Private Sub lnkClose_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClose.LinkClicked
        Me.Close()
    End Sub

    Public Sub DoSearch(ByVal c As Counter)
        c_couter = c
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stays True until Load runs, so a CheckedChanged raised before then does not touch the filter
    ''' or reload.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Slot 0 holds the text-search condition and slot 1 the positive-count condition. Both slots
    ''' are passed together to GetFilter.
    ''' </summary>
    Dim c_filter() As String = {"", ""}

    Private Sub frmManualSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        c_loading = False
    End Sub
    Private Sub SetFilter()

    End Sub
    Private Sub LoadItems()
        SetFilter()
        ' The left joins keep goods that have no item in this revision. For those rows reiCount
        ' and recCount come back null, and the loop below treats them as zero.
        Dim c_query = "select tvCode, tvArt, tvName, tvSalePrice, [reiCount], [recCount] from Goods 
left outer join [dbo].[RevisionItems] on [reiCode] = tvCode and [reiRevision] = " & c_couter.Revision.ID & "
left outer join [dbo].[shop_RevisionCountTotals] on [recEntry] = reiID 
" & soldaro.services.GetFilter(c_filter) & "
order by tvName"
        Dim rdr = c_couter.Session.ExecuteReader(c_query, True, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While rdr.Read
            Dim row = grdItems.DataRows.AddNew()
            row.Cells!itmCode.Value = CInt(rdr!tvCode)
            row.Cells!itmArt.Value = CStr(rdr!tvArt)
            row.Cells!itmName.Value = CStr(rdr!tvName)
            row.Cells!itmPrice.Value = CDbl(rdr!tvSalePrice)
            ' iC stays 0 unless reiCount is positive. A positive count is rounded to two decimals,
            ' for example 3.456 becomes 3.46, and only then is shown.
            Dim iC As Double = 0
            If Not IsDBNull(rdr!reiCount) Then
                If rdr!reiCount > 0 Then
                    iC = Math.Round(rdr!reiCount, 2, MidpointRounding.AwayFromZero)
                    row.Cells!itmCount.Value = iC
                End If
            End If
            ' The Tag always holds a number, even when the visible cell is empty, because AddCount
            ' reads it as the revision count.
            row.Cells!itmCount.Tag = iC
            Dim iC2 As Double = 0
            If Not IsDBNull(rdr!recCount) Then
                iC2 = CDbl(rdr!recCount)
            End If
            ' The counted total is kept in the itmDrop Tag so that AddCount can add to it later.
            row.Cells!itmDrop.Tag = iC2
            ' Drop shows how far the count falls short and Over shows the excess. For example, iC
            ' 5 with iC2 3 gives Drop 2 and Over empty.
            If iC > iC2 Then
                row.Cells!itmDrop.Value = iC - iC2
                row.Cells!itmOver.Value = Nothing
            ElseIf iC < iC2 Then
                row.Cells!itmDrop.Value = Nothing
                row.Cells!itmOver.Value = iC2 - iC
            Else
                row.Cells!itmDrop.Value = Nothing
                row.Cells!itmOver.Value = Nothing
            End If
            row.EndEdit()
        End While
        rdr.Close()
        ' When nothing matches, a single row showing only a message in the name column is added in
        ' place of results.
        If grdItems.DataRows.Count = 0 Then
            Dim row = grdItems.DataRows.AddNew()
            row.Cells!itmName.Value = "Ничего не найдено по запросу [" & txtSearch.Text.Trim & "]"
            row.EndEdit()
        End If
        grdItems.EndInit()
    End Sub
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress

        ' Enter runs the search, and Handled stops the key being processed further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If txtSearch.Text.Trim <> "" Then

                c_filter(0) = soldaro.services.GetSearchConditionByMultyField(txtSearch.Text, "tvCode,tvArt,tvName")
                LoadItems()
            Else
                UI.Alert("Задайте условие поиска", Nothing)
            End If
        End If
    End Sub
    Private Sub frmManualSearch_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub grdItems_CurrentColumnChanged(sender As Object, e As EventArgs) Handles grdItems.CurrentColumnChanged
        ' Moving to any other column snaps the focus back to itmAdd, so navigation always lands in
        ' the quantity input cell.
        If grdItems.CurrentColumn IsNot itmAdd Then
            grdItems.CurrentColumn = itmAdd
        End If
    End Sub

    Private Sub AddCount(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column16.EditLeft
        If e.Commited = True Then
            Dim c As Double = sender.Value
            ' The cell is cleared so the column works as a one-shot input, and a zero entry
            ' changes nothing.
            sender.Value = Nothing
            If c = 0 Then Return
            If c = 0 Then Return
            Dim h As Double = sender.ParentRow.Cells("itmCount").Tag
            Dim nh As Double = sender.ParentRow.Cells("itmDrop").Tag
            ' Example: Tag 3 plus an entry of 2 gives nh 5. With h 4, Drop is cleared and Over
            ' becomes 1.
            nh = nh + c

            sender.ParentRow.Cells("itmDrop").Tag = nh

            With sender.ParentRow

                If h > nh Then
                    .Cells("itmDrop").Value = h - nh
                    .Cells("itmOver").Value = Nothing
                ElseIf h < nh Then
                    .Cells("itmDrop").Value = Nothing
                    .Cells("itmOver").Value = nh - h
                Else
                    .Cells("itmDrop").Value = Nothing
                    .Cells("itmOver").Value = Nothing
                End If
            End With

            ' Only the increment is passed to AddByCode, not the new total.
            c_couter.AddByCode(sender.ParentRow.Cells("itmCode").Value, c)
        End If
    End Sub

    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged

    End Sub

    Private Sub chkEnds_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnds.CheckedChanged
        If c_loading = True Then Return
        If chkEnds.Checked = True Then
            c_filter(1) = "isnull(reiCount, 0) > 0"
        Else
            c_filter(1) = ""
        End If
        ' The grid is reloaded only once a text search has set slot 0.
        If c_filter(0) <> "" Then
            LoadItems()
        End If
    End Sub

    Private Sub btnTickets_Click(sender As Object, e As EventArgs) Handles btnTickets.Click
        ' ctxItems.Tag holds the cell stored by the right-click handler, so the row is the one
        ' clicked.
        Dim row As Xceed.Grid.DataRow = ctxItems.Tag.ParentRow

        Printing.PrintLabel(CType(row.Cells("itmCode").Value, Integer), CStr(row.Cells("itmName").Value), c_couter.Session.CurrentLogin.Login, 1)

    End Sub

    Private Sub celldataRowTemplate1Column1_MouseUp(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column17.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p = System.Windows.Forms.Cursor.Position
            p.X -= e.X
            ' Subtracting the mouse offset moves the menu's anchor to the cell's left edge. The
            ' row height then places the menu below the top of the row.
            p.Y -= (e.Y - sender.ParentRow.Height)
            With ctxItems
                .Tag = sender
                .Show(p)
            End With
        End If
    End Sub

    Private Sub btnTicketsEnds_Click(sender As Object, e As EventArgs) Handles btnTicketsEnds.Click
        For Each obj In grdItems.SelectedRows
            If TypeOf obj Is Xceed.Grid.DataRow Then
                Dim row As Xceed.Grid.DataRow = obj
                ' Labels are printed only for selected data rows with a positive count, and the
                ' count converted to Integer is used as the number of labels.
                If row.Cells("itmCount").Value > 0 Then
                    Printing.PrintLabel(CType(row.Cells("itmCode").Value, Integer), CStr(row.Cells("itmName").Value), c_couter.Session.CurrentLogin.Login, CType(row.Cells("itmCount").Value, Integer))
                End If
            End If
        Next
    End Sub

    Private Sub btnRegisterBarcode_Click(sender As Object, e As EventArgs) Handles btnRegisterBarcode.Click
        Dim RBC As frmRegisterBarcode = New frmRegisterBarcode

        Dim row As Xceed.Grid.DataRow = ctxItems.Tag.ParentRow

        ' The barcode form receives the clicked item's code together with the same Counter, and it
        ' is disposed as soon as that call returns.
        RBC.RegisterBarcode(CType(row.Cells("itmCode").Value, Integer), c_couter)

        RBC.Dispose()
        RBC = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()

    End Sub
End Class
