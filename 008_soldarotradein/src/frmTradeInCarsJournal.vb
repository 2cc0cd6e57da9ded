Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports soldaro.exceed
Imports taa.ui

''' <summary>
''' A journal window of trade-in cars: it builds a three-part SQL filter, reads the
''' dbo.tradein_Journal view through the session and fills the grid row by row in a callback. Slot 0
''' of the filter comes from the sale-status radio buttons, slot 1 from the grid's filter row and
''' slot 2 from the user's scope right, and mdlSQL.GetFilter joins them into the query. Rights read
''' at load decide which columns, buttons and gallery editing are available. Each row's Tag holds
''' the car ID, which the double-click, context-menu, report and edit handlers use to open
''' documents, run reports or update TradeinAutomobile directly. c_loading stops setup events from
''' starting extra loads.
''' </summary>
Public Class frmTradeInCarsJournal
    ''' <summary>
    ''' Stays True until Load has finished its own first LoadItems, so radio and filter-row events
    ''' raised during setup do not start extra queries.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Filter slots: 0 is sale status, 1 is the filter-row expression, 2 is the warehouse scope.
    ''' SetFilter writes "" to a slot when no condition applies to it.
    ''' </summary>
    Private c_filter() As String = New String() {"", "", ""}
    ''' <summary>
    ''' Set from the tin_catex right in Load. It decides whether the margin column may be shown and
    ''' whether the All and Saled views are enabled.
    ''' </summary>
    Private c_extended As Boolean = False

    ''' <summary>
    ''' Icons for the photo column: ok for status 2, error for 1, delete for 0. The values are
    ''' written by GaleryControl1_ImagesChanged.
    ''' </summary>
    Private c_imgok As Image = My.Resources.bullet_green
    Private c_imger As Image = My.Resources.bullet_error
    Private c_imgdan As Image = My.Resources.bullet_delete

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


#Region " Reseting "
    ''' <summary>
    ''' Hides all sale-related columns first and shows them again only for the All and Saled views.
    ''' In-stock cars have no sale data, and the margin column still needs c_extended.
    ''' </summary>
    Private Sub SetFilter()
        itmRealiz.Visible = False
        itmSale.Visible = False
        itmSaleDate.Visible = False
        itmWhoBuy.Visible = False
        itmMarga.Visible = False
        If rbtAll.Checked Then
            c_filter(0) = ""
            itmRealiz.Visible = True
            itmSale.Visible = True
            itmSaleDate.Visible = True
            itmWhoBuy.Visible = True
            itmMarga.Visible = c_extended
        ElseIf rbtSaled.Checked Then
            c_filter(0) = "tiaSale > 0"
            itmRealiz.Visible = True
            itmSale.Visible = True
            itmSaleDate.Visible = True
            itmWhoBuy.Visible = True
            itmMarga.Visible = c_extended
        Else
            c_filter(0) = "tiaSale = 0"
        End If
        ' Users whose tin_scope right is "all" see every warehouse. Anyone else is limited to the
        ' current division's warehouse.
        If Rights.GetRight("tin_scope") = "all" Then
            c_filter(2) = ""
        Else
            c_filter(2) = ("whID = " & DevisionServices.CurrentDevision.Warehouse)
        End If
    End Sub

    ''' <summary>
    ''' Always calls SetFilter first so slots 0 and 2 match the current radio state and rights. Slot
    ''' 1 is kept up to date by c_frow_FilterUpdated. Rows arrive in ReaderCallback.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        program.Session.ExecuteReader(String.Format("select * from dbo.tradein_Journal {0} order by tiaID", mdlSQL.GetFilter(c_filter)), AddressOf ReaderCallback, 60)
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' WithEvents so the row's FilterUpdated reaches c_frow_FilterUpdated, which stores the
    ''' expression and reloads.
    ''' </summary>
    Private WithEvents c_frow As FilterRow
    Private Sub frmTradeInCarsJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pictures can be edited only when tin_editpics is exactly "True".
        GaleryControl1.ReadOnly = (Rights.GetRight("tin_editpics") <> "True")
        c_extended = (Rights.GetRight("tin_catex") = "True")

        If c_extended Then
            itmMarga.Visible = True
            itmBuySum.Visible = True
            ' With extended rights, a summary row totals margin, sale price, buy sum, sale and
            ' drops over the selected rows.
            ExceedEx.SelectedSummaryRow.AddRow(grdItems, ("itmMarga,itmSalePrice,itmBuySum,itmSale,itmDrops"))
        Else
            itmMarga.Visible = False
            ' Without extended rights the buy cost shows only with tin_catlowprice. The Saled and
            ' All buttons are disabled, so the view cannot be switched.
            itmBuySum.Visible = (Rights.GetRight("tin_catlowprice") = "True")
            btnSummary.Enabled = False
            rbtSaled.Enabled = False
            rbtAll.Enabled = False
        End If

        ' Each call ties a grid column to the SQL expression it filters on. Range limits bound the
        ' input, e.g. year from 1970 to the current year.
        c_frow = New FilterRow(grdItems)
        With c_frow
            .AddDirectInteger("itmID", "tiaID")
            .AddDirectInteger("itmPhoto", "tiaImageStatus")
            .AddTextField("itmDevision", "whName")
            .AddTextField("itmDev", "otdName")

            .AddTextField("itmSeller", "seller")
            .AddTextField("itmWhoBuy", "whobuy")

            .AddTextField("itmMark", "cmkTitle")
            .AddTextField("itmModel", "cmdTitle")
            .AddTextField("tiaReservedPhone", "tiaReservedPhone")

            With .AddRangeDouble("itmYear", "tiaYear")
                .Min = 1970
                .Max = Today.Year
            End With
            With .AddRangeDouble("itmRun", "tiaRun")
                .Min = 0
                .Max = 1000000
            End With

            .AddTextField("itmVIN", "tiaVIN")
            .AddTextField("itmGosNumber", "tiaGosNumber")
            .AddTextField("itmBuyer", "buyerName")
            .AddDirectInteger("itmBuyID", "wdcID")

            With .AddRangeDouble("itmBuySum", "tiaBuyCost")
                .Min = 0
                .Max = 10000000
            End With

            .AddRangeDate("itmBuyDate", "wdcDate")
            .AddRangeDate("tiaReserved", "tiaReserved")

            With .AddRangeDouble("itmSalePrice", "[tiaSalePrice]")
                .Min = 0
                .Max = 10000000
            End With

            ' isnull lets cars with no drops match a range starting at 0.
            With .AddRangeDouble("itmDrops", "isnull([tidSum], 0)")
                .Min = 0
                .Max = 10000000
            End With

            .AddDirectInteger("itmRealiz", "tiaSale")
            With .AddRangeDouble("itmSale", "tiaPayPrice")
                .Min = 0
                .Max = 10000000
            End With

            .AddRangeDate("itmSaleDate", "ordDate")


            ' Same formula as the margin computed in ReaderCallback, with nulls taken as 0. The
            ' lower bound is negative because a sale can lose money.
            With .AddRangeDouble("itmMarga", "(isnull(tiaPayPrice, 0) - isnull([tidSum], 0) - isnull(tiaBuyCost, 0))")
                .Min = -10000000
                .Max = 10000000
            End With

            .AddBoolean("itmNoPay", "tiaNoPay")

            With .AddRangeDouble("itmDays", "days")
                .Min = 0
                .Max = 1000
            End With

            .AddBoolean("itmPTSGet", "tiaGettedPTS")
            .AddBoolean("itmWeb", "tiaPublish")
        End With

        ' Runs before c_loading is cleared, so this is the only load during setup.
        LoadItems()
        c_loading = False
    End Sub

    ''' <summary>
    ''' The cell holds the buy document ID (wdcID), which is opened as a WareDocument.
    ''' </summary>
    Private Sub OpenBuy(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column112.DoubleClick
        Dim doc As New WareDocument(CInt(sender.Value), Nothing)
        doc.OpenMe()
    End Sub

    Private Sub ShowDrops(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column17.DoubleClick
        Dim act As New frmTradeInDrops()
        Call act.ShowDrops(sender.ParentRow.Tag)
    End Sub

    ''' <summary>
    ''' Keeps the gallery on the car of the current data cell. Other kinds of cell are ignored.
    ''' </summary>
    Private Sub grdItems_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdItems.CurrentCellChanged
        If Not grdItems.CurrentCell Is Nothing Then
            If TypeOf grdItems.CurrentCell Is Xceed.Grid.DataCell Then
                GaleryControl1.SetObject(TradeinAutomobile.SettingsScope, grdItems.CurrentCell.ParentRow.Tag)
            End If
        End If
    End Sub

#End Region

    
    ''' <summary>
    ''' Builds a comma-separated list of the Tags of selected data rows. Rows tagged 12 and 15 give
    ''' "12,15", which is passed as the report's ids parameter. With no selection it only warns.
    ''' </summary>
    Private Sub btnTickets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTickets.Click
        Dim ids As String = ""
        For Each item In grdItems.SelectedRows
            If TypeOf item Is Xceed.Grid.DataRow Then
                ids &= (If(ids = "", "", ",") & item.Tag)
            End If
        Next

        If ids <> "" Then
            Dim frm As New Services.Reporting.ReportForm
            frm.LoadReport(".\reports\repTradeInTicket.rpt", program.Session, New Collection() From {New Services.Reporting.frmReport.ReportSettings.ReportParams("ids", ids)})
            frm.MdiParent = pos.Program.PrimaryWindow
            frm.Show()
        Else
            UI.Warning("Не выбраны вытомобили по которым необходимо сформировать ценник", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' On a committed edit, writes the new sale price straight to TradeinAutomobile for the row's
    ''' car. The grid already shows the edited value, so there is no reload. A failure is reported
    ''' from LastException.
    ''' </summary>
    Private Sub EditPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column114.EditLeft
        If e.Commited Then
            Dim sfilter As New Services.SQL.classSQLCollection
            sfilter.Add("[tiaSalePrice]", CDbl(sender.Value), False)
            program.Session.Execute("update [dbo].[TradeinAutomobile] " & sfilter.UpdateData & " where [tiaID] = " & sender.ParentRow.Tag, False, Nothing)
            If Not (program.Session.LastException Is Nothing) Then
                UI.Error(program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three buttons share this handler. CheckedChanged fires for both the button being cleared
    ''' and the one being checked, so only the checked one reloads, which avoids a double query.
    ''' </summary>
    Private Sub ChekedRad(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtSaled.CheckedChanged, rbtWare.CheckedChanged, rbtAll.CheckedChanged
        If sender.Checked = True And c_loading = False Then
            LoadItems()
        End If
    End Sub

    Private Sub OpenOrder(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column113.DoubleClick
        ' A cell with no value has no order to open.
        If sender.Value Is Nothing Then Return

        Dim doc As New Order(CInt(sender.Value), Nothing)
        doc.OpenMe()
    End Sub

    ''' <summary>
    ''' The expression is stored even while loading. The reload is skipped then because Load runs
    ''' its own.
    ''' </summary>
    Private Sub c_frow_FilterUpdated(ByVal sender As exceed.FilterRow) Handles c_frow.FilterUpdated
        c_filter(1) = sender.GetCurrentFilter
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Reloads the journal only when Edit returns True.
    ''' </summary>
    Private Sub OpenCar(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column116.DoubleClick, celldataRowTemplate1Column117.DoubleClick, celldataRowTemplate1Column123.DoubleClick
        Dim car As New TradeinAutomobile(sender.ParentRow.Tag)

        If car.Edit() Then
            LoadItems()
        End If

    End Sub

    ''' <summary>
    ''' Places the menu at the cell's left edge, one row-height below the top of the cell. Cursor
    ''' (500,300), e (40,10) and row height 20 give (460,310). The cell is kept in ctxAuto.Tag for
    ''' the menu handlers.
    ''' </summary>
    Private Sub ContextMnu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column116.MouseUp, celldataRowTemplate1Column117.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As Point = Cursor.Position
            pt.X -= e.X
            pt.Y -= (e.Y - sender.ParentRow.Height)

            ctxAuto.Tag = sender
            ctxAuto.Show(pt)
        End If
    End Sub

    ''' <summary>
    ''' Uses the cell that ContextMnu stored in ctxAuto.Tag.
    ''' </summary>
    Private Sub btnSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSummary.Click
        Dim car As New TradeinAutomobile(ctxAuto.Tag.ParentRow.Tag)
        Dim links As New frmTradeInLinks
        links.ShowMovings(car)
    End Sub

    Private Sub btnRevision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevision.Click
        Dim frm As New Services.Reporting.ReportForm
        Dim params As New Collection
        ' Users without the "all" scope get their current warehouse. Others get whID 0.
        If Rights.GetRight("tin_scope") <> "all" Then
            params.Add(New Services.Reporting.frmReport.ReportSettings.ReportParams("whID", DevisionServices.CurrentDevision.Warehouse))
        Else
            params.Add(New Services.Reporting.frmReport.ReportSettings.ReportParams("whID", 0))
        End If
        frm.LoadReport(".\reports\repTradeInRevision.rpt", program.Session, params)
        frm.MdiParent = pos.Program.PrimaryWindow
        frm.Show()
    End Sub

    ''' <summary>
    ''' Same selection logic as btnTickets_Click, but for the check-list report.
    ''' </summary>
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim ids As String = ""
        For Each item In grdItems.SelectedRows
            If TypeOf item Is Xceed.Grid.DataRow Then
                ids &= (If(ids = "", "", ",") & item.Tag)
            End If
        Next

        If ids <> "" Then
            Dim frm As New Services.Reporting.ReportForm
            frm.LoadReport(".\reports\repTradeInCheckList.rpt", program.Session, New Collection() From {New Services.Reporting.frmReport.ReportSettings.ReportParams("ids", ids)})
            frm.MdiParent = pos.Program.PrimaryWindow
            frm.Show()
        Else
            UI.Warning("Не выбраны вытомобили по которым необходимо сформировать лист осмотра", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Maps the photo count to tiaImageStatus: 0 photos give 0, 1 to 4 give 1, 5 or more give 2. A
    ''' non-positive id is ignored. The grid is not reloaded here.
    ''' </summary>
    Private Sub GaleryControl1_ImagesChanged(ByVal scope As Integer, ByVal id As Integer, ByVal link As System.Guid, ByVal count As Integer) Handles GaleryControl1.ImagesChanged
        If id <= 0 Then Exit Sub
        If count <= 0 Then
            program.Session.Execute(String.Format("update [dbo].[TradeinAutomobile] set tiaImageStatus = 0 where [tiaID] = {0}", id), False, Nothing)
        ElseIf count < 5 Then
            program.Session.Execute(String.Format("update [dbo].[TradeinAutomobile] set tiaImageStatus = 1 where [tiaID] = {0}", id), False, Nothing)
        ElseIf count >= 5 Then
            program.Session.Execute(String.Format("update [dbo].[TradeinAutomobile] set tiaImageStatus = 2 where [tiaID] = {0}", id), False, Nothing)
        End If

        If Not (program.Session.LastException Is Nothing) Then
            UI.Error(program.Session.LastException, Nothing)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub celldataRowTemplate1Column117_Paint(ByVal sender As Object, ByVal e As Xceed.Grid.GridPaintEventArgs) Handles celldataRowTemplate1Column117.Paint
        ' The status comes from the cell's Tag, not its Value. Values other than 0 to 2 draw
        ' nothing. The icon is centred: a 100x20 cell and a 16x16 icon give (42,2).
        Dim status As Integer = sender.Tag
        Dim img As Image = Nothing
        If status = 0 Then
            img = c_imgdan
        ElseIf status = 1 Then
            img = c_imger
        ElseIf status = 2 Then
            img = c_imgok
        End If
        If Not (img Is Nothing) Then
            e.Graphics.DrawImageUnscaled(img, e.DisplayRectangle.Width / 2 - img.Width / 2, e.DisplayRectangle.Height / 2 - img.Height / 2)
        End If
    End Sub

    ''' <summary>
    ''' Clears the reservation in the database and, only on success, in the row's two cells, so no
    ''' reload is needed.
    ''' </summary>
    Private Sub btnDropReserve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDropReserve.Click
        Dim row As Xceed.Grid.DataRow = ctxAuto.Tag.ParentRow
        Dim autoT As New TradeinAutomobile(row.Tag)
        program.Session.Execute("update [dbo].[TradeinAutomobile] set [tiaReserved] = null, [tiaReservedPhone] = null where [tiaID] = " & autoT.ID, False, Nothing)
        If (program.Session.LastException Is Nothing) Then
            row.Cells("tiaReservedPhone").Value = Nothing
            row.Cells("tiaReserved").Value = Nothing

        Else
            UI.Error(program.Session.LastException, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' On success, clears and refills the grid inside BeginInit/EndInit. On failure, shows
    ''' LastException and leaves the grid as it was.
    ''' </summary>
    Private Sub ReaderCallback(ByVal e As Services.Session.ReaderArgs)
        If (e.IsOk) Then
            grdItems.BeginInit()
            grdItems.DataRows.Clear()
            Dim row As Xceed.Grid.DataRow
            While (e.Reader.Read())
                row = grdItems.DataRows.AddNew()
                row.Tag = e.Reader.Item("tiaID")
                row.Cells("itmID").Value = CInt(e.Reader.Item("tiaID"))
                row.Cells("itmDevision").Value = CStr(e.Reader.Item("whName"))
                row.Cells("itmDev").Value = CStr(e.Reader.Item("otdName"))

                ' The reservation date is read only when a phone is present, since the two are
                ' cleared together.
                If Not IsDBNull(e.Reader.Item("tiaReservedPhone")) Then
                    row.Cells("tiaReservedPhone").Value = CStr(e.Reader.Item("tiaReservedPhone"))
                    row.Cells("tiaReserved").Value = CDate(e.Reader.Item("tiaReserved"))
                End If

                row.Cells("itmWeb").Value = CBool(e.Values("tiaPublish"))
                If Not (IsDBNull(e.Reader.Item("cmkTitle"))) Then row.Cells("itmMark").Value = CStr(e.Reader.Item("cmkTitle"))
                If Not (IsDBNull(e.Reader.Item("cmdTitle"))) Then row.Cells("itmModel").Value = CStr(e.Reader.Item("cmdTitle"))
                row.Cells("itmYear").Value = CInt(e.Reader.Item("tiaYear"))
                row.Cells("itmRun").Value = CInt(e.Reader.Item("tiaRun"))

                row.Cells("itmVIN").Value = CStr(e.Reader.Item("tiaVIN"))
                row.Cells("itmGosNumber").Value = CStr(e.Reader.Item("tiaGosNumber"))

                row.Cells("itmBuyer").Value = CStr(e.Reader.Item("buyerName"))
                row.Cells("itmBuyID").Value = CInt(e.Reader.Item("wdcID"))
                row.Cells("itmBuySum").Value = CDbl(e.Reader.Item("tiaBuyCost"))
                row.Cells("itmBuyDate").Value = CDate(e.Reader.Item("wdcDate"))
                row.Cells("itmSeller").Value = CStr(e.Reader.Item("seller"))
                row.Cells("itmPTSGet").Value = CBool(e.Reader.Item("tiaGettedPTS"))
                row.Cells("itmNoPay").Value = CBool(e.Reader.Item("tiaNoPay"))

                row.Cells("itmSalePrice").Value = CDbl(e.Reader.Item("tiaSalePrice"))

                If Not (IsDBNull(e.Reader.Item("tidSum"))) Then row.Cells("itmDrops").Value = CDbl(e.Reader.Item("tidSum"))
                ' Sale fields are filled only for sold cars. The margin is taken from the cells:
                ' sale 900000, drops 50000 and buy 700000 give 150000.
                If e.Reader.Item("tiaSale") > 0 Then
                    row.Cells("itmRealiz").Value = CInt(e.Reader.Item("tiaSale"))
                    row.Cells("itmSale").Value = CDbl(e.Reader.Item("tiaPayPrice"))
                    row.Cells("itmSaleDate").Value = CDate(e.Reader.Item("ordDate"))
                    row.Cells("itmMarga").Value = (row.Cells("itmSale").Value - row.Cells("itmDrops").Value - row.Cells("itmBuySum").Value)
                    row.Cells("itmWhoBuy").Value = CStr(e.Reader.Item("whobuy"))
                End If

                ' The status goes into the Tag so the paint handler can draw an icon instead of a
                ' number.
                row.Cells("itmPhoto").Tag = CInt(e.Values("tiaImageStatus"))

                row.Cells("itmDays").Value = CInt(e.Reader.Item("days"))

                If e.Reader.Item("tiaCreditDebt") > 0 Then
                    row.Cells("tiaCreditDebt").Value = CDbl(e.Reader.Item("tiaCreditDebt"))
                End If

                ' Shows asvCount/asvTotal only when the total is positive, which avoids dividing
                ' by zero. Values below 1, e.g. 3/4 = 0.75, are highlighted khaki.
                If (e.Reader.Item("asvTotal") > 0) Then
                    With row.Cells("itmPerc")
                        .Value = CDbl(e.Reader.Item("asvCount") / e.Reader.Item("asvTotal"))
                        If .Value < 1 Then
                            .BackColor = Color.Khaki
                        End If
                    End With
                End If

                row.EndEdit()
            End While
            grdItems.EndInit()
        Else
            UI.Error(program.Session.LastException, Nothing)
        End If
    End Sub

End Class
