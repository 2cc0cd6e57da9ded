''' <summary>
''' Searches a remote supplier price service for a part number and lets the user add the items it
''' finds to a MemoryOrder. Setting Settings loads a markup grid sorted by price threshold and the
''' login for the current division's warehouse. DoSearch then runs wrkSearch in the background,
''' which downloads and decompresses the reply and tags it with a mode taken from its Control
''' header. On completion, mode 1 data goes to a catalog picker whose choice starts a second search,
''' while mode 2 data is parsed line by line into ProductData and drawn in grdItems with marked-up
''' prices. Double-clicking a row copies its ProductData into a DirectOrderEntry on Order, so
''' Settings and Order must both be set before searching.
''' </summary>
Public Class BrowserAutopiter

    ''' <summary>
    ''' One step of the markup grid: from Price upward, Discount percent is added on top of the
    ''' supplier price.
    ''' </summary>
    Private Class DiscountRecord
        Public Price As Double
        Public Discount As Double
        ''' <summary>
        ''' The price and discount attributes are strings converted implicitly to Double, so they
        ''' follow the current culture's number format.
        ''' </summary>
        Public Sub New(ByVal el As Xml.XmlElement)
            Price = el.GetAttribute("price")
            Discount = el.GetAttribute("discount")
        End Sub
    End Class

    ''' <summary>
    ''' Input for one background search; cat stays empty on the first request and is filled from the
    ''' catalog picker when the service asks for a catalog choice.
    ''' </summary>
    Private Class SearchTask
        Public search As String = ""
        Public cat As String = ""
        Public analogs As Boolean = True

    End Class

    ''' <summary>
    ''' mode holds the Control response header: "1" means data lists catalogs to choose from, and
    ''' "2" means data lists products.
    ''' </summary>
    Private Class SearchResult
        Public mode As String
        Public data As String
        Public task As SearchTask
    End Class

    Private Class ProductData
        Private c_src As String
        Private c_original As Boolean = False
        Private c_waretown As String = ""
        Private c_partnumber As String = ""
        Private c_clearpartnumber As String = ""
        Private c_title As String = ""
        Private c_manuf As String = ""
        Private c_count As Integer = 0
        Private c_price As Double = 0
        Private c_shipment As Integer = 0
        Private c_id As String = ""
        Private c_catalog As String = ""
        Private c_canreturn As Boolean = True
        Private c_perc As Integer = 0
        Private c_pack As Integer = 1

        ''' <summary>
        ''' Splits one reply line on "::" and reads fields by position, so every line must have at
        ''' least 15 fields or an index error is raised. Field 0 equal to "+" marks an original
        ''' part, and field 2 is kept but not exposed.
        ''' </summary>
        Public Sub New(ByVal src As String)
            c_src = src

            Dim p() As String
            p = Split(c_src, "::")

            If p(0) = "+" Then
                c_original = True
            End If
            c_waretown = p(3)
            c_partnumber = p(5)
            c_clearpartnumber = p(2)
            c_title = p(6)
            c_manuf = p(4)
            ' Val reads only the leading number, so a non-numeric count becomes 0 instead of
            ' failing.
            c_count = Val(p(7))
            ' The dot is swapped for a comma before the implicit conversion to Double, which uses
            ' the current culture; "12.5" becomes "12,5", which parses as 12.5 where comma is the
            ' decimal separator.
            c_price = p(8).Replace(".", ",")
            c_shipment = p(9)
            c_id = p(10)
            c_catalog = p(11)
            ' Only a literal "0" disables returns; any other value, including empty, allows them.
            c_canreturn = (p(12) <> "0")
            c_perc = p(13)
            c_pack = p(14)
        End Sub

        Public ReadOnly Property Original() As Boolean
            Get
                Return c_original
            End Get
        End Property
        Public ReadOnly Property WareTown() As String
            Get
                Return c_waretown
            End Get
        End Property
        Public ReadOnly Property Manuf() As String
            Get
                Return c_manuf
            End Get
        End Property
        Public ReadOnly Property PartNumber() As String
            Get
                Return c_partnumber
            End Get
        End Property
        Public ReadOnly Property Title() As String
            Get
                Return c_title
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return c_count
            End Get
        End Property
        Public ReadOnly Property Price() As Double
            Get
                Return c_price
            End Get
        End Property
        Public ReadOnly Property Shipment() As Integer
            Get
                Return c_shipment
            End Get
        End Property
        Public ReadOnly Property ID() As String
            Get
                Return c_id
            End Get
        End Property
        Public ReadOnly Property CatalogID() As String
            Get
                Return c_catalog
            End Get
        End Property
        Public ReadOnly Property CanReturn() As Boolean
            Get
                Return c_canreturn
            End Get
        End Property
        Public ReadOnly Property Percent() As Integer
            Get
                Return c_perc
            End Get
        End Property
        Public ReadOnly Property Package() As Integer
            Get
                Return c_pack
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Must be set before results are drawn, because DrawItems reads AdditionalDiscount from it and
    ''' InsertIntoOrder adds entries to it.
    ''' </summary>
    Private WithEvents c_order As MemoryOrder
    Public Property Order() As MemoryOrder
        Get
            Return c_order
        End Get
        Set(ByVal value As MemoryOrder)
            c_order = value
        End Set
    End Property

    Private c_discount As New List(Of DiscountRecord)
    ''' <summary>
    ''' Rebuilds the grid from the child elements of data/autopiter/pricegrid in document order.
    ''' When that node is absent the list stays empty, and GetDiscount then returns its default of
    ''' 20.
    ''' </summary>
    Private Sub InitDiscountGrid()
        c_discount.Clear()
        If c_settings.Ex.item("data").item("autopiter")?.item("pricegrid") Is Nothing Then Return
        Dim node As Xml.XmlElement
        For Each node In c_settings.Ex.item("data").item("autopiter").item("pricegrid").ChildNodes
            c_discount.Add(New DiscountRecord(node))
        Next
    End Sub
    ''' <summary>
    ''' Walks the grid assuming ascending thresholds and keeps the last discount whose threshold
    ''' does not exceed price, stopping at the first higher threshold. With records (0,30),
    ''' (1000,20), (5000,10) and price 2500, it takes 30, then 20, then stops at 5000 and returns
    ''' 20. An empty grid, or a price below the first threshold, gives 20.
    ''' </summary>
    Private Function GetDiscount(ByVal price As Double) As Double
        Dim cdisc As Double = 20
        Dim r As DiscountRecord
        For Each r In c_discount
            If r.Price <= price Then
                cdisc = r.Discount
            Else
                Return cdisc
            End If
        Next
        Return cdisc
    End Function

    Private c_settings As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem
    Public Property Settings() As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem
        Get
            Return c_settings
        End Get
        Set(ByVal value As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem)
            ' The login is read from an element named "login" plus the current division's
            ' warehouse. A missing autopiter node, a missing login element or empty text all leave
            ' c_login empty, which makes DoSearch refuse to search.
            c_settings = value
            If c_settings IsNot Nothing Then
                InitDiscountGrid()
                If c_settings.Ex.item("data").item("autopiter") Is Nothing Then
                    c_login = ""
                Else
                    If c_settings.Ex.item("data").item("autopiter").item("login" & soldaro.shop.DevisionServices.CurrentDevision.Warehouse) Is Nothing Then
                        c_login = ""
                    Else
                        If c_settings.Ex.item("data").item("autopiter").item("login" & soldaro.shop.DevisionServices.CurrentDevision.Warehouse).InnerText = "" Then
                            c_login = ""
                        Else
                            c_login = c_settings.Ex.item("data").item("autopiter").item("login" & soldaro.shop.DevisionServices.CurrentDevision.Warehouse).InnerText
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs on the UI thread after DoWork. The controls are unlocked first and locked again only if
    ''' a catalog choice starts a follow-up search; in that case the completion delegate waits for
    ''' the second round.
    ''' </summary>
    Private Sub wrkSearch_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkSearch.RunWorkerCompleted
        SearchMode(False)
        If e.Error Is Nothing Then
            Dim r As SearchResult = e.Result
            ' A reply without a Control header leaves Result as Nothing, so it is reported the
            ' same way as an empty reply.
            If r Is Nothing OrElse r.data = "" Then
                c_completedelegate.DynamicInvoke()
                taa.ui.UI.Warning("Ничего не найдено", Nothing)
            Else
                If r.mode = "2" Then
                    c_lastsearch = r.task
                    DrawItems(r)
                    c_completedelegate.DynamicInvoke()
                ElseIf r.mode = "1" Then
                    ' The picker returns Nothing when the user cancels, which ends the search and
                    ' runs the completion delegate.
                    Dim ctlg As frmVendorPriceAutopiterCatalog.CatalogData = New frmVendorPriceAutopiterCatalog().SelectCatalog(r.data)
                    If ctlg IsNot Nothing Then
                        ' The follow-up searches the chosen catalog's number inside that catalog
                        ' and keeps the first request's analog choice.
                        Dim tsk As New SearchTask With {.search = ctlg.number, .cat = ctlg.id, .analogs = r.task.analogs}
                        SearchMode(True)

                        wrkSearch.RunWorkerAsync(tsk)
                    Else
                        c_completedelegate.DynamicInvoke()
                    End If
                End If

            End If

        Else
            ' Any exception thrown in DoWork, such as a failed download, arrives here as e.Error
            ' and is shown as a connection error.
            c_completedelegate.DynamicInvoke()
            taa.ui.UI.Error("Ошибка связи", Nothing)
        End If
    End Sub

    Private c_lastsearch As SearchTask
    ''' <summary>
    ''' Runs on a worker thread, so it touches only the task argument and c_login, never the
    ''' controls. Only the search text is URI-escaped; the analog flag is sent as "1" or "0".
    ''' </summary>
    Private Sub wrkSearch_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles wrkSearch.DoWork
        Dim wc As New System.Net.WebClient
        Dim tsk As SearchTask = e.Argument

        Dim url As String = pos.WebHosts.Map("http://services.partsshop.example/iauto/priceproviers/autopiter.php?act=search") _
                            & "&login=" & c_login _
                            & "&search=" & System.Uri.EscapeUriString(tsk.search) _
                            & "&cat=" & tsk.cat _
                            & "&an=" & If(tsk.analogs = True, "1", "0")
        Dim cdata As String
        cdata = wc.DownloadString(url)
        ' The downloaded string is decompressed before it is parsed, and the mode comes from the
        ' response header, not the body.
        cdata = soldaro.services.GZip.DecompressData(cdata)
        If wc.ResponseHeaders.AllKeys.Contains("Control") Then
            e.Result = New SearchResult With {.data = cdata, .mode = wc.ResponseHeaders.Get("Control"), .task = tsk}
        End If
    End Sub

    Private c_login As String = ""
    Private c_completedelegate As System.Delegate
    ''' <summary>
    ''' d is the callback that runs when the search ends. On the short-text path it runs
    ''' immediately, and otherwise it is stored and run from RunWorkerCompleted. The analog flag is
    ''' taken from chkAnalog at the time of the call.
    ''' </summary>
    Public Sub DoSearch(ByVal txt As String, ByVal d As System.Delegate)
        If c_login = "" Then
            taa.ui.UI.Alert("В вашей торговой точке данный каталог не настроен.", Nothing)
        Else
            If txt.Trim.Length < 4 Then
                taa.ui.UI.Alert("Для поиска необходимо указать не менее 4х символов", Nothing)
                d.DynamicInvoke()
            Else
                SearchMode(True)
                With wrkSearch
                    c_completedelegate = d
                    .RunWorkerAsync(New SearchTask With {.search = txt.Trim, .analogs = chkAnalog.Checked})
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' Draws a 16x16 pie filling 22.5 degrees per unit of p, so p = 16 fills the circle and p = 4
    ''' fills a quarter (90 degrees), matching the 6.25% per unit shown in the tooltip.
    ''' </summary>
    Private Function GetPie(ByVal p As Integer) As Image
        Dim bmp As New Bitmap(16, 16)
        Dim g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Dim re As New Rectangle(0, 0, 15, 15)
        Dim ang As Single = 22.5 * p
        g.FillPie(Brushes.OrangeRed, re, 0, ang)
        g.FillPie(Brushes.WhiteSmoke, re, ang, 360 - ang)
        Return bmp
    End Function

    Private Sub RedrawPrices()

    End Sub

    ''' <summary>
    ''' Rebuilds grdItems from the product lines between BeginInit and EndInit. hc counts every row
    ''' whose refusal estimate reaches 20%, but its label is shown only while chkLowPerc is checked.
    ''' </summary>
    Private Sub DrawItems(ByVal r As SearchResult)
        Dim lns() As String
        lns = Split(r.data, Chr(10))

        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        If chkLowPerc.Checked Then
            lblLowCount.Show()
        Else
            lblLowCount.Hide()
        End If
        Dim hc As Integer = 0
        Dim line As String
        For Each line In lns
            Dim d As ProductData = New ProductData(line)

            ' Analog rows are skipped entirely when analogs are not requested; original parts are
            ' always added.
            If Not d.Original And Not chkAnalog.Checked Then

            Else
                Dim drr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
                drr.Tag = d
                drr.Cells("itmID").Value = d.ID
                drr.Cells("itmNumber").Value = d.PartNumber
                drr.Cells("itmName").Value = d.Title
                drr.Cells("itmManuf").Value = d.Manuf
                drr.Cells("itmCount").Value = d.Count
                ' Marks up by the grid percent for the supplier price plus the order's extra
                ' percent. A supplier price of 1000 with grid 20 and extra 0 gives 1000*120/100 =
                ' 1200 before RoundPrice.
                drr.Cells("itmPrice").Value = soldaro.services.Prices.RoundPrice((d.Price * (100 + GetDiscount(d.Price) + c_order.AdditionalDiscount)) / 100)
                ' Two days are added to the supplier's delivery time; InsertIntoOrder adds the
                ' same two days so the order matches the grid.
                drr.Cells("itmShipment").Value = d.Shipment + 2

                If d.Package > 1 Then
                    With drr.Cells("itmPack")
                        .Value = d.Package
                        .ErrorDescription = "Будет поставлено кратно " & d.Package & " шт."
                    End With
                End If

                ' Assigning to an Integer rounds the value: Percent 3 gives 18.75, which becomes
                ' 19 and stays visible, while Percent 4 gives 25 and is counted or hidden.
                Dim devper As Integer = 6.25 * d.Percent
                If devper >= 20 Then
                    hc += 1
                    If chkLowPerc.Checked Then
                        drr.Visible = False
                    End If
                End If

                With drr.Cells("itmPie")
                    .Value = GetPie(d.Percent)
                    .ErrorDescription = If(d.Percent = 0, "", "Вероятность отказа поставки примерно: " & Math.Round(6.25 * d.Percent, 0) & "%")
                End With

                If d.Original Then
                    ' Original parts are shown in the bold font built in the constructor.
                    drr.Font = c_original
                End If

                If Not d.CanReturn Then
                    With drr.Cells("itmCanReturn")
                        .Value = My.Resources.arrow_undo_block
                        .ErrorDescription = "Возврат позиции не возможен"
                    End With
                End If
            End If


        Next
        lblLowCount.Text = "(" & hc & ")"
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' Locks or unlocks the grid and both filters while a search is running, so results cannot be
    ''' used or redrawn mid-search.
    ''' </summary>
    Private Sub SearchMode(ByVal Lock As Boolean)
        grdItems.Enabled = Not Lock
        chkAnalog.Enabled = Not Lock
        chkLowPerc.Enabled = Not Lock
    End Sub

    Public Sub New()

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()
        ' The bold font is derived from the control's own font after InitializeComponent has set
        ' it up.
        c_original = New System.Drawing.Font(Me.Font, FontStyle.Bold)
        ' Добавляет код инициализации после вызова InitializeComponent().

    End Sub

    Private c_original As Font

    ''' <summary>
    ''' On right-click, the context menu is placed at the cell's left edge just below its row:
    ''' subtracting e.X reaches the left border, and subtracting e.Y and adding the row height moves
    ''' it to the row's bottom. The cell is stored in Tag for the menu's handlers.
    ''' </summary>
    Private Sub celldataRowTemplate1Column12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column12.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pn As Point = Cursor.Position
            pn.X = pn.X - e.X
            pn.Y = pn.Y - (e.Y - sender.ParentRow.Height)
            With ctxPartNumber
                .Tag = sender
                .Show(pn)

            End With

        End If
    End Sub

    ''' <summary>
    ''' Every listed cell shares this handler, and ParentRow.Tag holds the ProductData that
    ''' DrawItems stored, so any cell of a row adds the same item.
    ''' </summary>
    Private Sub InsertIntoOrder(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column15.DoubleClick, _
         celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        Dim d As DirectOrderEntry = New DirectOrderEntry(0, Nothing)
        Dim dt As ProductData = sender.ParentRow.Tag
        With d
            .Art = dt.PartNumber
            .Source = 100
            ' The quantity starts at the package size, which is the multiple the supplier ships.
            .Count = dt.Package
            .Name = dt.Title & If(dt.Manuf = "", "", " " & dt.Manuf) & If(Not dt.Original, " (аналог)", "")
            ' The supplier price is the purchase price; the client pays the marked-up price shown in the grid.
            .Price = dt.Price
            ' The sale price is read back from the grid cell so the order gets the same rounded
            ' value the user saw.
            .SalePrice = sender.ParentRow.Cells("itmPrice").Value
            .PayPrice = .SalePrice
            .Shipment = dt.Shipment + 2
            ' The supplier's code, number, catalog, manufacturer and package are stored as extra
            ' fields on the entry.
            .SetEx("apcode", dt.ID)
            .SetEx("apnumber", dt.PartNumber)
            .SetEx("apcatalog", dt.CatalogID)
            .SetEx("apmanuf", dt.Manuf)
            .SetEx("appackage", dt.Package)
        End With

        Order.AddItem(d)
    End Sub
End Class
