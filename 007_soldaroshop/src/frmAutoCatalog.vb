' Shows the car stock catalog from the auto_FullCatalog view in a grid, and lets the user narrow
' it, open entries and print reports. Filter conditions live in the seven-slot c_filter array,
' where slots 1 to 6 are each written by one source: the search box, the quick links, access
' rights, the division, the status radio buttons and the column filter row. Every LoadItems call
' first runs SetFilter and then merges the array through mdlSQL.GetFilter into one query. The
' c_loading flag stays True until the first load ends, so control events raised during setup do
' not trigger extra reloads. Row tags and cell tags hold the car ID and the order entry ID, which
' the double-click, context-menu and report handlers read back.
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui

Public Class frmAutoCatalog
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Slot 1 holds the search text condition, slot 2 the quick-link condition and slot 3 the
    ''' rights-based stock restriction. Slot 4 holds the division, slot 5 the status radio button
    ''' and slot 6 the filter-row condition; no code here writes slot 0.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", "", "", "", "", ""}
    ''' <summary>
    ''' Rebuilds only slots 4 and 5 from the current controls; the other slots keep whatever their
    ''' own handlers last stored.
    ''' </summary>
    Private Sub SetFilter()
        Dim l_text As String = ""
        ' Users with the all-divisions right filter by the combo choice, and a non-Devision
        ' selection means no division condition. All other users are always pinned to the current
        ' division, whatever the combo shows.
        If Rights.GetRight("good_auto_alldevs") = "True" Then
            If TypeOf cmbDevision.SelectedItem Is Devision Then
                c_filter(4) = CStr("otdID = " & cmbDevision.SelectedItem.ID)
            Else
                c_filter(4) = ""
            End If
        Else
            c_filter(4) = "otdID = " & DevisionServices.CurrentDevision.ID
        End If
        If rbtReserve.Checked Then
            c_filter(5) = "[autoReserve] is not null"
        ElseIf rbtUnWared.Checked Then
            c_filter(5) = "(wdcID is null)"
        ElseIf rbtNotSaled.Checked Then
            c_filter(5) = "(wdcID is not null and ordID is null)"
        ElseIf rbtSaled.Checked Then
            c_filter(5) = "(wdcID is not null and ordID is not null)"
        Else
            c_filter(5) = ""
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        ' The merged filter sits between the view name and the fixed mark/model/complectation
        ' sort, so the row order never depends on the filters.
        Dim l_reader As SessionReader = Program.Session.ExecuteReader("select * from auto_FullCatalog " & mdlSQL.GetFilter(c_filter) & " order by amkTitle, amdTitle, aclTitle", False, Nothing)
        Dim nRow As Xceed.Grid.DataRow
        ' BeginInit/EndInit wrap the whole refill, and the Finally block ensures the grid is
        ' re-enabled and the reader closed even if a conversion on some row throws.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        While l_reader.Read
            nRow = grdItems.DataRows.AddNew
            ' The row tag keeps autoID, which ShowAuto, btnConvert, btnTickets and btnCards read
            ' to identify the car.
            nRow.Tag = l_reader.Item("autoID")
            ' Reserved cars get a khaki row, and their reserve number is stored in itmReserve so
            ' that OpenReserve can open that order on double-click.
            If Not IsDBNull(l_reader.Item("autoReserve")) Then
                nRow.Cells("itmReserve").Value = CInt(l_reader.Item("autoReserve"))
                nRow.BackColor = Color.Khaki
            End If
            nRow.Cells("itmMark").Value = CStr(l_reader.Item("amkTitle"))
            nRow.Cells("itmModel").Value = CStr(l_reader.Item("amdTitle"))
            ' Shows the full title in brackets only when it differs from the short one, e.g.
            ' "Comfort (Comfort Plus)"; otherwise only the short title appears.
            If l_reader.Item("aclFullTitle") <> l_reader.Item("aclTitle") Then
                nRow.Cells("itmComplectation").Value = CStr(l_reader.Item("aclTitle") & " (" & l_reader.Item("aclFullTitle") & ")")
            Else
                nRow.Cells("itmComplectation").Value = CStr(l_reader.Item("aclTitle"))
            End If
            nRow.Cells("itmYear").Value = CInt(l_reader.Item("autoYear"))
            nRow.Cells("itmVIN").Value = CStr(l_reader.Item("autoVIN"))
            nRow.Cells("itmTest").Value = CBool(l_reader.Item("autoTestDrive"))
            nRow.Cells("itmLock").Value = CBool(l_reader.Item("autoLock"))
            ' Invoice price, vendor, days in stock and division are filled only once the car has
            ' an invoice date.
            If Not IsDBNull(l_reader.Item("wdcDate")) Then
                nRow.Cells("itmInvoice").Value = CDate(l_reader("wdcDate"))
                nRow.Cells("itmInvoicePrice").Value = CDbl(l_reader.Item("autoPrice"))
                If Not IsDBNull(l_reader.Item("wdcClientName")) Then
                    nRow.Cells("itmVendor").Value = CType(l_reader.Item("wdcClientName"), String)
                Else
                    Debug.Print(CStr(l_reader.Item("wdcID")))
                End If
                ' Days in stock run from the invoice date to the sale date, or to today for unsold
                ' cars. For example, an invoice on 1 March and a sale on 15 March gives 14.
                If IsDBNull(l_reader.Item("ordDate")) Then
                    nRow.Cells("itmHoused").Value = CInt(DateDiff(DateInterval.Day, CDate(l_reader("wdcDate")), Today()))
                Else
                    nRow.Cells("itmHoused").Value = CInt(DateDiff(DateInterval.Day, CDate(l_reader("wdcDate")), CDate(l_reader("ordDate"))))
                End If
                nRow.Cells("itmDev").Value = CType(l_reader.Item("otdName"), String)
            End If
            If Not IsDBNull(l_reader.Item("autoPTS")) Then
                nRow.Cells("itmPTS").Value = CStr(l_reader.Item("autoPTS"))
            End If
            ' Sale columns are filled only for sold cars. Unsold cars instead show the
            ' complectation's catalog price in itmSalePrice, which matches the CASE expression the
            ' filter row uses for that column.
            If Not IsDBNull(l_reader.Item("ordDate")) Then
                Dim l_nac As Double
                With nRow.Cells("itmClient")
                    ' The order entry ID stored here is what ShowEntry reads to open the sale
                    ' entry; unsold rows never get this tag.
                    .Tag = l_reader.Item("oreID")
                    .Value = CStr(l_reader.Item("ordClientName"))
                End With
                nRow.Cells("itmPayer").Value = CStr(l_reader.Item("clPayer"))
                nRow.Cells("itmSaled").Value = CDate(l_reader.Item("ordDate"))
                nRow.Cells("itmSalePrice").Value = CDbl(l_reader.Item("autoSalePrice"))
                nRow.Cells("itmPayPrice").Value = CDbl(l_reader.Item("autoPayPrice"))
                ' itmNac is the paid price minus the purchase price, without returns. For example,
                ' price 1000 and paid 1150 gives 150.
                nRow.Cells("itmNac").Value = CDbl(l_reader.Item("autoPayPrice") - l_reader.Item("autoPrice"))
                nRow.Cells("itmSaledAt").Value = CStr(l_reader.Item("saleDev"))
                If l_reader.Item("autoDrop") > 0 Then
                    nRow.Cells("itmDiscount").Value = CDbl(l_reader.Item("autoDrop"))
                End If
                If l_reader.Item("autoReturn") > 0 Then
                    nRow.Cells("itmRet").Value = CDbl(l_reader.Item("autoReturn"))
                End If
                ' The margin adds returns to itmNac. With price 1000, paid 1150 and return 20, it
                ' is 170, and a negative result is drawn in orange-red.
                l_nac = l_reader.Item("autoPayPrice") + l_reader.Item("autoReturn") - l_reader.Item("autoPrice")
                With nRow.Cells("itmMarga")
                    .Value = l_nac
                    If .Value < 0 Then
                        .ForeColor = Color.OrangeRed
                    End If
                End With
                ' This reduces to sale price minus paid price minus return. With sale price 1200
                ' and the numbers above, 1200 - 1000 - 170 = 30, and the cell is left blank when
                ' the result is exactly 0.
                Dim l_drop As Double = l_reader.Item("autoSalePrice") - l_reader.Item("autoPrice") - l_nac
                If l_drop <> 0 Then
                    nRow.Cells("itmDrop").Value = l_drop
                End If
            Else
                If Not IsDBNull(l_reader.Item("aclSalePrice")) Then
                    nRow.Cells("itmSalePrice").Value = CDbl(l_reader.Item("aclSalePrice"))
                End If
            End If
            If Not IsDBNull(l_reader.Item("contConsult")) Then
                nRow.Cells("itmCons").Value = CStr(l_reader.Item("contConsult"))
            End If
            If Not IsDBNull(l_reader.Item("ordContract")) Then
                nRow.Cells("itmCont").Value = CInt(l_reader.Item("ordContract"))
            End If
            ' Additional and order-discount sums are optional columns, so NULL leaves the cell
            ' empty rather than showing 0.
            If Not IsDBNull(l_reader.Item("dopSum")) Then
                nRow.Cells("dopSum").Value = CDbl(l_reader.Item("dopSum"))
            End If
            If Not IsDBNull(l_reader.Item("ordisSum")) Then
                nRow.Cells("ordisSum").Value = CDbl(l_reader.Item("ordisSum"))
            End If
            nRow.EndEdit()
        End While
        Finally
            grdItems.EndInit()
            l_reader.Close()
        End Try
    End Sub
    WithEvents c_filterrow As exceed.FilterRow

    Private Sub frmAutoCatalog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each filter-row field maps a grid column to the SQL expression it filters on. The margin
        ' and sale-price expressions repeat the arithmetic LoadItems uses, so a filtered value
        ' matches the value shown.
        c_filterrow = New soldaro.exceed.FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            .AddTextField("itmMark", "amkTitle")
            .AddTextField("itmModel", "amdTitle")
            ' The complectation filter matches against the short and full titles joined together,
            ' so text from either one finds the row.
            .AddTextField("itmComplectation", "aclTitle + aclFullTitle")
            .AddDirectInteger("itmYear", "autoYear")
            .AddTextField("itmVIN", "autoVIN")
            .AddBoolean("itmTest", "autoTestDrive")
            .AddBoolean("itmLock", "autoLock")
            .AddRangeDate("itmInvoice", "wdcDate")
            .AddTextField("itmVendor", "[wdcClientName]")
            .AddTextField("itmDev", "otdName")
            .AddTextField("itmPTS", "autoPTS")
            .AddTextField("itmClient", "[ordClientName]")
            .AddTextField("itmPayer", "[clPayer]")
            .AddRangeDate("itmSaled", "ordDate")
            .AddTextField("itmSaledAt", "saleDev")
            .AddTextField("itmCons", "contConsult")
            .AddDirectInteger("itmCont", "ordContract")
            ' Margin may be negative, so its range is symmetric around zero, while the remaining
            ' money ranges start at 0.
            With .AddRangeDouble("itmMarga", "(autoPayPrice + autoReturn - autoPrice)")
                .Min = -10000000000
                .Max = 10000000000
            End With
            With .AddRangeDouble("itmSalePrice", "(case when ordDate is null then aclSalePrice else autoSalePrice end)")
                .Min = 0
                .Max = 10000000000
            End With
            With .AddRangeDouble("itmPayPrice", "autoPayPrice")
                .Min = 0
                .Max = 10000000000
            End With
            With .AddRangeDouble("itmDiscount", "autoDrop")
                .Min = 0
                .Max = 10000000000
            End With
            With .AddRangeDouble("dopSum", "dopSum")
                .Min = 0
                .Max = 10000000000
            End With
            With .AddRangeDouble("ordisSum", "ordisSum")
                .Min = 0
                .Max = 10000000000
            End With
            .BatchEnd(False)
        End With
        ' Column visibility and the summary row follow string rights compared with "True"; any
        ' other value, including a missing right, counts as denied.
        If Rights.GetRight("auto_catalogsumm") = "True" Then
            SummaryRow1.Visible = True
            ' Registers the listed money columns with ExceedEx.SelectedSummaryRow for this grid.
            ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmInvoicePrice,itmSalePrice,itmPayPrice,itmDiscount,itmRet,itmMarga,itmDrop,dopSum,ordisSum")
        Else
            SummaryRow1.Visible = False
        End If
        itmVendor.Visible = Rights.GetRight("auto_catalogven") = "True"
        itmInvoicePrice.Visible = Rights.GetRight("auto_cataloglowprice") = "True"
        itmMarga.Visible = Rights.GetRight("auto_catalogmarga") = "True"
        ' Without this right, slot 3 permanently limits the catalog to invoiced but unsold cars
        ' and hides the sale-only columns; nothing in the form clears slot 3 later.
        If Rights.GetRight("auto_catalogonlyend") <> "True" Then
            c_filter(3) = "(wdcID is not null and ordID is null)"
            itmDiscount.Visible = False
            itmPayPrice.Visible = False
            itmSaled.Visible = False
        End If
        ' Only salon-type divisions are offered, sorted by name; without the all-divisions right,
        ' the list holds just the current division.
        For Each l_dev As Devision In From d As Devision In DevisionModule.Devisions.Values
                                      Where d.Type = lordetra.services.Devision.DevisionType.Salon
                                      Order By d.Name
            If Rights.GetRight("good_auto_alldevs") = "True" Then
                cmbDevision.Items.Add(l_dev)
            Else
                If l_dev.ID = DevisionServices.CurrentDevision.ID Then
                    cmbDevision.Items.Add(l_dev)
                End If
            End If
        Next l_dev
        ' Selecting the first entry raises SelectedIndexChanged, but c_loading is still True, so
        ' that handler skips reloading and the explicit LoadItems below does the first load.
        cmbDevision.SelectedIndex = 0
        btnPrintCurrent.Enabled = Rights.GetRight("auto_printcatalog") = "True"
        LoadItems()
        c_loading = False
    End Sub
    ''' <summary>
    ''' Field initializers run at construction, so this flag is already True while the Load handler
    ''' runs.
    ''' </summary>
    Private c_loading As Boolean = True
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub calEnd_ValueChanged(sender As Object, e As EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' An empty search box clears slot 1. Otherwise the text is turned into a condition across
        ' VIN, engine, code, titles, vendor, PTS and client columns.
        If txtSearch.Text = "" Then
            c_filter(1) = ""
        Else
            c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "autoVIN,autoEngine,autoCode,amkTitle,amdTitle,aclTitle,wdcClientName,autoPTS,ordClientName")
        End If
        LoadItems()
    End Sub


    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter is marked handled so the text box does not process it, and it runs the same path
        ' as the Search button.
        If e.KeyChar = vbCr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub cmbDateMode_SelectedIndexChanged(sender As Object, e As EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    Private Sub lnkNodSaled_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' The quick links all share slot 2, so each click replaces the previous link's condition
        ' instead of adding to it.
        c_filter(2) = "(wdcID is not null and ordID is null)"
        LoadItems()
    End Sub
    Private Sub ShowAuto(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column115.DoubleClick
        ' The row tag set in LoadItems supplies the car ID, and the grid is reloaded only when the
        ' edit form reports a change.
        Dim l_car As New Autos(sender.ParentRow.Tag, Nothing)
        Dim l_frm As New frmGoodAutomobile
        If l_frm.Edit(l_car) Then LoadItems()
    End Sub
    Private Sub lnkAll_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        c_filter(2) = ""
        LoadItems()
    End Sub
    Private Sub lnkNoPTS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        c_filter(2) = "(autoPTS is null and wdcID is not null)"
        LoadItems()
    End Sub

    Private Sub cmbDevision_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDevision.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Opens the report with the shared session only; no filter from this form is passed to it.
    ''' </summary>
    Private Sub btnInternalEnds_Click(sender As Object, e As EventArgs) Handles btnInternalEnds.Click
        With New soldaro.services.Reporting.frmReport
            .LoadReport(".\reports\repAutoCatalog.rpt", Program.Session)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnPrice_Click(sender As Object, e As EventArgs) Handles btnPrice.Click
        With New soldaro.services.Reporting.frmReport
            .LoadReport(".\reports\repAutoCatalogPrice.rpt", Program.Session)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub ShowEntry(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick, celldataRowTemplate1Column113.DoubleClick, celldataRowTemplate1Column111.DoubleClick
        ' Opens the sale entry by the order entry ID kept in the client cell tag, with OK and the
        ' actions grid disabled so it serves only for viewing; nothing is reloaded afterwards.
        Dim l_ent As New OrderEntry(sender.ParentRow.Cells("itmClient").Tag, Nothing)
        Dim l_frm As New frmGoodAutoOrderEntry
        l_frm.btnOK.Enabled = False
        l_frm.grdActions.Enabled = False
        l_frm.Edit(l_ent)
    End Sub
    Private Sub lnkSimpleSales_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' The invoice, vendor and division columns follow the VIN column, so each click shows or
        ' hides all four together.
        itmVIN.Visible = Not itmVIN.Visible
        itmInvoice.Visible = itmVIN.Visible
        itmVendor.Visible = itmVIN.Visible
        itmDev.Visible = itmVIN.Visible
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles btnPrintCurrent.Click
        Dim l_rep As soldaro.services.Reporting.frmReport
        Dim l_params As Collection
#If DEBUG Then
        ' In debug builds the print right is checked again here; in other builds the handler
        ' relies on the button being disabled at load.
        If Rights.GetRight("auto_printcatalog") <> "True" Then
            UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
#End If
        l_rep = New soldaro.services.Reporting.frmReport
        ' SetFilter runs first so that the report receives the same merged condition the grid
        ' would use for the current control state.
        SetFilter()
        l_params = New Collection
        l_params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("condition", soldaro.services.mdlSQL.GetFilter(c_filter)))
        With l_rep
            .LoadReport(".\reports\repAutoCatalogPrint.rpt", Program.Session, l_params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub OpenReserve(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column120.DoubleClick
        ' The reserve cell holds an order number set in LoadItems; empty or non-positive values
        ' open nothing.
        If sender.Value > 0 Then
            Dim l_reserve As New Order(CInt(sender.Value), Nothing)
            l_reserve.OpenMe()
        End If
    End Sub

    Private Sub btnPrintReestSale_Click(sender As Object, e As EventArgs) Handles btnPrintReestSale.Click

    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' The new filter-row condition is stored before the c_loading check, so callers that
        ' suppress the reload (see ChangeFilter) still have the condition applied on their next
        ' LoadItems.
        c_filter(6) = c_filterrow.GetCurrentFilter()
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnTickets_Click(sender As Object, e As EventArgs) Handles btnTickets.Click
        Dim l_ids As String = ""
        ' With more than one row selected, only selected data rows are used; with one or none
        ' selected, every loaded row is used. The result is comma-separated car IDs, e.g.
        ' "12,15,20". An empty grid opens no report.
        If grdItems.SelectedRows.Count > 1 Then
            For Each l_obj As Object In grdItems.SelectedRows
                If TypeOf l_obj Is Xceed.Grid.DataRow Then
                    l_ids &= (If(l_ids = "", "", ",") & l_obj.Tag)
                End If
            Next
        Else
            For Each l_row As Xceed.Grid.DataRow In grdItems.DataRows
                l_ids &= (If(l_ids = "", "", ",") & l_row.Tag)
            Next
        End If
        If l_ids <> "" Then
            With New soldaro.services.Reporting.frmReport
                Dim l_params As New Collection
                l_params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("ids", l_ids))
                .LoadReport(".\reports\repAutoTicket.rpt", Program.Session, l_params)
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
    End Sub

    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column112.MouseUp, celldataRowTemplate1Column115.MouseUp, celldataRowTemplate1Column120.MouseUp, celldataRowTemplate1Column122.MouseUp, celldataRowTemplate1Column121.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim l_cur As Point = Cursor.Position
            ' Subtracting e.Y moves to the top of the cell and adding the row height moves to its
            ' bottom. For example, cursor Y 300, e.Y 5 and height 20 give 315, so the menu opens
            ' just under the row.
            l_cur.Y -= (e.Y - sender.ParentRow.Height)
            With ctxItem
                ' The clicked cell is kept on the menu's Tag, and btnConvert reaches the car ID
                ' through its ParentRow.
                .Tag = sender
                .Show(l_cur)
            End With
        End If
    End Sub

    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        Dim arc As New frmConvertToCar
        ' The car and its complectation are loaded from the row the context menu was opened on,
        ' and then passed to CreateCar with VIN, year, 0 and the complectation's modification.
        Dim l_auto As New Autos(ctxItem.Tag.ParentRow.Tag, Nothing)
        Dim l_complect As New AutoComplects(l_auto.Complect, Nothing)
        Dim l_car As Cars = arc.CreateCar(l_auto.VIN, l_auto.Year, 0, l_complect.CarModification)
    End Sub

    Private Sub btnCards_Click(sender As Object, e As EventArgs) Handles btnCards.Click
        Dim l_ids As String = ""
        ' Builds the ID list by the same rule as btnTickets, but passes it to the cards report
        ' under the "autos" parameter.
        If grdItems.SelectedRows.Count > 1 Then
            For Each l_obj As Object In grdItems.SelectedRows
                If TypeOf l_obj Is Xceed.Grid.DataRow Then
                    l_ids &= (If(l_ids = "", "", ",") & l_obj.Tag)
                End If
            Next
        Else
            For Each l_row As Xceed.Grid.DataRow In grdItems.DataRows
                l_ids &= (If(l_ids = "", "", ",") & l_row.Tag)
            Next
        End If
        If l_ids <> "" Then
            With New soldaro.services.Reporting.frmReport
                Dim l_params As New Collection
                l_params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("autos", l_ids))
                .LoadReport(".\reports\repAutoCardsCatalog.rpt", Program.Session, l_params)
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        End If
    End Sub

    Private Sub EditCont(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column126.DoubleClick
        ' Only rows with a contract number get a value in this cell, so empty cells open nothing.
        If sender.Value IsNot Nothing Then
            With New Contract(CInt(sender.Value), Nothing)
                .Edit()
            End With
        End If
    End Sub

    Private Sub ChangeFilter(sender As Object, e As EventArgs) Handles rbtAll.CheckedChanged, rbtNotSaled.CheckedChanged, rbtReserve.CheckedChanged, rbtSaled.CheckedChanged, rbtUnWared.CheckedChanged
        ' CheckedChanged fires for both the button being cleared and the one being set; ignoring
        ' the cleared one gives one reload per switch.
        If sender.Checked = False Then Exit Sub
        If c_loading Then Exit Sub
        ' The Sold view defaults the sale-date filter to the current month if no start date is
        ' set, and every other view removes that date range. c_loading is raised around ChangeDate
        ' so that FilterUpdated only stores slot 6, and the single LoadItems below does the
        ' reload.
        If rbtSaled.Checked Then
            With CType(c_filterrow.GetField("itmSaled"), exceed.FilterRow.DateRangeField)
                If Not .HaveMin Then
                    c_loading = True
                    .HaveMin = True
                    .HaveMax = True
                    .ValueMin = Dates.GetMonthBegin(Today)
                    .ValueMax = Dates.GetMonthEnd(Today)
                    c_filterrow.ChangeDate("itmSaled")
                    c_loading = False
                End If
            End With
        Else
            With CType(c_filterrow.GetField("itmSaled"), exceed.FilterRow.DateRangeField)
                If .HaveMin Then
                    c_loading = True
                    .HaveMin = False
                    .HaveMax = False
                    c_filterrow.ChangeDate("itmSaled")
                    c_loading = False
                End If
            End With
        End If
        LoadItems()
    End Sub
End Class
