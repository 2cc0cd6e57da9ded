Imports System.Reflection
Imports NUnit.Framework
Imports soldaro.tradein
Imports DevExpress.XtraBars.Ribbon

' 008 (trade-in) joined as the POS joins it: its connector's rights and ribbon group, the receipt's
' postings, the car journal and the expenses window, against the database stand-in.
<TestFixture>
Public Class TradeInTests
    Private s As soldaro.services.Session
    Private client As Integer
    Private ReadOnly rnd As New Random()
    ''' <summary>
    ''' The thread's culture at creation time, restored when the fixture ends, since setup switches
    ''' the thread to ru-RU.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Non-public as well as public instance members, for the private controls and handlers the
    ''' tests reach through reflection.
    ''' </summary>
    Private Const Flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <OneTimeSetUp>
    Public Sub LogOn()
        ' The culture is switched before the login, so everything created afterwards formats and
        ' parses dates and numbers the ru-RU way.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Every non-abstract journal module in the POS, shop, autoservice and trade-in assemblies
        ' is created, except types whose rights are already registered, so running this after
        ' another fixture does not register a module twice.
        For Each c In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(soldaro.autoservice.Connector).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso
                      Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            ' Each module registers its rights before it connects, in ascending Priority order.
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {s})
        soldaro.pos.Program.PrimaryWindow.Show()
        ' A fresh client for this fixture run; SELECT @@IDENTITY returns the ID of the inserted
        ' row.
        client = CInt(s.QueryValue("insert into Clients (clName, clFullName, clPhone, clType, clRegDate) values ('Петров', 'Петров Петр', '9167654321', 1, now()) SELECT @@IDENTITY"))
        Dim dev = soldaro.shop.Devisions(soldaro.shop.DevisionServices.CurrentDevision.ID)
        ' The receipts and sales need the current division to have a sale contract, so one is
        ' created for the client only when the division has none.
        If dev.GetSaleContract Is Nothing Then dev.SaleContract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Касса', 0, @p0, now()) SELECT @@IDENTITY", client))
    End Sub

    <OneTimeTearDown>
    Public Sub LogOff()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ' A car bought back (mode 3) for 300000 and its receipt document, as the wizard makes them.
    Private Function Receipt(ByRef car As TradeinAutomobile) As soldaro.shop.WareDocument
        ' The VIN is "XTA", eight random digits (Next's upper bound is exclusive, so 10000000 to
        ' 99999998) and six fixed ones, 17 characters in all; randomness keeps cars of different
        ' tests and runs apart.
        car = New TradeinAutomobile(0) With {.VIN = "XTA" & rnd.Next(10000000, 99999999) & "123456", .Client = client, .DocName = "ВАЗ 2107", .Year = 2015, .Color = "белый",
            .BuyDate = Today.AddYears(-3), .BuyCost = 300000, .SalePrice = 360000, .Run = 90000, .BuyMode = 3, .DirectLost = 5000}
        Assert.That(car.Save(), [Is].True, s.LastException?.Message)
        Dim doc As New soldaro.shop.WareDocument(0, Nothing) With {.Type = 300, .Client = client, .Comment = car.DocName}
        ' The document and its line both carry the car's ID under "autoid", which ties the receipt
        ' to the car.
        doc.SetEx("autoid", car.ID)
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        ' One line of count 1 priced at the car's buy cost, 300000.
        Dim en As New soldaro.shop.WareDocumentsEntry(0) With {.Owner = doc, .Document = doc.ID, .Code = 500029, .Count = 1, .Price = car.BuyCost, .Name = "Автомобиль " & car.DocName}
        en.ExSet("autoid", car.ID)
        Assert.That(doc.AddItem(en), [Is].True, s.LastException?.Message)
        ' Reloaded by ID and filled, so the returned document carries its lines as they were
        ' stored.
        doc = New soldaro.shop.WareDocument(doc.ID, Nothing)
        doc.FillItems()
        Return doc
    End Function

    ' Posted as the receipt's own button posts it, after the cash it pays out is put into the till.
    Private Function Received(ByRef car As TradeinAutomobile) As soldaro.shop.WareDocument
        Dim doc = Receipt(car)
        ' A -300000 movement on the division's sale contract comes first, so the posting finds the
        ' cash it pays out.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate, pioDevision) values (@p0, -300000, now(), @p1)", soldaro.shop.Devisions(doc.Devision).SaleContract, doc.Devision)
        Assert.That(doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        Return doc
    End Function

    <Test>
    Public Sub ConnectorDeclaresTheRightsTheAdministratorHolds()
        Assert.That({"tin_vzach", "tin_vikup", "tin_vcredit", "tin_catex", "tin_catlowprice", "tin_editpics", "tin_unware", "tin_showinorder"}.Select(Function(r) soldaro.pos.Rights.GetRight(r)), Has.All.EqualTo("True"))
        Assert.That({soldaro.pos.Rights.GetRight("tin_scope"), soldaro.pos.Rights.GetRight("wh_doc_300"), soldaro.pos.Rights.GetRight("ware_journal_tradein")}, [Is].EqualTo({"all", "True", "True"}))
    End Sub

    <Test>
    Public Sub BuybackNeedsCashThenPostsTheMoneyTheLossAndRegistersTheCar()
        Dim car As TradeinAutomobile = Nothing
        Dim doc = Receipt(car)
        Dim before As New soldaro.shop.GlobalEvents.WareDocumentEventArgs With {.document = doc}
        ' The before-complete event must cancel exactly when the till holds less than the 300000
        ' to pay out; the cash is the negated balance of the division's sale contract, so the
        ' check holds whatever cash earlier tests left.
        soldaro.shop.GlobalEvents.OnWareDocumentBeforeComplete(before)
        Dim cash = -soldaro.shop.Devisions(doc.Devision).GetSaleContract.GetBalance
        Assert.That(before.cancel, [Is].EqualTo(cash < 300000))
        Dim e As New soldaro.shop.GlobalEvents.WareDocumentAcceptArgs With {.document = doc}
        soldaro.shop.GlobalEvents.OnWareDocumentCompleteAccept(e)
        ' The accept handler only gathers SQL into e.sql; the test runs it itself and then checks
        ' its effects.
        Assert.That(s.ExecuteCollection(e.sql), [Is].True, s.LastException?.Message)
        ' The money movements linked to the document's GUID add up to the 300000 paid for the car.
        Assert.That(CDbl(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0", doc.GUID)), [Is].EqualTo(300000))
        ' After posting, the car's invoice is this document, exactly one Cars row has its VIN, and
        ' its losses are the 5000 direct loss set in Receipt.
        Assert.That({New TradeinAutomobile(car.ID).Invoice, CInt(s.QueryValue("select count(*) from Cars where carVIN = @p0", car.VIN)), car.GetLosts()}, [Is].EqualTo({doc.ID, 1, 5000}))
        Dim un As New soldaro.shop.GlobalEvents.WareDocumentAcceptArgs With {.document = doc}
        soldaro.shop.GlobalEvents.OnWareDocumentCompleteUnAccept(un)
        Assert.That(s.ExecuteCollection(un.sql), [Is].True, s.LastException?.Message)
        ' Un-posting clears both the invoice and the losses back to 0.
        Assert.That({New TradeinAutomobile(car.ID).Invoice, car.GetLosts()}, [Is].EqualTo({0, 0}))
    End Sub

    <Test>
    Public Sub RibbonOpensTheCarJournalWhoseExpensesWindowAddsAnExpense()
        Dim car As TradeinAutomobile = Nothing
        Received(car)
        ' The ribbon group is found by its text across all pages, then the item by its caption
        ' within it; Single fails on none or on duplicates.
        Dim item = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).SelectMany(Function(p) p.Groups.Cast(Of RibbonPageGroup)).Single(Function(g) g.Text = "Trade-In").
            ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item).Single(Function(i) i.Caption = "Автомобили Trade-In")
        ' PerformClick of a bar item is non-public, hence the reflection call with a null
        ' argument.
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", Flags).Invoke(item, {Nothing})
        Dim frm = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmTradeInCarsJournal).Single()
        Dim row = CType(frm.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = car.ID)
        ' The journal row for the car shows its VIN and its 5000 direct loss as the drops.
        Assert.That({CStr(row.Cells("itmVIN").Value), CStr(row.Cells("itmDrops").Value)}, [Is].EqualTo({car.VIN, "5000"}))
        frm.Close()
        Dim drops As New frmTradeInDrops
        ' The expenses window is filled from its Shown handler, which adds a 700 expense and
        ' closes the window, so ShowDrops returns without any user.
        AddHandler drops.Shown, Sub()
                                    drops.Controls.Find("txtDescription", True)(0).Text = "Мойка"
                                    CType(drops.Controls.Find("numSum", True)(0), NumericUpDown).Value = 700
                                    CType(drops.Controls.Find("btnAdd", True)(0), Button).PerformClick()
                                    drops.Close()
                                End Sub
        drops.ShowDrops(car.ID)
        ' The losses grow from 5000 to 5000 + 700 = 5700.
        Assert.That(car.GetLosts(), [Is].EqualTo(5700))
    End Sub

    ' Opened and closed, the receipt wizard disposes its tips with it.
    <Test>
    Public Sub ClosingTheReceiptWizardReleasesItsTips()
        Dim released = False
        Dim wiz As New frmInvoiceWizard
        ' The wizard's private ToolTip raises Disposed when it is disposed, so the flag shows
        ' whether closing the shown wizard released it.
        AddHandler Field(Of ToolTip)(wiz, "tips").Disposed, Sub() released = True
        wiz.Show() : wiz.Close()
        Assert.That(released, [Is].True)
    End Sub

    <Test>
    Public Sub FinanceLinksShowTheKindOfTheBuybacksContract()
        Dim car As TradeinAutomobile = Nothing
        Dim doc = Received(car)
        ' The expected kind is the name of the sale contract's type, taken from DynamicCollections
        ' entries of scope 1 keyed by that type.
        Dim kind = CStr(s.QueryValue("select dscName from DynamicCollections d inner join Contract c on d.dscScope = 1 and d.dscKey = c.contType where c.contID = @p0", soldaro.shop.Devisions(doc.Devision).SaleContract))
        Dim shown As String = Nothing
        Dim links As New frmTradeInLinks
        AddHandler links.Shown, Sub()
                                    ' Reads the kind shown on the row whose source is "Приход",
                                    ' then closes the window so ShowMovings returns.
                                    shown = CStr(CType(links.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CStr(r.Cells("itmSource").Value) = "Приход").Cells("itmType").Value)
                                    links.Close()
                                End Sub
        links.ShowMovings(car)
        ' A non-empty kind keeps the equality below from passing on two empty values.
        Assert.That(kind, [Is].Not.Empty)
        Assert.That(shown, [Is].EqualTo(kind))
    End Sub

    <Test>
    Public Sub PickerAddsTheCarAndItsMarginWhichSellOnlyOnAUsedCarContract()
        Dim car As TradeinAutomobile = Nothing
        Dim order = Picked(car)
        ' The picker adds the car at 300000 and a 500030 line at 55000, which is the sale price
        ' 360000 less the 300000 buy cost and the 5000 direct loss; the two add up to 355000.
        Assert.That(order.Items.Cast(Of soldaro.shop.OrderEntry).Select(Function(oe) oe.Code & ":" & oe.PayPrice), [Is].EqualTo({"500029:300000", "500030:55000"}))
        ' With contract type 0 the sale must be refused; with type 141, the used-car contract, it
        ' must pass, and the message lists any errors raised.
        For Each type In {0, 141}
            Dim before As New soldaro.shop.GlobalEvents.OrderEventArgs With {.ord = order, .contract = New soldaro.shop.Contract(order.Contract, Nothing)}
            before.contract.Type = type
            soldaro.shop.GlobalEvents.OnOrderBeforeCompleted(before)
            Assert.That(before.cancel, [Is].EqualTo(type = 0), String.Join(" | ", before.exceptions.Select(Function(x) x.Message)))
        Next
        Dim e As New soldaro.shop.GlobalEvents.OrderCompleteAcceptEventArgs With {.order = order, .contract = New soldaro.shop.Contract(order.Contract, Nothing)}
        soldaro.shop.GlobalEvents.OnOrderCompleteAccept(e)
        Assert.That(s.ExecuteCollection(e.sqls), [Is].True, s.LastException?.Message)
        ' Posting records the order as the car's sale and 355000 as its pay price.
        Assert.That(s.QueryValue("select concat(tiaSale, ':', tiaPayPrice) from TradeinAutomobile where tiaID = @p0", car.ID), [Is].EqualTo(order.ID & ":355000"))
    End Sub

    ' A sale on a used-car contract to which the picker added a received car.
    Private Function Picked(ByRef car As TradeinAutomobile) As soldaro.shop.Order
        ' Receipt is posted first, so the car can be picked for sale.
        Received(car)
        Dim order As New soldaro.shop.Order(0, Nothing) With {.Devision = 1, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Б/у', 141, @p0, now()) SELECT @@IDENTITY", client))}
        Assert.That(order.Save(), [Is].True, s.LastException?.Message)
        ' Browse does not return while the picker is open, so the picker is driven from
        ' Application.Idle, which fires while its window waits for input; CarToPick is set before
        ' Browse raises any Idle.
        AddHandler Application.Idle, AddressOf PickCar
        CarToPick = car.ID
        Call New BrowseTradIn().Browse(order)
        ' Removing a handler that PickCar has already removed does nothing, so this line only
        ' clears it when the picker never showed.
        RemoveHandler Application.Idle, AddressOf PickCar
        Return order
    End Function

    ''' <summary>
    ''' The car ID PickCar looks for in the picker's grid; Picked sets it before every browse.
    ''' </summary>
    Private CarToPick As Integer

    Private Sub PickCar(sender As Object, e As EventArgs)
        Dim f = Application.OpenForms.OfType(Of frmBrowseTradeIn).FirstOrDefault()
        ' Idle fires before the picker is shown and after it closes; nothing is done until it is
        ' open and visible.
        If f Is Nothing OrElse Not f.Visible Then Return
        ' Unhooks itself before acting, so the car is picked only once even if Idle fires again
        ' during the selection.
        RemoveHandler Application.Idle, AddressOf PickCar
        Dim row = CType(f.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = CarToPick)
        ' SelectIt is called through reflection as the grid's handler would be, with the row's
        ' itmID cell as the sender.
        GetType(frmBrowseTradeIn).GetMethod("SelectIt", Flags).Invoke(f, {row.Cells("itmID"), EventArgs.Empty})
    End Sub

    <Test>
    Public Sub ReceiptsJournalListsTheReceiptWithItsCar()
        Dim car As TradeinAutomobile = Nothing
        Dim doc = Received(car)
        Call New WareJournalTradeIn().OpenJournal()
        Dim frm = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareJournalTradeIn).Single()
        ' Journal rows are tagged with the document ID, and the receipt's row must carry the car's
        ' ID.
        Dim row = CType(frm.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = doc.ID)
        Assert.That(row.Cells("itmTiaID").Value, [Is].EqualTo(car.ID))
        frm.Close()
    End Sub

    <Test>
    Public Sub SaleContractOfAUsedCarOrderKeepsTheChosenDealForm()
        Dim car As TradeinAutomobile = Nothing
        Dim order = Picked(car)
        Dim cont As New soldaro.shop.Contract(order.Contract, Nothing)
        Dim type = CType(soldaro.shop.Program.DocumentTypes("37"), soldaro.shop.DocumentType)
        ' Document type "37" must be allowed for this used-car order and its contract before it is
        ' created.
        Assert.That(type.CanCreate(order, cont), [Is].True)
        Dim doc As New soldaro.shop.OrderDocument(cont) With {.Type = 37}
        Assert.That(doc.Save(), [Is].True, s.LastException?.Message)
        Dim choose As EventHandler = Sub()
                                         Dim f = Application.OpenForms.OfType(Of frmDocumentTypeTradeInSale).FirstOrDefault()
                                         If f Is Nothing OrElse Not f.Visible Then Return
                                         ' The form for the deal choice is answered from Idle, as
                                         ' type.Show does not return while it is open; choosing
                                         ' transit must store "mode" as "1".
                                         CType(f.Controls.Find("rbtTransit", True)(0), RadioButton).Checked = True
                                         CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                     End Sub
        AddHandler Application.Idle, choose
        type.Show(doc)
        RemoveHandler Application.Idle, choose
        Assert.That(New soldaro.shop.OrderDocument(doc.ID).GetEx("mode", ""), [Is].EqualTo("1"))
        ' Showing the document also opens a report bound to the new document's ID; Single requires
        ' exactly one such report, and it is closed so it does not stay among the MDI children.
        soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of soldaro.services.Reporting.ReportForm).Single(Function(r) r.ReportFile.EndsWith("repTradeInSell.rpt") AndAlso CInt(r.Parameters(0).Value) = doc.ID).Close()
    End Sub

    <Test>
    Public Sub SettingsSaveTheTickedTradeInHeadsAndShowThemTicked()
        ' Gives the administrator role 39 in division 1, once only, so the settings grid lists the
        ' administrator as a row.
        s.QueryExecute("insert into DevisionManagers (devmDeivision, devmManager, devmRole, devmBegins, devmEnds) select 1, 'admin', 39, '2000-01-01', '2100-01-01' from DUAL where not exists (select 1 from DevisionManagers where devmManager = 'admin' and devmRole = 39)")
        ' The order matters: the first pass expects the row unticked, ticks it and saves one
        ' settings row; the second starts ticked, unticks it and saves none.
        For Each tick In {True, False}
            Dim f As New frmTradeinSettings
            f.Show()
            Dim grid = CType(f.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl)
            Dim row = grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CStr(r.Cells("itmManager").Value) = "Администратор")
            Assert.That(CBool(row.Cells("itmSel").Value), [Is].EqualTo(Not tick))
            ' Refresh lays the grid out, so the cell's bounds are real before the click point is
            ' taken from them.
            grid.Refresh()
            ' The click falls at the cell's centre; for example bounds at X 10 and width 41 give
            ' 10 + 41 \ 2 = 30, with integer division.
            Dim b = row.Cells("itmSel").Bounds, at As New MouseEventArgs(MouseButtons.Left, 1, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)
            For Each m In {"OnMouseDown", "OnMouseUp", "OnClick"}
                ' Mouse down, mouse up and click are raised in that order, as a real left click
                ' would, through the control's non-public handlers.
                GetType(Control).GetMethod(m, Flags).Invoke(grid, {If(m = "OnClick", EventArgs.Empty, at)})
            Next
            Assert.That(CBool(row.Cells("itmSel").Value), [Is].EqualTo(tick))
            f.Controls.OfType(Of ToolStrip).Single().Items("btnSave").PerformClick()
            f.Close()
            Assert.That(CInt(s.QueryValue("select count(*) from TradeinMsgSettings where timsManager = 1 and timsDevision = 1")), [Is].EqualTo(If(tick, 1, 0)))
        Next
    End Sub

    <Test>
    Public Sub UsedCarSaleContractOpensItsCardWhichSavesTheTitle()
        ' A used-car contract (type 141) with an empty title, so the saved title can only come
        ' from the card.
        Dim cont As New soldaro.shop.Contract(CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('', 141, @p0) SELECT @@IDENTITY", client)), Nothing)
        Dim title = "Б/у " & rnd.Next(1000000)
        Dim fill As EventHandler = Sub()
                                       Dim f = Application.OpenForms.OfType(Of frmContractTradeIn).FirstOrDefault()
                                       If f Is Nothing OrElse Not f.Visible Then Return
                                       f.Controls.Find("txtTitle", True)(0).Text = title
                                       f.Controls.OfType(Of ToolStrip).Single().Items("btnSave").PerformClick()
                                   End Sub
        AddHandler Application.Idle, fill
        ' Config does not return while the card is open, so the card is filled and saved from
        ' Idle; its result and the reloaded contract's title both confirm the save.
        Dim ok = CType(soldaro.shop.Program.ContractTypes("141"), soldaro.shop.ContractType).Config(Nothing, cont)
        RemoveHandler Application.Idle, fill
        Assert.That(ok, [Is].True, s.LastException?.Message)
        Assert.That(New soldaro.shop.Contract(cont.ID, Nothing).Title, [Is].EqualTo(title))
    End Sub

    <Test>
    Public Sub CarCardSetsACharacteristicFromItsListOfValues()
        Dim car As TradeinAutomobile = Nothing
        Received(car)
        Dim grp = s.QueryValue("insert into AutoSettingsGroup (asgTitle, asgScope) values ('Кузов', 140) SELECT @@IDENTITY")
        ' The parameter's list of values is held in its XML one per line: "хорошее", then
        ' "среднее".
        Dim param = CInt(s.QueryValue("insert into AutoSettingsParams (aspGroup, aspTitle, aspEx) values (@p0, 'Состояние', @p1) SELECT @@IDENTITY", grp, "<data><values>хорошее" & vbCrLf & "среднее</values></data>"))
        ' The list's dialog runs inside the double-click, and Idle can come again before it returns.
        Dim busy = False
        Dim step1 As EventHandler = Sub()
                                        Dim list = Application.OpenForms.OfType(Of frmAutoSettingValueList).FirstOrDefault()
                                        Dim card = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Controls.Find("grdSettings", True).Any())
                                        If list IsNot Nothing AndAlso list.Visible Then
                                            ' Index 1 chooses the second value, "среднее", which
                                            ' the check below expects to be stored.
                                            CType(list.Controls.Find("txtTitle", True)(0), ComboBox).SelectedIndex = 1
                                            CType(list.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                        ElseIf list Is Nothing AndAlso card IsNot Nothing AndAlso card.Visible AndAlso Not busy Then
                                            Dim grd = CType(card.Controls.Find("grdSettings", True)(0), DataGridView)
                                            ' Each settings row is tagged with an integer array
                                            ' whose first element is the parameter ID.
                                            Dim row = grd.Rows.Cast(Of DataGridViewRow).Single(Function(r) CType(r.Tag, Integer())(0) = param)
                                            If Convert.ToString(row.Cells(1).Value) = "" Then
                                                busy = True
                                                GetType(DataGridView).GetMethod("OnCellDoubleClick", Flags).Invoke(grd, {New DataGridViewCellEventArgs(1, row.Index)})
                                                busy = False
                                            Else
                                                card.Close()
                                            End If
                                        End If
                                    End Sub
        AddHandler Application.Idle, step1
        ' Edit does not return while the card is open; its result must report that the car
        ' changed.
        Dim changed = car.Edit()
        RemoveHandler Application.Idle, step1
        Assert.That(changed, [Is].True)
        Assert.That(s.QueryValue("select asvValueString from AutoSettingsValues where asvParam = @p0 and asvComplectation = @p1", param, car.ID), [Is].EqualTo("среднее"))
    End Sub

    <Test>
    Public Sub DiscountLowersTheCarsMarginLineToTheAgreedPrice()
        Dim car As TradeinAutomobile = Nothing
        Dim order = Picked(car)
        Dim agree As EventHandler = Sub()
                                        Dim f = Application.OpenForms.OfType(Of frmDiscountTypeTradeIn).FirstOrDefault()
                                        If f Is Nothing OrElse Not f.Visible Then Return
                                        Dim grid = CType(f.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl)
                                        ' The first row of the discount wizard's grid is selected
                                        ' before moving to the price page.
                                        grid.SelectedRows.Add(grid.DataRows(0))
                                        Dim wiz = CType(f.Controls.Find("wizPrimary", True)(0), DevExpress.XtraWizard.WizardControl)
                                        wiz.SetNextPage()
                                        ' An agreed price of 352000 against the 360000 sale price
                                        ' gives the 8000 discount expected below.
                                        CType(f.Controls.Find("numPrice", True)(0), NumericUpDown).Value = 352000
                                        f.Controls.Find("txtComment", True)(0).Text = "торг"
                                        ' OnNext is called through reflection to finish the wizard
                                        ' as its Next button would.
                                        GetType(DevExpress.XtraWizard.WizardControl).GetMethod("OnNext", Flags).Invoke(wiz, Nothing)
                                    End Sub
        AddHandler Application.Idle, agree
        Dim d = New DiscountTypeTradeIn().CreateDiscount(order)
        RemoveHandler Application.Idle, agree
        Assert.That(d, [Is].Not.Null, s.LastException?.Message)
        ' The discount is of type 300, 8000, and sits on the 500030 line.
        Assert.That(s.QueryValue("select concat(ordisType, ':', ordisSum, ':', oreCode) from OrderDiscounts inner join OrderEntry on oreID = ordisEntry where ordisID = @p0", d.ID), [Is].EqualTo("300:8000:500030"))
        order.AddDiscount(d) : order.UpdateDiscounts(True)
        ' After the discounts are applied, that line pays 55000 - 8000 = 47000, and its discount
        ' entries add up to 8000.
        Assert.That(s.QueryValue("select concat(orePayPrice, ':', (select sum(odeSum) from OrderDiscountsEntrys where odeEntry = oreID)) from OrderEntry where oreID = @p0", d.Entry), [Is].EqualTo("47000:8000"))
    End Sub

    <Test>
    Public Sub DiscountWritesTheOrderSumAndPostingSellsTheCarAtTheAgreedPrice()
        Dim car As TradeinAutomobile = Nothing
        Dim order = Picked(car)
        ' A 10000 discount of type 300 placed straight on the 500030 line.
        Dim d As New soldaro.shop.OrderDiscounts With {.Order = order.ID, .Type = 300, .Entry = order.Items.Cast(Of soldaro.shop.OrderEntry).Single(Function(oe) oe.Code = 500030).ID, .Sum = 10000, .Date = Now, .Devision = 1}
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        order.AddDiscount(d)
        ' The order's sum drops from 355000 to 355000 - 10000 = 345000.
        Assert.That(CDbl(s.QueryValue("select ordSumm from Orders where ordID = @p0", order.ID)), [Is].EqualTo(345000))
        ' The current device's KKM is set to 0 for the posting and put back right after, so later
        ' tests find it as before.
        Dim kkm = soldaro.shop.DevisionServices.CurrentDevice.KKM : soldaro.shop.DevisionServices.CurrentDevice.KKM = 0
        Dim rs = order.GetDefinition().CompleteDocument(order, False)
        soldaro.shop.DevisionServices.CurrentDevice.KKM = kkm
        Assert.That(rs.Exceptions.Select(Function(x) x.Message), [Is].Empty)
        Assert.That(CDbl(s.QueryValue("select tiaPayPrice from TradeinAutomobile where tiaID = @p0", car.ID)), [Is].EqualTo(345000))
        ' Un-posting the order must succeed and then clear the car's sale and pay price to 0:0.
        Assert.That(order.GetDefinition().UncompleteDocument(order, False).Exceptions.Select(Function(x) x.Message), [Is].Empty)
        Assert.That(s.QueryValue("select concat(tiaSale, ':', tiaPayPrice) from TradeinAutomobile where tiaID = @p0", car.ID), [Is].EqualTo("0:0"))
    End Sub

    <Test>
    Public Sub PostedSaleOnAReceivedCarIsBookedAsItsExpense()
        Dim car As TradeinAutomobile = Nothing
        Received(car)
        ' The order names the received car's Cars row, so its posting can book the line against
        ' that car.
        Dim order As New soldaro.shop.Order(0, Nothing) With {.Devision = 1, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Б/у', 141, @p0, now()) SELECT @@IDENTITY", client)), .Car = CInt(s.QueryValue("select carID from Cars where carVIN = @p0", car.VIN))}
        Assert.That(order.AddItem(New soldaro.shop.OrderEntry(0) With {.Devision = 1, .Code = 500030, .Name = "Мойка", .Count = 1, .Price = 700, .DiscountedPrice = 700, .GoodData = New soldaro.shop.GoodData(500030)}), [Is].True, s.LastException?.Message)
        Dim e As New soldaro.shop.GlobalEvents.OrderCompleteAcceptEventArgs With {.order = order, .contract = New soldaro.shop.Contract(order.Contract, Nothing)}
        soldaro.shop.GlobalEvents.OnOrderCompleteAccept(e)
        Assert.That(s.ExecuteCollection(e.sqls), [Is].True, s.LastException?.Message)
        ' The 700 sale line is booked as the car's expense, linked by the order's GUID.
        Assert.That(CDbl(s.QueryValue("select tidSum from TradeinDrops where tidLink = @p0", order.GUID.ToString)), [Is].EqualTo(700))
    End Sub

    <Test>
    Public Sub WizardReceiptOfACatalogueCarShowsItsMakeAndModelInTheJournalAndOnTheLine()
        Dim vin = "XTA" & rnd.Next(10000000, 99999999) & "654321"
        ' The catalogue's LADA GRANTA, never stored here before, so the receipt alone must store it.
        s.QueryExecute("delete from CarModification where ccmID = 4003; delete from CarVariation where cvrID = 3002; delete from CarModels where cmdID = 2002; delete from CarMarks where cmkID = 1001")
        ' The content server stand-in on the tests' catalogue host (app.config: catalog.example).
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-web-" & Guid.NewGuid().ToString("N"))
        Dim web = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", $"soldaro.contentserver.exe 9339 ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            ' Reading the server's first output line waits until it has started; Finally kills it
            ' and deletes its folder whether the wizard succeeds or not.
            web.StandardOutput.ReadLine()
            Using f As New frmInvoiceWizard
                f.Show()
                ' The VIN page forward, the model page's picks and fields, the seller, then the buyback deal that saves on its page.
                Field(Of TextBox)(f, "txtVIN").Text = vin
                ' The VIN page's validation is invoked as moving forward from it would invoke it.
                f.GetType().GetMethod("WipVIN_PageValidating", Flags).Invoke(f, {Nothing, New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Forward)})
                Dim ms = Field(Of soldaro.pos.ModelSelect)(f, "ctrlModel")
                ' Each combo takes its first non-string item whose text matches, or the first
                ' non-string item when the wanted text is empty; First fails the test if none
                ' fits.
                For Each pick In {("cmbMark", "LADA"), ("cmbModel", "GRANTA"), ("cmbVariaion", ""), ("cmbMod", "")}
                    Dim cmb = Field(Of ComboBox)(ms, pick.Item1)
                    cmb.SelectedItem = cmb.Items.Cast(Of Object).First(Function(x) Not TypeOf x Is String AndAlso (pick.Item2 = "" OrElse x.ToString() = pick.Item2))
                Next
                Field(Of DevExpress.XtraEditors.ComboBoxEdit)(f, "txtDocName").Text = "ЛАДА ГРАНТА"
                Field(Of NumericUpDown)(f, "numYear").Value = 2016
                Field(Of TextBox)(f, "txtColor").Text = "серый"
                Field(Of NumericUpDown)(f, "numRun").Value = 80000
                Field(Of CheckBox)(f, "chkNoNum").Checked = True
                ' The seller is set straight on the wizard's private client field.
                f.GetType().GetField("c_client", Flags).SetValue(f, New soldaro.shop.Client(client, Nothing))
                Field(Of DateTimePicker)(f, "calBuy").Value = Today.AddYears(-2)
                Field(Of NumericUpDown)(f, "numSum").Value = 300000
                Field(Of NumericUpDown)(f, "numSalePrice").Value = 360000
                Field(Of ComboBox)(f, "cmbManager").SelectedIndex = 0
                Field(Of RadioButton)(f, "rbtM4").Checked = True
                ' CreateDocument is called through reflection and must return True.
                Assert.That(f.GetType().GetMethod("CreateDocument", Flags).Invoke(f, Nothing), [Is].True, s.LastException?.Message)
            End Using
        Finally
            web.Kill()
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
        ' The invoice windows the wizard opened are closed so they do not stay among the MDI
        ' children for later tests.
        For Each w In soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmTradeInInvoice).ToList()
            w.Close()
        Next
        ' The receipt is found as the type 300 document whose "autoid" is the car with this VIN.
        Dim doc As New soldaro.shop.WareDocument(CInt(s.QueryValue("select wdcID from WareDocuments where wdcType = 300 and ExtractValue(wdEx, '/data/autoid') = (select tiaID from TradeinAutomobile where tiaVIN = @p0)", vin)), Nothing)
        doc.FillItems()
        ' The receipt's single line must carry the model description taken from the catalogue.
        Assert.That(doc.Items.Cast(Of soldaro.shop.WareDocumentsEntry).Single().ExGet("model", ""), [Is].EqualTo("1.6 MT (седан, 1596 см3, 87 л.с.) 2011 - н.в."))
        ' Posted as the receipt's button posts it, the car is in the journal of cars (and the sale's picker, which reads it) with its make and model.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate, pioDevision) values (@p0, -300000, now(), @p1)", soldaro.shop.Devisions(doc.Devision).SaleContract, doc.Devision)
        Assert.That(doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' After posting, the car journal shows the make and model the wizard stored.
        Assert.That(s.QueryValue("select concat(cmkTitle, ' ', cmdTitle) from tradein_Journal where tiaVIN = @p0", vin), [Is].EqualTo("LADA GRANTA"))
    End Sub
    <Test>
    Public Sub WizardReceiptOfACarTheRegisterKnowsByItsVinIsSaved()
        ' A car the register knows by its VIN, of a locally stored version whose model has no class yet.
        Dim vin = "XTA" & rnd.Next(10000000, 99999999) & "777777"
        ' "insert ignore" leaves rows that already exist in place, so the fixture can be run
        ' again.
        s.QueryExecute("insert ignore into CarMarks (cmkID, cmkTitle) values (1901, 'УАЗ'); insert ignore into CarModels (cmdID, cmdTitle, cmdMark) values (2901, 'ПАТРИОТ', 1901); insert ignore into CarVariation (cvrID, cvrTitle, cvrModel) values (3901, 'I', 2901); insert ignore into CarModification (ccmID, ccmTitle, ccmVariation, ccmBody) values (4901, '2.7 MT', 3901, 'внедорожник')")
        ' The Cars row gives this VIN the modification 4901, which the wizard must take from the
        ' register.
        s.QueryExecute("insert into Cars (carVIN, carModification, carYear, carDocName, carClient) values (@p0, 4901, 2018, 'УАЗ ПАТРИОТ', @p1)", vin, client)
        Using f As New frmInvoiceWizard
            f.Show()
            ' The VIN page forward fills the model page from the register; the rest as the user types it, then the buyback that saves.
            Field(Of TextBox)(f, "txtVIN").Text = vin
            f.GetType().GetMethod("WipVIN_PageValidating", Flags).Invoke(f, {Nothing, New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Forward)})
            Field(Of TextBox)(f, "txtColor").Text = "зеленый"
            Field(Of NumericUpDown)(f, "numRun").Value = 70000
            Field(Of CheckBox)(f, "chkNoNum").Checked = True
            f.GetType().GetField("c_client", Flags).SetValue(f, New soldaro.shop.Client(client, Nothing))
            Field(Of DateTimePicker)(f, "calBuy").Value = Today.AddYears(-2)
            Field(Of NumericUpDown)(f, "numSum").Value = 300000
            Field(Of NumericUpDown)(f, "numSalePrice").Value = 360000
            Field(Of ComboBox)(f, "cmbManager").SelectedIndex = 0
            Field(Of RadioButton)(f, "rbtM4").Checked = True
            ' Make and model are never set here; they can only come from the VIN page's lookup.
            Assert.That(f.GetType().GetMethod("CreateDocument", Flags).Invoke(f, Nothing), [Is].True, s.LastException?.Message)
        End Using
        For Each w In soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmTradeInInvoice).ToList()
            w.Close()
        Next
        ' The saved car must carry the register's modification, 4901.
        Assert.That(s.QueryValue("select tiaComplectation from TradeinAutomobile where tiaVIN = @p0", vin), [Is].EqualTo(4901))
    End Sub
End Class
