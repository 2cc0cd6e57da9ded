Imports NUnit.Framework
Imports soldaro.shop
Imports DevExpress.XtraBars.Ribbon

' The shop's join after logon and its jobs of §4 (company, workstation) and §5 (sales, clients)
' through its own classes and the database stand-in.
<TestFixture>
Public Class ShopTests
    ''' <summary>
    ''' Session opened once in LogOn and shared by every test; its LastException supplies the
    ''' failure message when a save or query returns False.
    ''' </summary>
    Private s As soldaro.services.Session
    ''' <summary>
    ''' Good inserted in LogOn with sale price 500 and low price 300; Line() builds every default
    ''' order entry around it, so many tests add stock and sales to this one good.
    ''' </summary>
    Private good As GoodData
    ''' <summary>
    ''' remoteDev is the ID of the division inserted in LogOn on its own new warehouse. kkm0 keeps
    ''' the workstation's register value so that RestoreRegister can put it back after LogOn sets it
    ''' to 0.
    ''' </summary>
    Private remoteDev As Integer, kkm0 As Integer

    ''' <summary>
    ''' Runs once before all tests, and its steps depend on order: log on, insert the remote
    ''' division before clearing the division cache, register and connect the modules, authorise the
    ''' application, then insert the shared good and zero the register.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' Logs on to the program's default server as admin. The third argument shows the session's
        ' last exception if the login returns False.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AndAlso short-circuits, so SetRole runs only when CanEnter has returned True.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' A division on its own warehouse, there before the shop reads the divisions.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName) values ('Склад В') SELECT @@IDENTITY"))
        ' The insert and SELECT @@IDENTITY run as one batch, so the scalar is the new row's ID.
        ' The division is tied to the warehouse inserted just before through @p0.
        remoteDev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values ('Склад-магазин', @p0) SELECT @@IDENTITY", wh))
        ' Sets the private static c_devisions field of DevisionModule to Nothing through
        ' reflection. Any division list cached before the insert above is dropped, so later reads
        ' of DevisionModule.Devisions do not rely on it.
        GetType(DevisionModule).GetField("c_devisions", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        ' As the logon window does: each connector of the POS and the shop registers its rights and connects, once.
        Dim connectors = {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
            Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                  Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
            Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(c) c.Priority).ToList()
        ' The list holds each concrete subclass of classEmptyJournal that has a parameterless
        ' constructor, taken from the POS and shop assemblies. Types that already have an entry in
        ' RightsDefinotions whose Module is of that type are skipped, so no module is registered
        ' twice. The list is sorted by ascending Priority, and each module registers its rights
        ' before its OnConnect runs.
        For Each c In connectors
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' Calls the private static AuthoriseApplication with the session only after all modules
        ' have registered their rights.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' The article "T-" plus Now.Ticks differs on each run, so reruns against the same database
        ' insert a distinct good.
        Dim code = s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Фильтр', 500, 300, 0) SELECT @@IDENTITY", "T-" & Now.Ticks)
        good = New GoodData(CInt(code))
        ' These sales are posted without the fiscal register that the seed binds to this workstation.
        kkm0 = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0
    End Sub

    ''' <summary>
    ''' Runs once after all tests and gives the workstation back the register that LogOn saved.
    ''' </summary>
    <OneTimeTearDown>
    Public Sub RestoreRegister()
        DevisionServices.CurrentDevice.KKM = kkm0
    End Sub

    ''' <summary>
    ''' Builds an unsaved entry (ID 0) for the shared good. Price, SalePrice and DiscountedPrice all
    ''' take the given price, so an entry is worth count times price: Line(2, 500) adds 1000 to an
    ''' order. The division defaults to 1, the seeded main division.
    ''' </summary>
    Private Function Line(count As Double, price As Double, Optional devision As Integer = 1) As OrderEntry
        Return New OrderEntry(0) With {.Devision = devision, .Code = good.Code, .Name = good.Name, .Count = count, .Price = price, .SalePrice = price, .DiscountedPrice = price, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = good}
    End Function

    Private Function NewContract(client As Integer) As Integer
        Return CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, @p0, now()) SELECT @@IDENTITY", client))
    End Function

    <Test>
    Public Sub ShopJoinsTheRibbonForTheAdministratorOnThisWorkstation()
        ' Checks that the setup left a current device, because the ribbon items below depend on
        ' this workstation.
        Assert.That(DevisionServices.CurrentDevice, [Is].Not.Null)
        ' Collects the groups of every ribbon page of the primary window. The CType fails if that
        ' window is not a RibbonForm.
        Dim groups = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).SelectMany(Function(p) p.Groups.Cast(Of RibbonPageGroup)).ToList()
        ' Returns the captions of the enabled item links in the groups with the given text.
        ' Disabled items are left out, so the checks below only pass when the administrator's
        ' rights have enabled the items.
        Dim items = Function(g As String) groups.Where(Function(x) x.Text = g).SelectMany(Function(x) x.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)).Where(Function(l) l.Item.Enabled).Select(Function(l) l.Item.Caption).ToList()
        Assert.That(items("Компания"), Does.Contain("Организации").And.Contain("Подразделения").And.Contain("Кассы"))
        Assert.That(items("Реализация"), Does.Contain("Реализация товаров").And.Contain("Быстрая продажа").And.Contain("Журнал выдачи"))
        Assert.That(items("Контрагенты"), Does.Contain("Контрагенты").And.Contain("Автомобили"))
        ' GetRight returns each right as a string, compared in order. Rights can hold values other
        ' than booleans, such as "Extend" for client_graphedit.
        Assert.That({"sh_orgsdic", "ordertype_0", "kkm_incass_onlymy", "client_graphedit"}.Select(AddressOf soldaro.pos.Rights.GetRight), [Is].EqualTo({"True", "True", "False", "Extend"}))
    End Sub

    <Test>
    Public Sub FiscalRegisterListsWithItsFirmAndDivisions()
        ' A fresh firm gives the register a firm name to be listed with.
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName) values (@p0) SELECT @@IDENTITY", "ООО Тест"))
        ' The title carries Now.Ticks so each run saves a distinct register. The register is
        ' marked active because the view query below filters on kkmIsActive = 1.
        Dim k As New Cash(0) With {.Title = "ККМ " & Now.Ticks, .Firm = firm, .Model = "АТОЛ", .Serial = "001", .EntryPoint = "127.0.0.1:19310", .Address = "", .Manager = "", .IsActive = True}
        Assert.That(k.Save(), [Is].True, s.LastException?.Message)
        ' Reloading by ID proves that Save gave the register its ID and stored the title.
        Assert.That(New Cash(k.ID).Title, [Is].EqualTo(k.Title))
        ' The kkm_list view joins the register to its firm, so it returns the firm's name.
        Assert.That(s.QueryValue("select orgName from kkm_list where kkmID = @p0 and kkmIsActive = 1", k.ID), [Is].EqualTo("ООО Тест"))
        ' The register is linked to division 1 directly in CashLinks. The view below then resolves
        ' that link to the division's name.
        s.QueryExecute("insert into [dbo].[CashLinks] (cshlCash, cshlDev) values (@p0, 1)", k.ID)
        Assert.That(s.QueryValue("select otdName from buh_KKM2DevLinks where cshlCash = @p0", k.ID), [Is].EqualTo("Основное подразделение"))
    End Sub

    <Test>
    Public Sub OrderSavesItsLinesAndReloadsByIdOrGuid()
        ' An Order built with ID 0 is new. The assertions that follow use o.ID right after
        ' AddItem, which shows that AddItem saves the order and gives it an ID.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Comment = "тест"}
        Assert.That(o.AddItem(Line(2, 500)), [Is].True, s.LastException?.Message)
        Dim o2 As New Order(o.ID, Nothing)
        ' The reloaded order's Items are only read after FillItems has run.
        o2.FillItems()
        ' One line of 2 × 500 gives 1000, both from GetSumm and from CachedSumm.
        Assert.That({o2.Items.Count, o2.GetSumm, o2.CachedSumm}, [Is].EqualTo({1, 1000, 1000}))
        ' The GUID overload of the constructor must find the same row. Both IDs are compared as
        ' strings because the array mixes them with the comment.
        Assert.That({o2.Comment, New Order(o.GUID, Nothing).ID.ToString}, [Is].EqualTo({"тест", o.ID.ToString}))
        ' Items(1) is the only line, so the collection is indexed from 1. Removing that line
        ' leaves a sum of 0.
        Assert.That(o2.RemoveItem(CType(o2.Items(1), OrderEntry)) AndAlso o2.GetSumm = 0, [Is].True)
    End Sub

    <Test>
    Public Sub SaleLineReloadedShowsItsDivisionsStock()
        ' Adds 10 units of the shared good to division 1. Other tests also move this good's stock,
        ' so the expected value below is read from WareIO rather than assumed to be 10.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 10, 1)", good.Code)
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        Assert.That(o.AddItem(Line(1, 500)), [Is].True, s.LastException?.Message)
        Dim o2 As New Order(o.ID, Nothing)
        o2.FillItems()
        ' Sums the good's active movements in division 1. This is the stock that the reloaded line
        ' must show.
        Dim ends = CDbl(s.QueryValue("select sum(wioCount) from WareIO where wioActive = 1 and wioGood = @p0 and wioDevision = 1", good.Code))
        ' TmpDevisionCount must equal that sum and be above zero, so the insert above was counted.
        Assert.That(CType(o2.Items(1), OrderEntry).TmpDevisionCount, [Is].EqualTo(ends).And.GreaterThan(0))
    End Sub

    <Test>
    Public Sub OfferedGoodsTakenIntoASaleAreCountedOncePerKindAndSale()
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        Assert.That(o.AddItem(Line(1, 100)), [Is].True, s.LastException?.Message)
        ' Using disposes the control once both registrations are done.
        Using c As New ctrlAdditionalGoods
            ' Registers kind 2 twice for the same sale, with counts 1 and 3.
            c.StatisticsRegistration(2, 1, o.ID)
            c.StatisticsRegistration(2, 3, o.ID)
        End Using
        ' Concatenates the row count and the summed count. "1:4" means both calls went into one
        ' row whose count grew to 1 + 3.
        Assert.That(s.QueryValue("select concat(count(*), ':', sum(dastCount)) from GoodsAdditionalStatistic where dastType = 2 and dastOrder = @p0", o.ID), [Is].EqualTo("1:4"))
    End Sub

    <Test>
    Public Sub SaleReopenedFromTheJournalShowsItsLines()
        ' The sale has a contract and Type 0, so it can be opened from the journal. It gets two
        ' lines, 2 × 500 and 1 × 300.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        Assert.That(o.AddItem(Line(2, 500)) AndAlso o.AddItem(Line(1, 300)), [Is].True, s.LastException?.Message)
        Call New Order(o.ID).OpenMe() ' as the sales journal's double click does
        ' Single fails unless exactly one open frmOrder shows this sale.
        Dim frm = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmOrder).Single(Function(f) f.CurrentOrder.ID = o.ID)
        Try
            ' Reads itmCount from each grid row in display order, so the lines must appear in the
            ' order they were added: 2 then 1.
            Assert.That(frm.grdItems.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CDbl(r.Cells("itmCount").Value)), [Is].EqualTo({2.0, 1.0}))
        Finally
            ' Closes the form even if the assertion fails, so later lookups of frmOrder windows do
            ' not find it.
            frm.Close()
        End Try
    End Sub

    <Test>
    Public Sub RetailSalePostsStockAndMoneyAndUnposts()
        ' Puts 10 units in division 1 before the sale of one unit is posted.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 10, 1)", good.Code)
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        Assert.That(sale.AddItem(Line(1, 500)), [Is].True)
        ' Posts the sale. The result is kept so that its exceptions can explain a failure.
        Dim res = sale.GetDefinition.CompleteDocument(sale, False)
        ' The Completed flag is only read after QuickReload, which refreshes it.
        sale.QuickReload()
        Assert.That(sale.Completed, [Is].True, String.Join(" | ", res.Exceptions.Select(Function(e) e.Message)))
        ' The stock movements linked to the sale's GUID must sum to -1, the one unit sold.
        Assert.That(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0 and wioGood = @p1", sale.GUID.ToString, good.Code), [Is].EqualTo(-1))
        ' Posting must also write at least one money movement on the sale's contract.
        Assert.That(CDbl(s.QueryValue("select count(*) from MoneyIO where pioContract = @p0", sale.Contract)), [Is].GreaterThan(0))
        Dim st As New ContractState(New Contract(sale.Contract, Nothing))
        ' The contract state after one posted sale of 500: the balance is -500, one order is
        ' counted as unouted, and 500 of the limit is used.
        Assert.That({st.BalanceCurrent, st.OrdersUnoutedCount, st.LimitAlreadyUsed}, [Is].EqualTo({-500, 1, 500}))
        Dim month As New Date(Today.Year, Today.Month, 1)
        ' Inserts a finance period for the current month unless one already covers its first day.
        ' The period ends one second before the next month starts: from the 1st of a month it runs
        ' to 23:59:59 on the month's last day. A period covering today therefore exists when the
        ' sale is unposted.
        s.QueryExecute("insert into FinancePeriod (perYear, perMonth, perBegin, perEnd) select @p0, @p1, @p2, @p3 from DUAL where not exists (select 1 from FinancePeriod where @p2 between perBegin and perEnd)", month.Year, month.Month, month, month.AddMonths(1).AddSeconds(-1))
        ' Unposting must raise no exceptions.
        Assert.That(sale.GetDefinition.UncompleteDocument(sale, False).Exceptions, [Is].Empty)
        sale.QuickReload()
        ' After unposting, the sale is not completed and no movement is linked to its GUID, so the
        ' sum is NULL rather than 0.
        Assert.That({sale.Completed, IsDBNull(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0", sale.GUID.ToString))}, [Is].EqualTo({False, True}))
    End Sub

    <Test>
    Public Sub AppraisalRequestAndCertificateTakeTheYearsNextNumbersReopenAndPostAsServices()
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        ' The sale is saved before the appraisal lines are added to it.
        Assert.That(sale.Save(), [Is].True)
        ' Reads the next appraisal number and the next certificate number for today before any
        ' line takes them. The assertions below compare against these two values.
        Dim ids = {CInt(s.QueryValue("exec ocenca_getnewid @p0", Today)), CInt(s.QueryValue("exec ocenca_spravkanewid @p0", Today))}
        ' The callback fills the appraisal window's place and user fields, then calls its private
        ' btnOK_Click handler through reflection.
        OnDialog(Of frmGoodOcencaEntryEdit)(Sub(w)
                                                Field(Of TextBox)(w, "txtModel").Text = "Москва, Тверская 7"
                                                Field(Of ComboBox)(w, "cmbUser").Text = "Петров Пётр"
                                                w.GetType.GetMethod("btnOK_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(w, {Nothing, EventArgs.Empty})
                                            End Sub)
        ' Browse adds the appraisal line to the sale.
        Call New BrowseOcenca().Browse(sale)
        ' The certificate window is accepted through its AcceptButton, with no field set.
        OnDialog(Of frmGoodOcencaSpravkaEntryEdit)(Sub(w) w.AcceptButton.PerformClick())
        Call New BrowseOcencaSpravka().Browse(sale)
        ' Reopens the sale the way the journal does, to read its lines back from the frmOrder
        ' grid.
        Call New Order(sale.ID, Nothing).OpenMe()
        ' again is the order the form loaded. It is posted below after the form is gone.
        Dim f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmOrder).Single(Function(x) x.CurrentOrder.ID = sale.ID), again = f.CurrentOrder
        Dim lines = f.grdItems.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, OrderEntry)).ToList()
        ' The form is closed and disposed before the assertions, so a failure leaves no window
        ' open.
        f.Close() : f.Dispose()
        ' Each line gives its good type, its stored place and its appraisal or certificate number.
        ' The certificate line has no place, hence the two spaces in "13  ".
        Assert.That(lines.Select(Function(e) $"{e.GoodData.Type} {e.GetEx("ocencaplace", "")} {e.GetEx("ocencaid", "")}{e.GetEx("spravkaid", "")}"),
                    [Is].EqualTo({$"28 Москва, Тверская 7 {ids(0)}", $"13  {ids(1)}"}))
        ' Each procedure now returns one more than before, so both numbers were taken by the
        ' lines.
        Assert.That({s.QueryValue("exec ocenca_getnewid @p0", Today), s.QueryValue("exec ocenca_spravkanewid @p0", Today)}, [Is].EqualTo({ids(0) + 1, ids(1) + 1}))
        ' Posting this sale raises no exceptions. The next assertion checks that it writes no
        ' stock movement.
        Assert.That(again.GetDefinition.CompleteDocument(again, False).Exceptions, [Is].Empty)
        Assert.That(s.QueryValue("select count(*) from WareIO where wioLink = @p0", again.GUID.ToString), [Is].EqualTo(0))
    End Sub

    ' Экспертное заключение: a line with no expert date stored opens for editing, and OK sets its price.
    <Test>
    Public Sub ExpertReportLineWithoutADateOpensAndTakesItsPrice()
        ' The dialog callback collects its exceptions in errors, so a failure inside it is
        ' reported by the assertion below.
        Dim o As New Order(0, Nothing) With {.Devision = 1}, oe = Line(1, 500), errors As New List(Of Exception)
        Assert.That(o.AddItem(oe), [Is].True, s.LastException?.Message)
        ' The callback sets the window's sum to 700 and presses OK.
        OnDialog(Of frmGoodOcencaExpertiza)(Sub(f)
                                                 Field(Of NumericUpDown)(f, "numSumm").Value = 700
                                                 Field(Of Button)(f, "btnOK").PerformClick()
                                             End Sub, errors)
        ' The good type registered under "27" edits the saved line. Its result must be True.
        Assert.That(CType(soldaro.shop.Program.GoodTypes("27"), Good).EditEntry(oe), [Is].True, String.Join(" | ", errors.Select(Function(e) e.Message)))
        ' The price entered in the window, 700, is stored as the line's discounted price.
        Assert.That(s.QueryValue("select oreDiscountedPrice from OrderEntry where oreID = @p0", oe.ID), [Is].EqualTo(700))
    End Sub

    ' Согласование стоимости of a line over a million opens with its sum, and OK keeps it.
    <Test>
    Public Sub InsuranceBalanceOverAMillionOpensWithItsSum()
        ' The line costs 1,500,000, above the million of the test's subject. shown captures the
        ' sum the window opens with.
        Dim o As New Order(0, Nothing) With {.Devision = 1}, oe = Line(1, 1500000), errors As New List(Of Exception), shown As Decimal
        Assert.That(o.AddItem(oe), [Is].True, s.LastException?.Message)
        ' The callback records the sum shown in numSumm, then presses OK without changing it.
        OnDialog(Of frmGoodInsuranceBalance)(Sub(f)
                                                  shown = Field(Of NumericUpDown)(f, "numSumm").Value
                                                  Field(Of Button)(f, "btnOK").PerformClick()
                                              End Sub, errors)
        Assert.That(New frmGoodInsuranceBalance().Edit(oe), [Is].True, String.Join(" | ", errors.Select(Function(e) e.Message)))
        ' The window showed 1,500,000 and the stored discounted price stayed 1,500,000.
        Assert.That({shown, CDec(s.QueryValue("select oreDiscountedPrice from OrderEntry where oreID = @p0", oe.ID))}, [Is].EqualTo({1500000D, 1500000D}))
    End Sub

    <Test>
    Public Sub GoodsMovementsListItsSaleWithTheRunningBalanceInItsDivisionAndByWarehouse()
        ' A new good keeps this test's balances free of other tests' movements.
        Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Свеча', 200, 0) SELECT @@IDENTITY", "M-" & Now.Ticks)))
        ' The receipt of 5 units is dated a minute earlier, so it comes before the sale in the
        ' movement list.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision, wioDate) values (@p0, 5, 1, @p1)", g.Code, Now.AddMinutes(-1))
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        ' The sale of one unit at 200 is built inline because Line() only uses the shared good.
        Assert.That(sale.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 1, .Price = 200, .SalePrice = 200, .DiscountedPrice = 200, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g}), [Is].True)
        Assert.That(sale.GetDefinition.CompleteDocument(sale, False).Exceptions, [Is].Empty)
        ' all starts as Nothing, so the Finally only disposes the all-warehouse form if it was
        ' found.
        Dim f As New frmWareIO, b As New ctrlBrowserGoods, all As Form = Nothing
        Try
            ' Shows the good's movements in division 1 in the movements form.
            f.ShowMovings(g.Code, 1)
            ' The browser works for division 1 and is limited to this good, so its grid has a
            ' single row.
            b.OverrrideDevision = DevisionModule.Devisions.Item(1)
            b.SetHardCondition("tvCode = " & g.Code) : b.LoadGoods()
            ' Makes that row current so the menu command acts on it.
            Field(Of Xceed.Grid.GridControl)(b, "grdItems").CurrentRow = Field(Of Xceed.Grid.GridControl)(b, "grdItems").DataRows(0)
            ' The menu command opens frmWareIOShops as an MDI child of the primary window, and
            ' Single below requires exactly one.
            Field(Of ToolStripMenuItem)(b, "btnMovingAll").PerformClick()
            all = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIOShops).Single()
            ' rows reads the data rows of a form's grdItems grid.
            Dim rows = Function(w As Form) Field(Of Xceed.Grid.GridControl)(w, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow)
            ' Running balance: 5 after the receipt, which has no order, then 4 after the sale,
            ' which shows its order ID.
            Assert.That(rows(f).Select(Function(r) $"{r.Cells("itmBalance").Value} {r.Cells("ordID").Value}"), [Is].EqualTo({"5 ", $"4 {sale.ID}"}))
            ' The all-warehouse view names its balance column "W" plus the warehouse's ID. The
            ' rows show the receipt's 5 with an empty order cell, then "Реализация" with -1.
            Assert.That(rows(all).Select(Function(r) $"{r.Cells("itmOrder").Value} {r.Cells("W" & New Devision(1).Warehouse).Value}"), [Is].EqualTo({" 5", "Реализация -1"}))
        Finally
            f.Dispose() : b.Dispose() : all?.Dispose()
        End Try
    End Sub

    ' The goods browser's menu names its order lock as the good stands before any submenu opens.
    <Test>
    Public Sub GoodsBrowserMenuOffersToUnlockALockedGoodsOrder()
        ' The good is inserted with tvLocked = 1.
        Dim code = s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType, tvLocked) values (@p0, 'Замок', 0, 1) SELECT @@IDENTITY", "L-" & Now.Ticks)
        Dim b As New ctrlBrowserGoods With {.OverrrideDevision = DevisionModule.Devisions.Item(1)}
        Try
            ' ShowByCondition limits the browser to the locked good.
            b.ShowByCondition("tvCode = " & CInt(code))
            ' Makes the good's row current so the menu is prepared for it.
            Field(Of Xceed.Grid.GridControl)(b, "grdItems").CurrentRow = Field(Of Xceed.Grid.GridControl)(b, "grdItems").DataRows(0)
            ' Invokes the protected OnOpening of the context menu through reflection. The menu's
            ' Opening handlers run without the menu being shown.
            GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Field(Of ContextMenuStrip)(b, "ctxItems"), {New ComponentModel.CancelEventArgs()})
            Assert.That(Field(Of ToolStripMenuItem)(b, "btnLockUnlock").Text, [Is].EqualTo("Разблокировать заказ"))
        Finally
            b.Dispose()
        End Try
    End Sub

    ' The goods browser's Свободно is the division's stock less its reserve; none left, the cell stays empty.
    <Test>
    Public Sub GoodsBrowserShowsTheStockLeftFreeOfReserves()
        ' Two new goods keep the free stock check apart from other tests' stock.
        Dim codes = {s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Свободный', 0) SELECT @@IDENTITY", "F-" & Now.Ticks), s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Занятый', 0) SELECT @@IDENTITY", "Z-" & Now.Ticks)}
        ' Each good gets 5 units in division 1 and a reserve of 2 + 3 × i. The first good reserves
        ' 2 and has 3 free; the second reserves 5 and has 0 free.
        For i = 0 To 1
            s.QueryExecute("insert into WareIO (wioGood, wioDevision, wioCount, wioActive) values (@p0, 1, 5, 1); insert into WareReserve (wresSource, wresDevision, wresGood, wresCount) values (1, 1, @p0, @p1)", codes(i), 2 + 3 * i)
        Next
        Dim b As New ctrlBrowserGoods With {.OverrrideDevision = DevisionModule.Devisions.Item(1)}
        Try
            b.ShowByCondition("tvCode in (" & CInt(codes(0)) & ", " & CInt(codes(1)) & ")")
            ' Row order is Занятый then Свободный. The good with 0 free shows an empty cell and
            ' the other shows 3.
            Assert.That(Field(Of Xceed.Grid.GridControl)(b, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) $"{r.Cells("itmName").Value}:{r.Cells("itmFree").Value}"), [Is].EqualTo({"Занятый:", "Свободный:3"}))
        Finally
            b.Dispose()
            ' Deletes both goods' reserves and movements whether or not the test passed.
            s.QueryExecute("delete from WareReserve where wresGood in (@p0, @p1); delete from WareIO where wioGood in (@p0, @p1)", codes(0), codes(1))
        End Try
    End Sub

    ' The goods browser's stock parameters offer the minimum stock saved for the good.
    <Test>
    Public Sub GoodsBrowserStockParametersOfferTheSavedMinimum()
        ' The good is inserted with a saved minimum stock of 3.
        Dim code = s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType, tvMinEnd) values (@p0, 'Запас', 0, 3) SELECT @@IDENTITY", "E-" & Now.Ticks)
        Dim b As New ctrlBrowserGoods With {.OverrrideDevision = DevisionModule.Devisions.Item(1)}, offered As String = Nothing
        Try
            b.ShowByCondition("tvCode = " & CInt(code))
            Field(Of Xceed.Grid.GridControl)(b, "grdItems").CurrentRow = Field(Of Xceed.Grid.GridControl)(b, "grdItems").DataRows(0)
            ' Catches the next dialog of any form type. It reads the first TextBox among the
            ' form's controls and their direct children, two levels deep, then closes the form.
            OnDialog(Of Form)(Sub(f)
                                  Dim all = Function(c As Control) c.Controls.Cast(Of Control)
                                  offered = all(f).Concat(all(f).SelectMany(all)).OfType(Of TextBox).First().Text
                                  f.Close()
                              End Sub)
            ' Opens the stock parameters for the current row.
            Field(Of ToolStripMenuItem)(b, "btnInvoiceSettings").PerformClick()
            Assert.That(offered, [Is].EqualTo("3"))
        Finally
            b.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub GoodWithoutItsOwnVatRateTakesItsFirmsUntilGivenOne()
        ' A firm with orgNalogMode 1 supplies the VAT rate for goods without their own rate.
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName, orgNalogMode) values ('ООО НДС', 1) SELECT @@IDENTITY"))
        ' The good is inserted without tvNalog, so it has no rate of its own.
        Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Без ставки', 0) SELECT @@IDENTITY", "N-" & Now.Ticks)))
        ' NalogOverride is -1 for such a good, and the rate for this firm today comes out as 20.
        Assert.That({g.NalogOverride, g.GetDefinition.GetNalog(firm, Today, 0, g.Code)}, [Is].EqualTo({-1, 20}))
        s.QueryExecute("update Goods set tvNalog = 10 where tvCode = @p0", g.Code)
        ' g is not reloaded after the update, yet the rate comes out as 10. GetNalog therefore
        ' takes the rate from the row found by the good's code.
        Assert.That(g.GetDefinition.GetNalog(firm, Today, 0, g.Code), [Is].EqualTo(10))
    End Sub

    <Test>
    Public Sub ReservedSaleHoldsItsGoodsFromOtherSalesUntilRemoved()
        ' Adds 10 units, enough for both sales.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 10, 1)", good.Code)
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1)}
        o.AddItem(Line(4, 100))
        Dim other As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1)}
        other.AddItem(Line(1, 100))
        ' Runs shop_OrderReserve for an order and reads its first row as a pair. The first value
        ' is the quantity reserved by that order, the second the quantity reserved by others. The
        ' reader is closed before the pair is returned.
        Dim held = Function(ord As Order)
                       Dim r = s.ExecuteReader("exec dbo.shop_OrderReserve " & ord.ID, False, Nothing)
                       r.Read()
                       Dim v = {CDbl(r("tvCurrentReserved")), CDbl(r("tvReserved"))}
                       r.Close()
                       Return v
                   End Function
        ' Reserves the first sale with mode 1. The order is then reloaded so that IsReserved and
        ' reservemode show it.
        s.Execute("exec dbo.shop_OrderReserveCreate " & o.ID & ", 1", False, Nothing)
        o.QuickReload()
        Assert.That({o.IsReserved, o.GetEx("reservemode") = "1"}, [Is].EqualTo({True, True}))
        ' The 4 units are held by the reserved sale, {4, 0}, and count against the other sale, {0,
        ' 4}.
        Assert.That({held(o), held(other)}, [Is].EqualTo({New Double() {4, 0}, New Double() {0, 4}}))
        ' Аннулировать in Резервы frees the goods for the other sale, though the sale stays reserved.
        s.QueryExecute("update WareReserve set wresClosed = now() where wresLink = @p0", o.GUID.ToString)
        ' Once the reserve rows are closed, the other sale sees nothing held, even though the
        ' first sale is still marked reserved.
        Assert.That(held(other)(1), [Is].EqualTo(0))
        ' Removing the reserve clears the sale's reserved flag and frees the goods.
        s.Execute("exec dbo.shop_OrderReserveRemove " & o.ID, False, Nothing)
        o.QuickReload()
        Assert.That(o.IsReserved OrElse held(other)(1) <> 0, [Is].False)
    End Sub

    <Test>
    Public Sub IncludedSaleAddsToItsDestination()
        ' Both sales share one contract.
        Dim cont = NewContract(1)
        Dim dest As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        dest.AddItem(Line(3, 100))
        Dim inc As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        inc.AddItem(Line(1, 70))
        ' Includes the sale of 70 into the one of 300 through IncludeTo.
        Assert.That(inc.IncludeTo(dest.ID, False), [Is].True)
        dest.QuickReload()
        ' The included sale is marked included, and the destination's IncludedSumm becomes 70.
        Assert.That(inc.IsIncluded AndAlso dest.IncludedSumm = 70, [Is].True)
    End Sub

    ' Включить в... (frmOrder): a posted sale on a contract with an internal balance is offered the contract's open sales with room for it and goes into the one picked.
    <Test>
    Public Sub PostedSaleIsIncludedIntoTheOpenSalePickedFromThoseWithRoomForIt()
        ' A contract of contType 4 for client 1, as in the next test.
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Поставка', 4, 1, now()) SELECT @@IDENTITY"))
        ' Two open sales inserted directly with sums 50 and 300. Only the second is large enough
        ' to take a sale of 70.
        Dim dest = {50, 300}.Select(Function(v) CInt(s.QueryValue("insert into Orders (ordContract, ordDevision, ordSumm) values (@p0, 1, @p1) SELECT @@IDENTITY", cont, v))).ToArray()
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        Assert.That(sale.AddItem(Line(1, 70)), [Is].True)
        ' Marks the sale posted by setting ordCompleted directly.
        s.QueryExecute("update Orders set ordCompleted = now() where ordID = @p0", sale.ID)
        Dim offered As New List(Of Integer)
        ' The callback records the order ID of each offered row, selects the first row and presses
        ' Include.
        OnDialog(Of frmAutoAcceptVariants)(Sub(w)
                                               Dim g = Field(Of Xceed.Grid.GridControl)(w, "grdItems")
                                               offered.AddRange(g.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, AutoAcceptVariant).OrderID))
                                               g.SelectedRows.Add(g.DataRows(0))
                                               Field(Of Button)(w, "btnInclude").PerformClick()
                                           End Sub)
        Call New Order(sale.ID, Nothing).OpenMe()
        Dim f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmOrder).Single(Function(x) x.CurrentOrder.ID = sale.ID)
        ' Calls the private btnIncludeTo_Click of the sale's window through reflection, as
        ' Включить в... does.
        f.GetType.GetMethod("btnIncludeTo_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
        f.Close() : f.Dispose()
        ' Only the sale of 300 is offered. The one of 50 is smaller than the sale's 70.
        Assert.That(offered, [Is].EqualTo({dest(1)}))
        ' Concatenates the destination's included sum with the sale's ordIncluded. "70:" plus the
        ' destination's ID shows both sides of the link.
        Assert.That(s.QueryValue("select concat(ordIncludedSumm, ':', (select ordIncluded from Orders where ordID = @p1)) from Orders where ordID = @p0", dest(1), sale.ID), [Is].EqualTo($"70:{dest(1)}"))
    End Sub

    <Test>
    Public Sub SaleIncludedIntoAnotherSaleIsOfferedUntickedForReinclusion()
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Поставка', 4, 1, now()) SELECT @@IDENTITY"))
        ' An open sale of 100 on the same contract serves as the sale's current destination.
        Dim other = CInt(s.QueryValue("insert into Orders (ordContract, ordDevision, ordSumm) values (@p0, 1, 100) SELECT @@IDENTITY", cont))
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        Assert.That(sale.AddItem(Line(1, 70)), [Is].True)
        ' Marks the sale posted and already included into that other sale.
        s.QueryExecute("update Orders set ordCompleted = now(), ordIncluded = @p1 where ordID = @p0", sale.ID, other)
        Dim dest As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        ' The destination sale is saved, so ReInclude works on a stored order.
        Assert.That(dest.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim ticked As Object = Nothing, errors As New List(Of Exception)
        ' The callback reads the check cell of the row whose Tag is the sale's ID. Single fails
        ' unless the sale is listed exactly once. The window is then closed.
        OnDialog(Of frmReincludeOrders)(Sub(w)
                                            ticked = Field(Of Xceed.Grid.GridControl)(w, "grdOrders").DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = sale.ID).Cells("itmCheck").Value
                                            w.Close()
                                        End Sub, errors)
        Using f As New frmReincludeOrders
            ' The Using block disposes the window after ReInclude returns.
            f.ReInclude(dest)
        End Using
        Assert.That(ticked, [Is].EqualTo(False), String.Join(" | ", errors.Select(Function(e) e.Message)))
    End Sub

    <Test>
    Public Sub CashReceiptOrderSavesOpen()
        ' A cash document of Type 1 for 150, saved with the extra value pkocont set to "0".
        Dim co As New CashOutputs With {.Type = 1, .Summ = 150, .Comment = "ПКО"}
        co.SetEx("pkocont", "0")
        Assert.That(co.Save(), [Is].True)
        Dim co2 As New CashOutputs(co.ID, Nothing)
        ' Reloaded by ID, it keeps its sum and extra value and is not completed.
        Assert.That(co2.Summ = 150 AndAlso co2.GetEx("pkocont") = "0" AndAlso Not co2.IsCompleted, [Is].True)
    End Sub

    <Test>
    Public Sub BonusSchemeHoldsOnlyForTheSaleDivisionInItsPeriod()
        ' A bonus scheme valid from yesterday to tomorrow, limited to remoteDev.
        Dim cs = CInt(s.QueryValue("insert into CardSettings (casTitle, casBegin, casEnds, casDevision) values ('Бонус', @p0, @p1, @p2) SELECT @@IDENTITY", Today.AddDays(-1), Today.AddDays(1), remoteDev))
        ' The scheme's goods rule applies to contract type 0 and good type 0 with a value of 5.
        s.QueryExecute("insert into CardSettingsGoods (casgSettings, casgContractType, casgGoodType, casgValue) values (@p0, 0, 0, 5)", cs)
        ' bonus saves a new sale in remoteDev on a fresh contract and asks BonusHelper whether the
        ' scheme applies.
        Dim bonus = Function()
                        Dim o As New Order(0, Nothing) With {.Devision = remoteDev, .Contract = NewContract(1)}
                        o.Save()
                        Return New BonusHelper(o).HaveBonuses
                    End Function
        Dim r As New List(Of Boolean) From {bonus()}
        ' Second case: casDevision becomes 0 and casWarehouse -1, and the expected result is
        ' False.
        s.QueryExecute("update CardSettings set casDevision = 0, casWarehouse = -1 where casID = @p0", cs)
        r.Add(bonus())
        ' Third case: the division is back, but the scheme ended yesterday, and the expected
        ' result is False.
        s.QueryExecute("update CardSettings set casDevision = @p0, casEnds = @p1 where casID = @p2", remoteDev, Today.AddDays(-1), cs)
        r.Add(bonus())
        ' Only the first case, in its division and period, gives a bonus.
        Assert.That(r, [Is].EqualTo({True, False, False}))
    End Sub

    <Test>
    Public Sub BonusCardInASaleCountsPointsInForceAndSpentInOpenSales()
        ' The card number is one above the highest existing number, or 800001 if Cards is empty,
        ' so it never clashes with an existing card.
        Dim card = CInt(s.QueryValue("insert into Cards (cardNumber) select isnull(max(cardNumber), 800000) + 1 from Cards SELECT @@IDENTITY"))
        ' Three card movements: 100 active since yesterday, 50 activated in five days, and 30
        ' marked inactive.
        s.QueryExecute("insert into CardsIO (cardioCard, cardioSum, cardioActivate, cardioActive) values (@p0, 100, @p1, 1), (@p0, 50, @p2, 1), (@p0, 30, @p1, 0)", card, Today.AddDays(-1), Today.AddDays(5))
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Card = card}
        o.Save()
        ' Two discounts on the open sale: 20 of type 2 and 40 of type 1.
        s.QueryExecute("insert into OrderDiscounts (ordisOrder, ordisType, ordisSum) values (@p0, 2, 20), (@p0, 1, 40)", o.ID)
        Dim r = s.ExecuteReader(String.Format("exec dbo.card_GetStat {0}, {1}", card, 1), False, Nothing)
        ' full = 150, the two active movements without the inactive 30. current = 100, only the
        ' movement already in force. used = 20, only the type 2 discount.
        Assert.That(r.Read() AndAlso r("full") = 150 AndAlso r("current") = 100 AndAlso r("used") = 20, [Is].True)
        r.Close()
    End Sub

    <Test>
    Public Sub SeededPrivateClientCardShowsItsNamePartsAndPhone()
        ' The callback reads the four name and phone fields, then closes the window.
        Dim shown As String() = Nothing
        OnDialog(Of frmClientFL)(Sub(f)
                                     shown = {"txtLastName", "txtFirstName", "txtSecondName", "txtTel"}.Select(Function(n) Field(Of Control)(f, n).Text).ToArray()
                                     f.Close()
                                 End Sub)
        ' The seeded card 100001 leads to its client, whose card is opened through Edit.
        Call New Client(CInt(s.QueryValue("select cardClient from Cards where cardNumber = 100001"))).Edit()
        Assert.That(shown, [Is].EqualTo({"Иванов", "Иван", "Иванович", "9160000101"}))
    End Sub

    <Test>
    Public Sub ClientIsFoundByPhoneAndShowsItsBalanceBeforeAndAfterOpenSales()
        ' The phone is "7" plus the last 10 digits of Now.Ticks, so each run saves a distinct
        ' number.
        Dim cl As New Client(0) With {.Type = New ClientTypeFL().ID, .Name = "Иванов " & Now.Ticks, .FullName = "Иванов Иван", .Phone = "7" & Right(Now.Ticks.ToString, 10)}
        Assert.That(cl.Save(), [Is].True, s.LastException?.Message)
        Assert.That(New Client(cl.ID).Name, [Is].EqualTo(cl.Name))
        ' card_checknumber is given the phone without its leading "7" and must return the new
        ' client's ID.
        Assert.That(s.ExecuteScalar(String.Format("exec dbo.card_checknumber '{0}', 0", Mid(cl.Phone, 2)), False, Nothing), [Is].EqualTo(cl.ID))
        Dim cont = NewContract(cl.ID)
        ' Reads the client's balance, taken as 0 when NULL, and contOrders from client_Journal,
        ' closing the reader before returning.
        Dim balance = Function()
                          Dim r = s.QueryReader("select isnull(balSumm, 0) b, contOrders o from client_Journal where clID = @p0", cl.ID)
                          r.Read()
                          Dim v = {CDbl(r("b")), CDbl(r("o"))}
                          r.Close()
                          Return v
                      End Function
        ' Read before the payment and the sale, so that only their effect is compared.
        Dim before = balance()
        ' A payment of 500 into the contract.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioIsInput) values (@p0, 500, 1)", cont)
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = cont}
        o.AddItem(Line(2, 100))
        Dim after = balance()
        ' The balance grows by 500, and contOrders by 300.
        Assert.That({after(0) - before(0), after(1) - before(1)}, [Is].EqualTo({500, 300}))
    End Sub

    <Test>
    Public Sub PostedLineFromAnotherDivisionQueuesForPickupAtTheSaleDivision()
        ' Stock for the shared good in the remote division.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, @p1)", good.Code, remoteDev)
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        ' The line's division is remoteDev while the sale belongs to division 1.
        o.AddItem(Line(2, 100, remoteDev))
        Dim res = o.GetDefinition.CompleteDocument(o, False)
        Assert.That(res.Exceptions, [Is].Empty)
        ' Selects the queue rows with destination division 1, remStatus 0 and this sale.
        Dim r = s.QueryReader("select srcDevName, srcWhName, remCount, ordCompleted from shop_OrderRemoteSalesQueue where destID = 1 and remStatus = 0 and ordID = @p0", o.ID)
        ' The source names are those of the division and warehouse inserted in LogOn. The count is
        ' the line's 2, and ordCompleted is set.
        Assert.That(r.Read() AndAlso r("srcDevName") = "Склад-магазин" AndAlso r("srcWhName") = "Склад В" AndAlso r("remCount") = 2 AndAlso Not IsDBNull(r("ordCompleted")), [Is].True)
        r.Close()
        ' The remote division keeps 5 inserted less 2 posted, which is 3.
        Assert.That(s.QueryValue("select sum(wioCount) from WareIO where wioGood = @p0 and wioDevision = @p1", good.Code, remoteDev), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub PickupResetByAnotherUserIsNotRecordedAsHandedOver()
        ' A good of its own gives this test one remote unit that no other test moves.
        Dim own = New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Щетка', 100, 0) SELECT @@IDENTITY", "W-" & Now.Ticks)))
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 1, @p1)", own.Code, remoteDev)
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract(1), .Type = 0}
        ' Switches the default line to the own good and to the remote division.
        Dim ln = Line(1, 100, remoteDev) : ln.Code = own.Code : ln.GoodData = own
        o.AddItem(ln)
        Assert.That(o.GetDefinition.CompleteDocument(o, False).Exceptions, [Is].Empty)
        ' Sets the status of the queue rows linked to the sale's lines. It runs twice below with
        ' different statuses.
        Dim queued = "update OrdersRemoteQueue set remStatus = @p1 where remLink in (select oreID from OrderEntry where oreOrder = @p0)"
        ' Status 1, so the rows are listed when the window shows ready items.
        s.QueryExecute(queued, o.ID, 1)
        Dim f As New frmRemoteSales With {.Order = o.ID, .MdiParent = soldaro.pos.Program.PrimaryWindow}
        ' The parent window is shown before the MDI child.
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        Try
            Field(Of RadioButton)(f, "rbtReady").Checked = True
            Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdItems")
            ' Selects the queued row while its status is still 1.
            g.SelectedRows.Add(g.DataRows(0))
            ' Resets the status to 0 behind the open window, as another user would.
            s.QueryExecute(queued, o.ID, 0)
            ' Calls the private btnOuted_Click through reflection on the row that is no longer
            ' ready.
            f.GetType.GetMethod("btnOuted_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
        Finally
            f.Close()
        End Try
        ' No History row of type 12 is written for the sale.
        Assert.That(s.QueryValue("select count(*) from History join Orders on histLink = ordGUID where ordID = @p0 and histType = 12", o.ID), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ExpressServiceTicketIsPaidToItsPartnerOnce()
        Dim partner = CInt(s.QueryValue("insert into QuickServicePartners (qspTitle) values (@p0) SELECT @@IDENTITY", "Шиномонтаж"))
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        o.AddItem(Line(2, 100))
        ' The express service ticket is tied to the sale and its partner, with PIN 1234.
        Dim qs As New QuickServices(0, Nothing) With {.Order = o.ID, .Devision = 1, .PIN = 1234, .Partner = partner}
        ' GetFromOrder finds the ticket again by the sale's ID.
        Assert.That(qs.Save() AndAlso QuickServices.GetFromOrder(o.ID).PIN = 1234, [Is].True)
        Dim p As New QuickServicePays(0, Nothing) With {.Partner = partner, .Devision = 1, .Contract = NewContract(1), .Comment = ""}
        Assert.That(p.Save(), [Is].True, s.LastException?.Message)
        ' add runs quickservice_AddQStoPay with the payment and ticket IDs, both concatenated into
        ' the statement.
        Dim add = Function() s.ExecuteScalar(String.Format("exec dbo.quickservice_AddQStoPay {0}, {1}", p.ID, qs.ID), False, Nothing)
        ' The first add returns a positive value.
        Assert.That(CInt(add()), [Is].GreaterThan(0))
        ' The second add of the same ticket leaves an exception on the session.
        add()
        Assert.That(s.LastException, [Is].Not.Null)
        ' The journal shows the partner's title and the sale's 2 × 100 = 200.
        Assert.That(s.QueryValue("select concat(qspTitle, ' ', qspeSum) from quickservice_PaysJoarnal where qspyID = @p0", p.ID), [Is].EqualTo("Шиномонтаж 200"))
        ' The two calls run in array order: Accept sets Accepted, then UnAccept clears it back to
        ' Nothing.
        Assert.That({p.Accept(False) AndAlso p.Accepted <> Nothing, p.UnAccept(False) AndAlso p.Accepted = Nothing}, [Is].EqualTo({True, True}))
    End Sub

    <Test>
    Public Sub SaleDocumentsNumberPerYearOfTheirScopeAndSumTheirSales()
        ' A scope 1000 above the highest one in use, so no existing documents share it.
        Dim scope = CInt(s.QueryValue("select isnull(max(oddScope), 0) + 1000 from OrderDocuments"))
        ' Number 7 dated last year and number 3 dated today in that scope.
        s.QueryExecute("insert into OrderDocuments (oddScope, oddNumber, oddDate) values (@p0, 7, @p1), (@p0, 3, @p2)", scope, New Date(Today.Year - 1, 3, 1), Today)
        ' next_ asks shop_doc_getnumber for the next number in the scope today, with numscope
        ' passed as @p2.
        Dim next_ = Function(numscope As Integer) CInt(s.QueryValue("select dbo.shop_doc_getnumber(@p0, 0, @p1, @p2, '')", scope, Today, numscope))
        ' numscope 1 gives 4, one above this year's 3. numscope 0 gives 8, one above the 7 from
        ' last year.
        Assert.That({next_(1), next_(0)}, [Is].EqualTo({4, 8}))
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        ' The line of 2 × 60 makes 120, with Nalog set to 20.
        Dim l = Line(2, 60)
        l.Nalog = 20
        o.AddItem(l)
        ' max(oddID) picks the later of the two inserted documents.
        Dim doc = CInt(s.QueryValue("select max(oddID) from OrderDocuments where oddScope = @p0", scope))
        s.QueryExecute("insert into OrderDocumentLinks (odlDocument, odlOrder) values (@p0, @p1)", doc, o.ID)
        Dim d As New OrderDocument(doc)
        ' The document's sum is the linked sale's 120 and its tax sum is 20.
        Assert.That({d.GetSum, d.GetNalogSum}, [Is].EqualTo({120, 20}))
    End Sub

    ' Главный журнал → Товарный чек → Печать... (the print dialog, OK): there is no printer here, the print goes to the report printer's file.
    <Test>
    Public Sub PrintedReceiptLeavesItsReportWithTheReportPrinter()
        ' A temporary folder of its own, named with a new GUID.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-reports-" & Guid.NewGuid().ToString("N"))
        ' The report printer takes its folder from REPORT_PRINTER_DIR, so the variable is set
        ' before printing.
        Environment.SetEnvironmentVariable("REPORT_PRINTER_DIR", dir)
        Try
            ' A document of type 4 dated today on a fresh contract.
            Dim d As New OrderDocument(New Contract(NewContract(1), Nothing)) With {.Type = 4, .Date = Today}
            Assert.That(d.Save(Nothing), [Is].True, s.LastException?.Message)
            ' The print dialog is accepted through its AcceptButton.
            OnDialog(Of Form)(Sub(w) w.AcceptButton.PerformClick())
            ' Single picks the document type with ID 4.
            soldaro.shop.Program.DocumentTypes.Cast(Of DocumentType).Single(Function(t) t.ID = 4).Print(New OrderDocument(d.ID), 1, True)
            ' GetFiles must find exactly one file. It holds the report's name and, on the next
            ' line, the document's ID.
            Assert.That(IO.File.ReadAllText(IO.Directory.GetFiles(dir).Single()), Does.Contain("repDocumentCheck" & vbCrLf & "docid: " & d.ID))
        Finally
            ' Clears the variable and deletes the folder with its files whether or not the test
            ' passed.
            Environment.SetEnvironmentVariable("REPORT_PRINTER_DIR", Nothing)
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
    End Sub

    ' A УПД made from a sale's Документы (frmOrder: Save, then AddLink) is linked to that sale.
    <Test>
    Public Sub DocumentMadeFromASaleIsLinkedToThatSale()
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        o.AddItem(Line(1, 830))
        Dim d As New OrderDocument(New Contract(NewContract(1), Nothing)) With {.Type = 6, .Date = Today}
        ' AddLink links the sale only after Save has given the document an ID, and AndAlso skips
        ' it if Save fails.
        Assert.That(d.Save(Nothing) AndAlso d.AddLink(o), [Is].True, s.LastException?.Message)
        ' The reloaded document sums its one linked sale of 830.
        Assert.That(New OrderDocument(d.ID).GetSum, [Is].EqualTo(830))
    End Sub

    ' Удалить of a sale's only document takes its link along, so Аннулировать finds the sale without documents.
    <Test>
    Public Sub DeletedDocumentLeavesItsSaleWithoutDocuments()
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        o.AddItem(Line(1, 830))
        Dim d As New OrderDocument(New Contract(NewContract(1), Nothing)) With {.Type = 6, .Date = Today}
        ' Both steps run as in the previous test, leaving the sale linked to one document.
        Assert.That(d.Save(Nothing) AndAlso d.AddLink(o), [Is].True, s.LastException?.Message)
        ' The delete only removes documents whose oddOutputed is NULL.
        s.Execute("delete from [dbo].[OrderDocuments] where [oddID] in (" & d.ID & ") and [oddOutputed] is NULL", False, Nothing) ' as Удалить sends it
        ' No link to the sale is left after the document is deleted.
        Assert.That(s.QueryValue("select count(*) from OrderDocumentLinks where odlOrder = @p0", o.ID), [Is].EqualTo(0))
    End Sub

    ' Контрагенты → Создать → Физическое лицо: a number typed after a registered client's number (its profile still
    ' lacking the name) registers the new number's person as a client of their own; the registered one stays as it was.
    <Test>
    Public Sub PrivateClientWizardRegistersANewNumberApartFromTheClientLookedUpBefore()
        ' Flags for the private members of the wizard reached through reflection.
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' Both numbers end in the same seven digits from Now.Ticks and differ only in their 916
        ' and 917 prefixes.
        Dim known = "916" & (Now.Ticks Mod 10000000L).ToString("D7"), fresh = "917" & (Now.Ticks Mod 10000000L).ToString("D7")
        Dim registered As New Client(0) With {.Type = New ClientTypeFL().ID, .Name = "Прежний клиент", .FullName = "Прежний клиент", .Phone = known}
        ' The client registered under the first number, which the wizard will look up first.
        Assert.That(registered.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception)
        ' The callback drives the wizard. It validates the phone page with the known number and
        ' then with the fresh one, fills the profile, and validates the profile page.
        OnDialog(Of frmClientCreateFL)(Sub(f)
                                           ' forward calls a private PageValidating handler with a
                                           ' Forward event, as pressing Next would.
                                           Dim forward = Sub(handler As String) f.GetType.GetMethod(handler, bf).Invoke(f, {Nothing, New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Forward)})
                                           For Each number In {known, fresh}
                                               Field(Of Control)(f, "txtPhone").Text = number
                                               forward("WipPhone_PageValidating")
                                           Next
                                           For Each t In {({"txtLastName", "Новиков"}), ({"txtFirstName", "Николай"}), ({"txtSecondName", "Петрович"})}
                                               Field(Of Control)(f, t(0)).Text = t(1)
                                           Next
                                           Field(Of RadioButton)(f, "rbtM").Checked = True
                                           Field(Of DateTimePicker)(f, "calBirth").Value = New Date(1985, 5, 15)
                                           ' The address is put straight into the private
                                           ' c_address field. Then pic1 is called with the address
                                           ' picture box.
                                           f.GetType.GetField("c_address", bf).SetValue(f, New lordetra.kladrapi.FiasAddress With {.City = "г. Москва", .Street = "ул. Тверская", .House = "д. 7"})
                                           f.GetType.GetMethod("pic1", bf).Invoke(f, {Field(Of PictureBox)(f, "picAddress")})
                                           forward("WipAnketa_PageValidating")
                                           ' Waits for the SMS worker of the phone check, pumping
                                           ' messages with DoEvents while it is busy, before
                                           ' closing the window.
                                           Dim sms = Field(Of ComponentModel.BackgroundWorker)(Field(Of Object)(f, "PhoneCheck1"), "wrkSendSms")
                                           While sms.IsBusy
                                               Application.DoEvents()
                                           End While
                                           f.Close()
                                       End Sub, errors)
        Using f As New frmClientCreateFL
            ' CreateClient opens the wizard for a new client of Type 1.
            f.CreateClient(New Client(0, Nothing) With {.Type = 1})
        End Using
        Assert.That(errors, [Is].Empty)
        ' The registered client keeps its name and number.
        Assert.That(s.QueryValue("select concat(clName, '|', clPhone) from Clients where clID = @p0", registered.ID), [Is].EqualTo("Прежний клиент|" & known))
        ' The fresh number belongs to a client named from the three name fields.
        Assert.That(s.QueryValue("select clName from Clients where clPhone = @p0", fresh), [Is].EqualTo("Новиков Николай Петрович"))
    End Sub

    <Test>
    Public Sub ContractContactsTabListsAddedAndEditedContactsUntilDropped()
        Dim cont As New Contract(NewContract(1), Nothing)
        ' A new contact on a fresh contract.
        Dim cc As New ContractContacts(0) With {.Contract = cont.ID, .FIO = "Сидоров Иван", .Phone = "4951234567"}
        Assert.That(cc.Save(), [Is].True, s.LastException?.Message)
        cc.Dolgn = "Бухгалтер"
        ' Setting Dolgn marks the saved contact as changed.
        Assert.That(cc.Changed, [Is].True)
        ' The second save stores the new position, and a reload by ID reads it back.
        Assert.That(cc.Save() AndAlso New ContractContacts(cc.ID).Dolgn = "Бухгалтер", [Is].True)
        Using tab As New ClientContacts
            ' The tab's only DataGridView, taken before the tab is given the contract.
            Dim grid = tab.Controls.OfType(Of DataGridView).Single()
            tab.SetContract(cont)
            ' One row showing the contact's name and position.
            Assert.That(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "/" & CStr(r.Cells(1).Value)), [Is].EqualTo({"Сидоров Иван/Бухгалтер"}))
            ' A contact made inactive is not listed once the tab reloads the contract.
            cc.Active = False
            cc.Save()
            tab.SetContract(cont)
            Assert.That(grid.Rows.Count, [Is].EqualTo(0))
        End Using
    End Sub

    ' A contact's creation date and author are stored as given.
    <Test>
    Public Sub ContractContactKeepsItsCreationDateAndAuthor()
        ' Created and Author are set before the first save.
        Dim cc As New ContractContacts(0) With {.Contract = NewContract(1), .FIO = "Автор", .Created = #3/2/2026 10:30:00 AM#, .Author = "buh"}
        Assert.That(cc.Save(), [Is].True, s.LastException?.Message)
        Dim cc2 As New ContractContacts(cc.ID)
        ' Both values are compared as Object arrays, so the date and the author must both match
        ' the values set above.
        Assert.That(New Object() {cc2.Created, cc2.Author}, [Is].EqualTo(New Object() {#3/2/2026 10:30:00 AM#, "buh"}))
    End Sub

    ' Договор → Документы: the saved bans on shipping goods and works stay set when the contract is saved again.
    <Test>
    Public Sub ContractsShippingBansStayWhenItIsSavedAgain()
        Dim cont As New Contract(NewContract(1), Nothing)
        ' Both bans are stored as extra values on the contract.
        cont.SetEx("lockgoods", "True") : cont.SetEx("lockworks", "True")
        Assert.That(cont.Save(), [Is].True, s.LastException?.Message)
        Using mode As New ctrlDocumentsMode
            ' The documents mode control loads the contract before it is saved again.
            mode.SetContract(cont)
            Assert.That(cont.Save(), [Is].True, s.LastException?.Message)
        End Using
        ' Both bans still read "True" from freshly loaded copies of the contract.
        Assert.That({New Contract(cont.ID, Nothing).GetEx("lockgoods"), New Contract(cont.ID, Nothing).GetEx("lockworks")}, [Is].EqualTo({"True", "True"}))
    End Sub

    ' Договор → Документы of a signed contract with documents switched off: without the right to edit signed contracts,
    ' "Разрешить не официальные" is locked with the other flags.
    <Test>
    Public Sub SignedContractsUnofficialDocumentsFlagIsLockedWithoutTheRight()
        Dim cont As New Contract(NewContract(1), Nothing)
        ' Documents are switched off for the contract.
        cont.SetEx("nodocuments", "True")
        ' The cont_editsigned node in the current security group's data definition. Setting its
        ' InnerText changes the right for the whole session.
        Dim right = soldaro.pos.Rights.CurrentSecurityGroup.Definition("data")("cont_editsigned")
        right.InnerText = "False"
        Try
            Using mode As New ctrlDocumentsMode
                mode.SetContract(cont)
                Assert.That({Field(Of CheckBox)(mode, "chkLockDocs").Enabled, Field(Of CheckBox)(mode, "chkOnlyUnofficial").Enabled}, [Is].EqualTo({False, False}))
            End Using
        Finally
            ' Gives the right back to the administrator even if the assertion fails.
            right.InnerText = "True"
        End Try
    End Sub

    ' Реализация → Резервирование: a line of goods with no free stock anywhere blocks the reserve.
    <Test>
    Public Sub ReserveIsBlockedForALineWithNoFreeStock()
        ' A new good with no stock anywhere.
        Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Свеча', 200, 100, 0) SELECT @@IDENTITY", "R-" & Now.Ticks)))
        ' The sale gets a newly inserted client.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Client = CInt(s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Иванов', 0, now()) SELECT @@IDENTITY"))}
        Assert.That(o.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 2, .Price = 200, .SalePrice = 200, .DiscountedPrice = 200, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g}), [Is].True, s.LastException?.Message)
        Dim enabled As Object = Nothing, errors As New List(Of Exception)
        ' The callback reads whether the reserve button is enabled, then closes the window.
        OnDialog(Of frmOrderReserve)(Sub(f)
                                         enabled = Field(Of Button)(f, "btnReserve").Enabled
                                         f.Close()
                                     End Sub, errors)
        Call New frmOrderReserve().DoReserve(o)
        Assert.That(enabled, [Is].False, String.Join(" | ", errors.Select(Function(e) e.Message)))
    End Sub

    ' Документы of a saved car sale whose car line is discounted offer the car contract with recycling.
    <Test>
    Public Sub DiscountedCarSaleOffersTheContractWithRecycling()
        ' A good of type 4 with sale and low prices of 0.
        Dim car As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Автомобиль', 0, 0, 4) SELECT @@IDENTITY", "U-" & Now.Ticks)))
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        ' The line is discounted from 900000 to 850000.
        Assert.That(o.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = car.Code, .Name = car.Name, .Count = 1, .Price = 900000, .SalePrice = 900000, .DiscountedPrice = 850000, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = car}), [Is].True, s.LastException?.Message)
        ' The document type registered under "20" can be created for this sale.
        Assert.That(CType(soldaro.shop.Program.DocumentTypes("20"), DocumentType).CanCreate(o, Nothing), [Is].True)
    End Sub

    <Test>
    Public Sub FirmAccountCardListsItsDivisionsAndDropsOne()
        ' An account number of 20 digits: a fixed prefix and 10 digits from Now.Ticks.
        Dim rs As New OrganisationRS(0, Nothing) With {.Name = "Основной", .Number = "4070281055" & (Now.Ticks Mod 10000000000L).ToString("0000000000"), .BIK = "044525225"}
        Assert.That(rs.Save(Nothing), [Is].True, s.LastException?.Message)
        ' Links the account to division 1 directly.
        s.QueryExecute("insert into OrganisationRSLink (orslRS, orslDev) values (@p0, 1)", rs.ID)
        Dim shown As String() = Nothing, errors As New List(Of Exception)
        ' The callback records each link as "warehouse/division", selects the first link, deletes
        ' it and closes the window.
        OnDialog(Of frmRS)(Sub(f)
                               Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdLinks")
                               shown = g.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmDev").Value) & "/" & CStr(r.Cells("itmOtd").Value)).ToArray()
                               g.SelectedRows.Add(g.DataRows(0))
                               Field(Of ToolStripButton)(f, "btnDelete").PerformClick()
                               f.Close()
                           End Sub, errors)
        Using f As New frmRS
            f.EditRS(rs)
        End Using
        ' The one link shown is the seeded main warehouse with its main division.
        Assert.That(shown, [Is].EqualTo({"Основной склад/Основное подразделение"}), String.Join(" | ", errors.Select(Function(e) e.ToString)))
        ' Deleting the link in the window removed it from the database.
        Assert.That(s.QueryValue("select count(*) from org_RSLinks where orslRS = @p0", rs.ID), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub FirmAccountWithoutANameIsMarkedAndNotSaved()
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName) values ('ООО Без счета') SELECT @@IDENTITY"))
        Dim mark As String = Nothing, errors As New List(Of Exception)
        ' The callback presses OK with the account's name empty and reads the error shown on
        ' txtName.
        OnDialog(Of frmRS)(Sub(f)
                               Field(Of Button)(f, "btnOK").PerformClick()
                               mark = Field(Of ErrorProvider)(f, "errProv").GetError(Field(Of TextBox)(f, "txtName"))
                               f.Close()
                           End Sub, errors)
        Using f As New frmRS
            ' EditRS returns False when the account is not saved.
            Assert.That(f.EditRS(New OrganisationRS(0, Nothing) With {.Firm = firm}), [Is].False)
        End Using
        Assert.That(mark, [Is].EqualTo("Не указано наименование расчетного счета"), String.Join(" | ", errors.Select(Function(e) e.Message)))
        ' No account was written for the firm.
        Assert.That(s.QueryValue("select count(*) from OrganisationRS where rsOrg = @p0", firm), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub DivisionCardOffersOnlyActiveWebForms()
        ' An active web form saved through its class.
        Dim wf As New soldaro.pos.WebForms(0) With {.Name = "Анкета " & Now.Ticks, .URL = "http://127.0.0.1/anketa"}
        Assert.That(wf.Save(), [Is].True, s.LastException?.Message)
        ' An inactive web form inserted directly with frmActive = 0.
        s.QueryExecute("insert into WebForms (frmName, frmURL, frmActive) values (@p0, '', 0)", "Старая " & Now.Ticks)
        Dim offered As String() = Nothing
        OnDialog(Of frmDevision)(Sub(f)
                                     ' Skip(1) leaves out the combo's first item.
                                     offered = Field(Of ComboBox)(f, "cmbWebForm").Items.Cast(Of Object).Skip(1).Select(Function(i) i.ToString).ToArray()
                                     f.Close()
                                 End Sub)
        Using f As New frmDevision
            f.EditDevision(New Devision(0))
        End Using
        ' The active form is offered and none of the inactive ones is.
        Assert.That(offered, Does.Contain(wf.Name).And.None.StartsWith("Старая"))
    End Sub

    <Test>
    Public Sub ExistingFirmSavesAgainFromItsCard()
        Dim id = CInt(s.QueryValue("insert into Organisations (orgName) values (@p0) SELECT @@IDENTITY", "ООО Повтор"))
        Dim errors As New List(Of Exception)
        OnDialog(Of frmFirm)(Sub(f)
                                 ' The callback sets the prefix and presses OK.
                                 Field(Of TextBox)(f, "txtPrefix").Text = "ПВ"
                                 Field(Of Button)(f, "btnOK").PerformClick()
                             End Sub, errors)
        Using f As New frmFirm
            ' Edit of the existing firm returns True.
            Assert.That(f.Edit(New Organisation(id)), [Is].True, String.Join(" | ", errors.Select(Function(e) e.Message)))
        End Using
        ' The prefix is stored and orgKKM reads 0.
        Assert.That(s.QueryValue("select concat(orgPrefix, ' ', orgKKM) from Organisations where orgID = @p0", id), [Is].EqualTo("ПВ 0"))
    End Sub

    <Test>
    Public Sub ShopsListCountsEachWarehousesDivisions()
        ' The warehouse that LogOn created for the remote division.
        Dim wh = CInt(s.QueryValue("select otdWarehouse from Devision where otdID = @p0", remoteDev)), counts As Object() = Nothing
        OnDialog(Of frmShops)(Sub(f)
                                  ' Takes the division count of the row whose Tag is that
                                  ' warehouse.
                                  counts = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).
                                      Where(Function(r) CType(r.Tag, soldaro.pos.Warehouse).ID = wh).Select(Function(r) r.Cells("itmDevisions").Value).ToArray()
                                  f.Close()
                              End Sub)
        ' The window is closed without a choice, so SelectWarehouse returns Nothing.
        Assert.That((New frmShops).SelectWarehouse(), [Is].Null)
        ' The warehouse has exactly one division, the remote one.
        Assert.That(counts, [Is].EqualTo({1}))
    End Sub

    ' Реализация → Удалить: a car line (good type 4) that holds no car is removed like any other line.
    <Test>
    Public Sub CarLineWithoutACarIsRemovedFromTheSale()
        Dim car As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Автомобиль', 0, 0, 4) SELECT @@IDENTITY", "A-" & Now.Ticks)))
        Dim o As New Order(0, Nothing) With {.Devision = 1}
        ' The car line has no price set and no car attached.
        Dim oe As New OrderEntry(0) With {.Devision = 1, .Code = car.Code, .Name = car.Name, .Count = 1, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = car}
        Assert.That(o.AddItem(oe), [Is].True, s.LastException?.Message)
        ' RemoveItem succeeds like it does for any other line.
        Assert.That(o.RemoveItem(oe), [Is].True)
        ' No entry is left in the sale.
        Assert.That(CInt(s.QueryValue("select count(*) from OrderEntry where oreOrder = @p0", o.ID)), [Is].EqualTo(0))
    End Sub

    ' Контрагенты → Создать → Физическое лицо: the new person's window stores the row, the client takes its ID and reloads it; saving
    ' the client afterwards writes into that row and adds no second client.
    <Test>
    Public Sub NewClientReloadedUnderItsStoredIDSavesIntoThatRow()
        ' "916" plus the last seven digits of Now.Ticks, so each run uses a distinct phone.
        Dim phone = "916" & Right(Now.Ticks.ToString, 7)
        Dim stored As New Client(0, Nothing) With {.Type = 1, .Name = "Повторов Пётр", .FullName = "Повторов Пётр", .Phone = phone}
        Assert.That(stored.Save(), [Is].True, s.LastException?.Message)
        Dim c As New Client(0, Nothing) With {.Type = 1}
        ' The new client takes the stored row's ID and Reload loads that row into it.
        c.ID = stored.ID
        c.Reload()
        c.Name = "Повторов Пётр Ильич"
        ' Saving after the reload writes into the stored row.
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' Exactly one client holds the phone, so no second row was added.
        Assert.That(s.QueryValue("select count(*) from Clients where clPhone = @p0", phone), [Is].EqualTo(1))
        Assert.That(s.QueryValue("select clName from Clients where clID = @p0", stored.ID), [Is].EqualTo("Повторов Пётр Ильич"))
    End Sub

    ' Рекламация → В работу, then Отменить обработку: the claim returned from work reads back, as its window reloads it, as not in work.
    <Test>
    Public Sub ClaimReturnedFromWorkReadsBackAsNotInWork()
        ' A claim inserted directly for division 1.
        Dim id = CInt(s.QueryValue("insert into Reclamations (recDevision, recName, recCount) values (1, 'Фильтр', 1) SELECT @@IDENTITY"))
        Dim rec As New Reclamations(id)
        ' RunInwork sets the claim's in-work date, which reads back after Reload as a value other
        ' than Date.MinValue.
        Assert.That(rec.RunInwork(), [Is].True, s.LastException?.Message)
        rec.Reload()
        Assert.That(rec.InWork, [Is].Not.EqualTo(Date.MinValue))
        Assert.That(rec.ReturnInwork(), [Is].True, s.LastException?.Message)
        rec.Reload()
        ' After ReturnInwork, the reloaded InWork is Date.MinValue and recInWork in the table is
        ' NULL.
        Assert.That(New Object() {rec.InWork, s.QueryValue("select recInWork from Reclamations where recID = @p0", id)}, [Is].EqualTo(New Object() {Date.MinValue, DBNull.Value}))
    End Sub
End Class
