Imports System.Data.SqlClient

Imports soldaro.services
Imports soldaro.exceed

''' <summary>
''' Shows a journal of vendor-return documents in a grid, and reloads it from a database view when
''' the status switch, the column filter row or the search box changes. A three-slot filter array is
''' shared state. Slot 0 holds the status condition, slot 1 the filter-row condition and slot 2 the
''' search condition, and LoadItems builds the query from all three each time. Double-clicking a
''' cell opens the document, a check or the source document, using ids stored in row and cell tags
''' during loading. A loading flag stays set until the Load handler finishes, so status changes
''' before then cause no reload.
''' </summary>
Public Class frmWareJournalVendorReturns

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region " Загрузка данных "
    ''' <summary>
    ''' Stays True until the end of the Load handler, so rbtInWork_CheckedChanged skips reloading
    ''' while the form is still being set up.
    ''' </summary>
    Dim c_loading As Boolean = true
    ''' <summary>
    ''' Slot 0 is rewritten on every load, while slots 1 and 2 keep their last value until the
    ''' filter row or the search replaces them.
    ''' </summary>
    Dim c_filter() As String = {"", "", ""}
    Private Sub SetFilter()
        ' A checked "in work" button selects status 0, and otherwise status 1 is selected.
        If rbtInWork.Checked Then c_filter(0) = "wdcStatus = 0" Else c_filter(0) = "wdcStatus = 1"
    End Sub

    Private Sub LoadItems()
        ' The status slot is refreshed first, so the query always matches the current radio
        ' button.
        SetFilter()
        Dim rdr As SessionReader = Program.Session.ExecuteReader( _
            String.Format("select * from WareIOJournal_VendorReturnsKFS {0} order by wdcID desc", _
                mdlSQL.GetFilter(c_filter)), False, Nothing)
        ' The Finally block closes the reader and ends grid initialisation even if a conversion
        ' throws partway through reading.
        Try
        grdItems.BeginInit()
        ' Rows are cleared and fully refilled from the query, with nothing merged into existing
        ' rows.
        grdItems.DataRows.Clear()
        While rdr.Read()
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The row tag keeps the document id, and OpenDoc reads it back through the clicked
            ' cell's parent row.
            row.Tag = rdr("wdcID")
            row.Cells("itmID").Value = CInt(rdr("wdcID"))
            row.Cells("itmDate").Value = CDate(rdr("wdcDate"))
            row.Cells("itmSum").Value = CDbl(rdr("wdcSum"))
            row.Cells("itmCont").Value = CInt(rdr("wdcContract"))
            row.Cells("itmComment").Value = CStr(rdr("wdcComment"))
            ' The closed amount is shown only when it is positive, and the debt only when it is
            ' nonzero. For example, wdcSum 500 and indSum 200 give closed 200 and debt 300, while
            ' indSum 0 leaves closed blank and debt 500.
            If rdr("indSum") > 0 Then _
                row.Cells("itmClosed").Value = CDbl(rdr("indSum"))
            If rdr("wdcSum") - rdr("indSum") <> 0 Then _
                row.Cells("itmDolg").Value = CDbl(rdr("wdcSum") - rdr("indSum"))
            row.Cells("itmClient").Value = CStr(rdr("clName"))
            If Not IsDBNull(rdr("whName")) Then _
                row.Cells("itmDev").Value = CStr(rdr("whName"))
            row.Cells("itmAuthor").Value = CStr(rdr("mngName"))
            If Not IsDBNull(rdr("wchID")) Then
                row.Cells("itmPack").Value = CInt(rdr("wchID"))
            End If
            If Not IsDBNull(rdr("srcNum")) Then
                With row.Cells("itmNak")
                    ' The cell tag holds the source id while the value shows its number, and
                    ' OpenSource opens the document by the tag.
                    .Tag = CInt(rdr("srcID"))
                    .Value = CStr(rdr("srcNum"))
                End With
            End If
            row.EndEdit()
        End While
        Finally
        rdr.Close()
        grdItems.EndInit()
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private WithEvents c_frow As FilterRow
    Private Sub frmWareJournalVendorReturns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
        ' Built after the first load, and each grid column is paired with the SQL column or
        ' expression it filters on.
        c_frow = New FilterRow(grdItems)
        With c_frow
            Call .AddDirectInteger("itmID", "wdcID")
            Call .AddRangeDate("itmDate", "wdcDate")
            With .AddRangeDouble("itmSum", "wdcSum")
                .Min = -1000000
                .Max = +1000000
            End With
            With .AddRangeDouble("itmClosed", "indSum")
                .Min = -1000000
                .Max = +1000000
            End With
            ' Debt filters on the expression wdcSum - indSum, the same difference LoadItems shows
            ' in this column.
            With .AddRangeDouble("itmDolg", "wdcSum - indSum")
                .Min = -1000000
                .Max = +1000000
            End With
            Call .AddDirectInteger("itmPack", "wchID")
            Call .AddTextField("itmNak", "srcNum")
            Call .AddTextField("itmClient", "clName")
            Call .AddDirectInteger("itmCont", "wdcContract")
            Call .AddTextField("itmDev", "whName")
            Call .AddTextField("itmAuthor", "mngName")
            Call .AddTextField("itmComment", "wdcComment")
        End With
        Call ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSum,itmClosed,itmDolg")
        c_loading = false
    End Sub
#End Region

#Region " Вызов документов "
    Private Sub OpenDoc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        ' Opens the document whose id was stored in the row tag during loading.
        Dim doc As New WareDocument(CInt(sender.ParentRow.Tag), Nothing)
        Call doc.OpenMe()
    End Sub

    Private Sub OpenCheck(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column18.DoubleClick
        ' A cell without a value opens nothing.
        If Not sender.Value Is Nothing Then
            Dim check As New WareCheck(CInt(sender.Value), Nothing)
            Call check.Open()
        End If
    End Sub

    Private Sub OpenSource(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column19.DoubleClick
        If Not sender.Value Is Nothing Then
            Dim doc As New WareDocument(CInt(sender.Tag), Nothing)
            Call doc.OpenMe()
        End If
    End Sub

#End Region

    Private Sub rbtInWork_CheckedChanged(sender As Object, e As EventArgs) Handles rbtInWork.CheckedChanged
        ' The print register button is enabled only in the in-work view.
        Me.btnPrintReestr.Enabled = Me.rbtInWork.Checked
        If Not c_loading Then Call Me.LoadItems()
    End Sub

    Private Sub c_frow_FilterUpdated(sender As FilterRow) Handles c_frow.FilterUpdated
        ' Stores the filter row's condition in slot 1, then rebuilds the grid with all three
        ' slots.
        c_filter(1) = Me.c_frow.GetCurrentFilter()
        Call Me.LoadItems()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Matches the search text against the listed fields, and the condition stays in slot 2
        ' until the next search.
        c_filter(2) = CStr(mdlSQL.GetSearchConditionByMultyField(Me.txtSearch.Text, _
            "wdcID,wchID,clName,wdcContract,whName,srcNum"))
        Call Me.LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' The Enter key, character 13, runs the same search as the button.
        If e.KeyChar = ChrW(13) Then
            Me.btnSearch.PerformClick()
        End If
    End Sub
End Class
