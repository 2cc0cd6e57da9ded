Imports NUnit.Framework
Imports soldaro.shop

' The bonus cards (§6), the warehouse journals, stock reports, receipt checks, reclamations and
' stocktake (§7) and the car showroom (§8) through the product's own windows and the database stand-in.
<TestFixture>
Public Class ShopWarehouseTests
    ''' <summary>
    ''' The one logged-on session that every test and helper shares. LogOn sets it before any test
    ''' runs, the tests read and write the database through it, and WhileRowLocked clones it to get
    ''' a second connection.
    ''' </summary>
    Private s As soldaro.services.Session

    ''' <summary>
    ''' Runs once before the fixture's tests, in this order: login, role, module registration,
    ''' application authorisation. An assertion failing here leaves the session or rights unset, so
    ''' every test after it fails as well.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub LogOn()
        ' ApplicationEx is set in the object initializer, so it is already in place when Login
        ' runs on the next line.
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' Logs on as admin to the program's default server. When Login returns False, the failure
        ' message is the session's last exception text, or Nothing through the ?. operator when
        ' there is no exception.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AndAlso short-circuits, so SetRole is only called once CanEnter has returned True. The
        ' assertion needs both calls to give True.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Gathers every type of the three assemblies that derives from classEmptyJournal, is not
        ' abstract and has a public parameterless constructor. A type is skipped when a rights
        ' definition already holds a Module of exactly that type, so an already registered module
        ' is not registered a second time.
        For Each t In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(connector).Assembly, GetType(soldaro.buh.connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
            Where(Function(x) x.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                  Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is x))
            ' Activator.CreateInstance relies on the parameterless constructor the filter checked
            ' for. The CType only narrows to the base class the filter already required.
            Dim c = CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)
            ' Each new module is registered with Rights first and only then given OnConnect, one
            ' module at a time, in the order the types were found.
            soldaro.pos.Rights.RegisterModule(c) : c.OnConnect()
        Next
        ' AuthoriseApplication is static and non-public, so it is reached by reflection and
        ' invoked with Nothing as target and the session as its only argument. It is called last,
        ' once every module found above is registered. If the method were absent, GetMethod would
        ' return Nothing and the Invoke would throw, failing the whole setup.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    ' Opens the window as its ribbon button does and gives its grid's rows.
    Private Function Rows(f As Form, Optional open As Action = Nothing, Optional grid As String = "_grdItems") As List(Of Xceed.Grid.DataRow)
        ' Parents the window to the program's main window, so it opens as an MDI child there and
        ' is counted among that window's MdiChildren.
        f.MdiParent = soldaro.pos.Program.PrimaryWindow
        ' The main window is shown before the child. The open callback runs only after the child
        ' is shown, so loading methods such as ShowJournal or OpenJournal act on a loaded form; ?.
        ' skips the call when no callback is passed.
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show() : open?.Invoke()
        ' Pumps the message loop for about a second (40 passes of 25 ms) before the grid is read,
        ' so work queued on the UI thread by showing and loading gets its turn.
        For i = 1 To 40 : Application.DoEvents() : Threading.Thread.Sleep(25) : Next
        ' The grid argument names a non-public instance field looked up on the window's runtime
        ' type. A private field declared only on a base class is not found this way: GetField
        ' returns Nothing and GetValue throws. The default is _grdItems; tests pass
        ' _grdOperations, _grdHistory, _grdBasket, _grdClients or _grdContracts for other grids.
        Dim g = CType(f.GetType().GetField(grid, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Xceed.Grid.GridControl)
        ' The rows are copied into a new list before the window is closed, so the caller gets its
        ' own list rather than the grid's live collection.
        Dim r = g.DataRows.Cast(Of Xceed.Grid.DataRow).ToList()
        ' Each call closes and disposes its window, so every call to Rows works on a freshly
        ' opened one. Callers read cell values from the returned rows afterwards.
        f.Close() : f.Dispose()
        Return r
    End Function

    ' Runs save while another user's open transaction holds the row, the wait for it cut to a second.
    Private Function WhileRowLocked(table As String, key As String, id As Integer, save As Func(Of Boolean)) As Boolean
        ' Clone gives a second session with its own connection, whose transaction can hold a lock
        ' that the main session then has to wait for.
        Dim other = s.Clone("", False)
        ' The transaction is opened before the update, so the update's row lock stays held until
        ' the rollback in the Finally block.
        other.Execute("start transaction")
        ' Setting the key column to itself changes no data but still takes the row's write lock.
        ' The table and key names are spliced into the text, while the id goes in as parameter
        ' @p0.
        other.QueryExecute("update " & table & " set " & key & " = " & key & " where " & key & " = @p0", id)
        ' Only the main session's lock wait is cut to one second, so save gives up after about a
        ' second instead of waiting the server's usual time.
        s.Execute("set innodb_lock_wait_timeout = 1")
        Try
            ' save runs on the main session while the other session holds the row. Its Boolean is
            ' returned unchanged, and the Finally block still runs after the Return.
            Return save()
        Finally
            ' Puts the main session's lock wait back to the server's global value before the lock
            ' is released, so later tests wait normally.
            s.Execute("set innodb_lock_wait_timeout = default")
            ' The rollback releases the lock and drops the no-op update, then the clone's
            ' connection is closed. This happens even when save throws.
            other.Execute("rollback") : other.Close()
        End Try
    End Function

    ' An invoice handed out (Пометка о выдаче: OrderDocument.MakeOutput) books its sale (bookkeeping, 003): goods and works sold, their VAT, the goods' cost without VAT.
    <Test>
    Public Sub HandedOutInvoiceBooksItsSaleItsGoodsAndWorksVatAndItsGoodsCost()
        ' The firm, account, contract, order, lines and document are all inserted directly by SQL.
        ' Each id is read back through SELECT @@IDENTITY appended to its insert.
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName, orgINN) values ('ООО Книга', '7700000002') SELECT @@IDENTITY"))
        ' The account number is a fixed ten-digit prefix plus the firm's id left-padded with zeros
        ' to ten digits. Each run's firm therefore gets its own twenty-digit number.
        Dim rs = CInt(s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber) values (@p0, 'Основной', concat('4070281088', lpad(@p0, 10, '0'))) SELECT @@IDENTITY", firm))
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contRS) values ('Продажа', 0, 1, @p0) SELECT @@IDENTITY", rs))
        ' The order is stored as completed with a total of 1700. This equals the lines below: 2 ×
        ' 600 + 1 × 500 = 1700.
        Dim o = CInt(s.QueryValue("insert into Orders (ordContract, ordDevision, ordCompleted, ordSumm) values (@p0, 1, now(), 1700) SELECT @@IDENTITY", cont))
        ' The first line is two of a moved good (oreWHMove 1) at 600 with a low price of 360. The
        ' second is one item at 500 with no low price and oreWHMove 0, so only the first line adds
        ' to the cost expected below. Both lines carry 20 in oreNalog.
        s.QueryExecute("insert into OrderEntry (oreOrder, oreCount, orePayPrice, oreNaturalLowPrice, oreNalog, oreWHMove) values (@p0, 2, 600, 360, 20, 1), (@p0, 1, 500, null, 20, 0)", o)
        ' A type 2 document of the same contract and account. The next line links it to the order,
        ' before MakeOutput is called.
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddNumber, oddContract, oddRS) values (2, 1, @p0, @p1) SELECT @@IDENTITY", cont, rs))
        s.QueryExecute("insert into OrderDocumentLinks (odlDocument, odlOrder) values (@p0, @p1)", d, o)
        Dim doc As New OrderDocument(d, Nothing)
        Assert.That(doc.MakeOutput(), [Is].True, s.LastException?.Message)
        ' The postings are found by the document's GUID and listed in insertion order (regID).
        ' Each shows account.sub, debit minus credit, and firm, so a negative amount is a credit.
        ' Sales: 1700 debit 62.1 and credit 90.1. VAT at 20 inside 1700: 1700 × 20 / 120 = 283.33,
        ' debit 90.3 and credit 68.2. Cost: 2 × 360 = 720 with VAT, 720 / 1.2 = 600, debit 90.2
        ' and credit 41.0.
        Assert.That(s.QueryValue("select group_concat(concat(regSchet, '.', regSub, ' ', regDebt - regCredit, ' ', regFirm) order by regID separator ', ') from Register where regLink = @p0", doc.GUID.ToString),
                    [Is].EqualTo($"62.1 1700 {firm}, 90.1 -1700 {firm}, 90.3 283.33 {firm}, 68.2 -283.33 {firm}, 90.2 600 {firm}, 41.0 -600 {firm}"))
    End Sub

    ''' <summary>
    ''' A stock correction saved through the product must appear in the full warehouse journal with
    ''' its type name, comment, division, warehouse and author.
    ''' </summary>
    <Test>
    Public Sub SavedStockCorrectionShowsInTheFullJournalWithItsPlaceAndAuthor()
        ' A new document (id 0) of type 2, which the journal is expected to label Корректировка
        ' остатков. Now.Ticks makes the comment differ from run to run, so matching it shows the
        ' row really belongs to this document.
        Dim doc As New WareDocument(0, Nothing) With {.Type = 2, .Devision = 1, .Warehouse = 1, .Comment = "Корр " & Now.Ticks}
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim j As New frmWareIOJournalFull
        ' Single fails when no row or more than one row has this id, so the test also shows the
        ' journal lists the document exactly once.
        Dim row = Rows(j, AddressOf j.ShowJournal).Single(Function(r) CInt(r.Cells("itmID").Value) = doc.ID)
        Assert.That({row.Cells("itmType").Value, row.Cells("itmComment").Value, row.Cells("itmDevision").Value},
                    [Is].EqualTo({"Корректировка остатков", doc.Comment, "Основное подразделение"}))
        ' The author is compared with the name the Managers table holds for the admin login, not
        ' with the login itself.
        Assert.That({row.Cells("itmWH").Value, row.Cells("itmAuthor").Value}, [Is].EqualTo({"Основной склад", s.QueryValue("select mngName from Managers where mngUID = 'admin'")}))
    End Sub

    ''' <summary>
    ''' A transfer's destination division, kept only in the document's extra data, must be read back
    ''' by name through shop_wioMovings.
    ''' </summary>
    <Test>
    Public Sub TransferReadsItsDestinationFromTheDocument()
        ' The destination division belongs to warehouse 1, the same warehouse as the source
        ' document.
        Dim dest = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values (@p0, 1) SELECT @@IDENTITY", "Получатель"))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 1, .Devision = 1, .Warehouse = 1}
        ' The destination id is stored in the document's extra data under the key destination, as
        ' a string. It is not a property of the document.
        doc.SetEx("destination", CStr(dest))
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        ' The view is queried by document id and must give the destination's name, not its id.
        Assert.That(s.QueryValue("select devDestName from shop_wioMovings where wdcID = @p0", doc.ID), [Is].EqualTo("Получатель"))
    End Sub

    ' A document line whose good is gone from Goods loads as a new line, as for id 0, so its data reads the defaults.
    <Test>
    Public Sub DocumentLineWhoseGoodIsGoneLoadsAsANewLine()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Снятый', 10, 0) SELECT @@IDENTITY", "G-" & Now.Ticks))
        ' The line is saved against document 1 and division 1 while its good still exists, so it
        ' gets an ID to reload by.
        Dim en As New WareDocumentsEntry(0) With {.Document = 1, .Devision = 1, .Code = code, .Count = 1, .Price = 10, .Name = "Снятый"}
        Assert.That(en.Save(), [Is].True, s.LastException?.Message)
        ' The good is deleted after the line is saved, leaving the line pointing at a code that
        ' Goods no longer has.
        s.QueryExecute("delete from Goods where tvCode = @p0", code)
        Dim gone As New WareDocumentsEntry(en.ID)
        ' IsNew is compared as a string so that both values fit one string array. The default нет
        ' passed to ExGet is what comes back when the line holds no place.
        Assert.That({CStr(gone.IsNew), gone.ExGet("place", "нет")}, [Is].EqualTo({"True", "нет"}))
    End Sub

    ' A posted transfer to another warehouse lists as accepted in the transfers journal once its logistics queue is completed.
    <Test>
    Public Sub TransferToAnotherWarehouseIsAcceptedWhenItsQueueIsCompleted()
        ' The good's article carries Now.Ticks, so each run inserts a new good and starts with no
        ' stock history.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Шланг', 150, 0) SELECT @@IDENTITY", "T-" & Now.Ticks))
        ' Puts 5 units of the good in stock at division 1, price 100, under a fresh uuid link, so
        ' the transfer of 2 below has stock to take.
        s.QueryExecute("insert into WareIO (wioLink, wioGood, wioCount, wioDevision, wioPrice) values (uuid(), @p0, 5, 1, 100)", code)
        ' A second warehouse with an active division of its own, so the transfer leaves warehouse
        ' 1 for a different warehouse.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName, whTown) values ('Склад Б', 1) SELECT @@IDENTITY"))
        Dim dest = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdActive) values ('Получатель Б', @p0, 1) SELECT @@IDENTITY", wh))
        ' Sets the non-public static field c_devisions of DevisionModule to Nothing by reflection,
        ' after the new division is inserted and before the document is built.
        GetType(DevisionModule).GetField("c_devisions", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Dim doc As New WareDocument(0, Nothing) With {.Type = 1, .Devision = 1, .Warehouse = 1}
        doc.SetEx("destination", CStr(dest))
        ' The transfer line takes 2 out of division 1 as a negative count, at the same price of
        ' 100 as the stock put in above.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = -2 : de.Price = 100
        ' Save, AddItem and CompleteDocument run in that order, and each runs only if the one
        ' before it returned True.
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' accepted reads 1 when wdcDestApply is set and 0 when it is null. It is called once
        ' before the queue change and once after it.
        Dim accepted = Function() s.QueryValue("select wdcDestApply is not null from shop_wioMovings where wdcID = @p0", doc.ID)
        Dim before = accepted()
        ' The only change between the two reads: every logistics queue row linked to the
        ' document's GUID is marked completed.
        s.QueryExecute("update WMSQueueIO set queueCompleted = now() where queueLink = @p0", doc.GUID.ToString)
        ' 0 then 1: posting alone does not make the transfer accepted; completing its queue does.
        Assert.That({before, accepted()}, [Is].EqualTo({0, 1}))
    End Sub

    ''' <summary>
    ''' A receipt check packet lists the document it checks. Opened, it shows each line with what is
    ''' still to be counted.
    ''' </summary>
    <Test>
    Public Sub ReceiptCheckPacketListsTheDocumentItChecks()
        Dim doc As New WareDocument(0, Nothing) With {.Type = 2, .Devision = 1, .Warehouse = 1}
        Assert.That(doc.Save(Nothing), [Is].True)
        ' The packet is inserted by SQL and points back at the document through wchSource.
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision, wchComment) values (@p0, 1, 1, 'проверка') SELECT @@IDENTITY", doc.ID))
        ' The packets window is opened through Rows with no loading callback, reading its default
        ' grid.
        Dim row = Rows(New frmWarehouseCheckPackets).Single(Function(r) CInt(r.Cells("itmID").Value) = chk)
        ' itmNumber carries the source document's id and itmType the source document's type name,
        ' not anything of the packet itself.
        Assert.That({row.Cells("itmNumber").Value, row.Cells("itmType").Value}, [Is].EqualTo({doc.ID, "Корректировка остатков"}))
        ' Opened, the packet shows each line with what is still to count: 5 delivered, 2 + 1 counted.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Свеча', 300, 0) SELECT @@IDENTITY", "K-" & Now.Ticks))
        ' The packet's single line expects 5 of the good.
        Dim entry = CInt(s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision) values (@p0, @p1, 'Свеча', 5, 1) SELECT @@IDENTITY", chk, code))
        ' Two separate counts, 2 and then 1, are stored against the line from the computer named
        ' pc.
        For Each n In {2, 1}
            s.QueryExecute("insert into WareCheckCounts (wccComputer, wccEntry, wccCount) values ('pc', @p0, @p1)", entry, n)
        Next
        ' The MDI children are listed before Open, so the window Open creates can be found
        ' afterwards as the only new child.
        Dim before = soldaro.pos.Program.PrimaryWindow.MdiChildren.ToList()
        Call New WareCheck(chk, Nothing).Open()
        ' Single fails if Open created no window or more than one.
        Dim f = soldaro.pos.Program.PrimaryWindow.MdiChildren.Except(before).Single()
        ' The window Open already showed is passed to Rows, which shows it again, reads its
        ' default grid and closes it.
        Dim line = Rows(f).Single()
        ' itmCounted is expected to be 2.0: the 5 delivered less the 3 counted (5 − (2 + 1) = 2),
        ' not the sum of the counts.
        Assert.That({line.Cells("itmName").Value, line.Cells("itmCount").Value, line.Cells("itmCounted").Value}, [Is].EqualTo({"Свеча", 5.0, 2.0}))
    End Sub

    ' A count changed while another user's transaction holds its row: the refused update is not reported as saved.
    <Test>
    Public Sub CountUpdateTheDatabaseRefusesIsNotReportedAsSaved()
        ' The line refers to document 0 and good 0, so it belongs to no real packet; the count
        ' only needs some line to point at.
        Dim entry = CInt(s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision) values (0, 0, 'Свеча', 5, 1) SELECT @@IDENTITY"))
        ' The count is first saved as new (id 0), so a row exists for the other session to lock.
        Dim c As New WareCheckCounts(0) With {.Entry = entry, .Count = 2, .Author = "admin", .Date = Now}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' The count is reloaded by ID and changed to 3, which marks it as changed before the
        ' locked save.
        c = New WareCheckCounts(c.ID) With {.Count = 3}
        ' Expected results: Save returns False because its update gives up after a second on the
        ' locked row, and Changed stays True, so the unsaved change is not cleared as though it
        ' had been stored.
        Assert.That({WhileRowLocked("WareCheckCounts", "wccID", c.ID, Function() c.Save()), c.Changed}, [Is].EqualTo({False, True}))
    End Sub

    ''' <summary>
    ''' An open reserve appears in the reserves window with its sum and disappears once it is
    ''' closed.
    ''' </summary>
    <Test>
    Public Sub OpenReserveListsUntilClosed()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Масло', 200, 0) SELECT @@IDENTITY", "R-" & Now.Ticks))
        ' An open reserve (wresClosed left null) of 3 of the good priced 200, with source 1 and
        ' fresh uuid links.
        Dim id = CInt(s.QueryValue("insert into WareReserve (wresSource, wresLink, wresDirectLink, wresGood, wresDevision, wresCount, wresDescription) values (1, uuid(), uuid(), @p0, 1, 3, 'под заказ') SELECT @@IDENTITY", code))
        Dim row = Rows(New frmShowReserves).Single(Function(r) CInt(r.Cells("itmID").Value) = id)
        ' itmSumm is the count times the good's sale price: 3 × 200 = 600.
        Assert.That({row.Cells("itmDesc").Value, row.Cells("itmSumm").Value}, [Is].EqualTo({"под заказ", 600.0}))
        ' Closing the reserve only sets wresClosed. The window is then opened afresh so the list
        ' is read again.
        s.QueryExecute("update WareReserve set wresClosed = now() where wresID = @p0", id)
        ' Any returning False shows the closed reserve has left the list.
        Assert.That(Rows(New frmShowReserves).Any(Function(r) CInt(r.Cells("itmID").Value) = id), [Is].False)
    End Sub

    ' Реализация → Резервирование → Зарезервировать on a sale of two goods: Резервы lists a row per line from Реализация, the goods
    ' browser counts them; Аннулировать there takes its row out, Снять резерв the rest.
    <Test>
    Public Sub ReservedSaleListsEachLineInReservesUntilRemoved()
        ' Two goods priced 100 each. Each article joins Now.Ticks with the good's name, so the two
        ' articles differ even when both read the same tick count.
        Dim codes = {"Масло", "Фильтр"}.Select(Function(n) CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, @p1, 100, 0) SELECT @@IDENTITY", "RS-" & Now.Ticks & n, n))).ToArray()
        ' An order with only its division set, inserted directly by SQL.
        Dim o = CInt(s.QueryValue("insert into Orders (ordDevision) values (1) SELECT @@IDENTITY"))
        ' Line counts 2 and 3 let the two reserves be told apart in the checks below.
        s.QueryExecute("insert into OrderEntry (oreOrder, oreCode, oreCount, oreDevision) values (@p0, @p1, 2, 1), (@p0, @p2, 3, 1)", o, codes(0), codes(1))
        ' The reserve procedure is called with the order id and 1, both spliced into the command
        ' text.
        s.Execute("exec dbo.shop_OrderReserveCreate " & o & ", 1", False, Nothing)
        ' mine opens a fresh reserves window on each call and keeps only the rows of the two
        ' goods, each as its source name and count.
        Dim mine = Function() Rows(New frmShowReserves).Where(Function(r) codes.Contains(CInt(r.Cells("itmCode").Value))).Select(Function(r) $"{r.Cells("itmSource").Value} {r.Cells("itmCount").Value}").ToList()
        ' reserved reads a good's reserved amount from shop_GoodsBrowse. When a good has no open
        ' reserve, DBNull comes back rather than 0, as the later assertion expects.
        Dim reserved = Function(code As Integer) s.QueryValue("select shresReserved from shop_GoodsBrowse where tvCode = @p0", code)
        ' EquivalentTo ignores order, so the two rows may come back in either order.
        Assert.That(mine(), [Is].EquivalentTo({"Реализация 2", "Реализация 3"}))
        Assert.That({reserved(codes(0)), reserved(codes(1))}, [Is].EqualTo({2.0, 3.0}))
        ' Closes only the first good's reserve, leaving the second one open.
        s.QueryExecute("update WareReserve set wresClosed = now() where wresGood = @p0", codes(0))
        ' The first good's reserved amount drops to DBNull while the second still shows 3.
        Assert.That({reserved(codes(0)), reserved(codes(1))}, [Is].EqualTo({DBNull.Value, 3.0}))
        ' The remove procedure takes only the order id, and the next assertion requires it to
        ' leave no row of either good in the reserves window.
        s.Execute("exec dbo.shop_OrderReserveRemove " & o, False, Nothing)
        Assert.That(mine(), [Is].Empty)
    End Sub

    ''' <summary>
    ''' The division stock summary shows a good's stock in its division column and in the total.
    ''' </summary>
    <Test>
    Public Sub DivisionSummaryShowsEachGoodsStockPerDivision()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фильтр', 500, 0) SELECT @@IDENTITY", "F-" & Now.Ticks))
        ' Two movements in division 1 with no link or price, +4 and −1, leave 4 − 1 = 3 in stock.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 4, 1), (@p0, -1, 1)", code)
        ' The summary's rows are found by tvCode, the good's code column.
        Dim row = Rows(New frmWareEndsPrimary).Single(Function(r) CInt(r.Cells("tvCode").Value) = code)
        ' W1 and itmCountTotal are both expected to be 3, since all of the good's stock is in
        ' division 1.
        Assert.That({row.Cells("W1").Value, row.Cells("itmCountTotal").Value}, [Is].EqualTo({3.0, 3.0}))
    End Sub

    ''' <summary>
    ''' A colour saved through its class is listed in the colours window with its title and its
    ''' metallic flag.
    ''' </summary>
    <Test>
    Public Sub SavedColourShowsWithItsMark()
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values ('Лада') SELECT @@IDENTITY"))
        ' The code is C followed by Now.Ticks Mod 100000. Mod binds tighter than &, so the number
        ' is reduced to at most five digits before it is appended.
        Dim c As New AutoColors(0) With {.Mark = mark, .Code = "C" & Now.Ticks Mod 100000, .Title = "Белый", .Metallic = True}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        Dim row = Rows(New frmAutoColors).Single(Function(r) CStr(r.Cells("itmCode").Value) = c.Code)
        ' The title is shown in itmMarketName, and Metallic True is shown as Да.
        Assert.That({row.Cells("itmMarketName").Value, row.Cells("itmMetallic").Value}, [Is].EqualTo({"Белый", "Да"}))
    End Sub

    ' Цвета → a colour → Удалить → Yes: the colour is deleted.
    <Test>
    Public Sub ColourDeletedWhenTheQuestionIsAnsweredYes()
        ' A colour of mark 1 with a D-prefixed code, saved first so it has an ID to delete.
        Dim c As New AutoColors(0) With {.Mark = 1, .Code = "D" & Now.Ticks Mod 100000, .Title = "Чёрный"}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' The window is shown as an MDI child directly rather than through Rows, because it has to
        ' stay open while its Delete button is clicked.
        Dim f As New frmAutoColors With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdItems")
        ' The colour's row is found by its Tag, which holds the colour's id, and is added to the
        ' grid's selection before Delete is clicked.
        g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = c.ID))
        ' The answer is set up before Delete is clicked: the handler presses the question box's
        ' button whose text, with the & mnemonic marker removed, reads Yes.
        OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        Field(Of ToolStripButton)(f, "btnDelete").PerformClick()
        f.Close() : f.Dispose()
        ' A count of 0 for the colour's id shows its row was removed from the database.
        Assert.That(s.QueryValue("select count(*) from AutoColors where acrID = @p0", c.ID), [Is].EqualTo(0))
    End Sub
    <Test>
    Public Sub NewRevisionWizardSavesACountOfThisDivisionThatTheJournalLists()
        ' The highest stocktake id before the run, with ifnull giving 0 for an empty table, so a
        ' larger maximum afterwards proves a new stocktake was saved.
        Dim before = CInt(s.QueryValue("select ifnull(max(revID), 0) from Revision"))
        Dim w As New frmRevisionWizard
        ' A one-shot timer: its handler stops the timer first, then clicks OK 300 ms after the
        ' start. It fires while ShowDialog below holds the thread in the dialog's message loop.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               ' The field _btnOK is looked up on frmRevisionParams rather than on
                               ' the wizard's own type and read from the wizard instance, so the
                               ' wizard must be that class or derive from it.
                               CType(GetType(frmRevisionParams).GetField("_btnOK", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(w), Button).PerformClick()
                           End Sub
        t.Start()
        ' ShowDialog returns only after the OK click has closed the wizard.
        w.ShowDialog()
        ' Closes every stocktake window left open among the MDI children, so later tests start
        ' without it.
        For Each f In soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of soldaro.shop.frmRevision)() : f.Close() : Next
        Dim id = CInt(s.QueryValue("select max(revID) from Revision"))
        Assert.That(id, [Is].GreaterThan(before), s.LastException?.Message)
        ' The new stocktake's extra data must list division 1 as its first item under
        ' /data/devisions.
        Assert.That(New soldaro.shop.Revision(id).Ex.SelectSingleNode("/data/devisions/item").InnerText, [Is].EqualTo("1"))
        Dim j As New frmRevisionJournal
        ' Journal rows carry the stocktake's id in their Tag. Rows without a Tag are passed over
        ' before the id is compared.
        Assert.That(Rows(j, AddressOf j.OpenJournal).Any(Function(r) r.Tag IsNot Nothing AndAlso CInt(r.Tag) = id), [Is].True)
    End Sub

    ' A new stocktake is written without its author; the database names the login that saved it, and the journal shows him.
    <Test>
    Public Sub NewRevisionShowsItsAuthorInTheJournal()
        ' The stocktake is written with no author set. The Ticks in its title keep each run's
        ' stocktake apart.
        Dim rev As New soldaro.shop.Revision(0) With {.Warehouse = 1, .Devision = 1, .Title = "Автор " & Now.Ticks}
        Assert.That(rev.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim j As New frmRevisionJournal
        Dim row = Rows(j, AddressOf j.OpenJournal).Single(Function(r) r.Tag IsNot Nothing AndAlso CInt(r.Tag) = rev.ID)
        ' The journal must show the manager name stored for the admin login, as looked up in
        ' Managers.
        Assert.That(row.Cells("itmAuthor").Value, [Is].EqualTo(s.QueryValue("select mngName from Managers where mngUID = 'admin'")))
    End Sub

    ''' <summary>
    ''' Closing a stocktake through its closing wizard posts the shortage, marks the stocktake
    ''' closed and assigns the good to the shelf where it was counted.
    ''' </summary>
    <Test>
    Public Sub ClosingAStocktakePostsTheShortageAndPlacesTheGoodOnItsCountedShelf()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Щётка', 100, 0) SELECT @@IDENTITY", "W-" & Now.Ticks))
        ' A new contract whose id is written into division 1's extra data, under inventarisations,
        ' two lines below.
        Dim k = s.QueryValue("insert into Contract (contTitle) values ('Инвентаризации') SELECT @@IDENTITY")
        ' dev is 1. ex keeps division 1's current extra data so it can be written back once the
        ' close has run.
        Dim dev = 1, ex = s.QueryValue("select otdEx from Devision where otdID = 1")
        ' Division 1's extra data is replaced by XML naming the new contract. It is written back
        ' right after CloseRevision returns and before any assertion.
        s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", "<data><inventarisations>" & k & "</inventarisations></data>")
        ' A place of division 1 with no parent, titled 4, used as the shelf the count names.
        Dim shelf = CInt(s.QueryValue("insert into Places (plcDevision, plcTitle) values (@p0, 4) SELECT @@IDENTITY", dev))
        ' 5 of the good in stock at division 1.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, @p1)", code, dev)
        Dim rev As New soldaro.shop.Revision(0) With {.Warehouse = 1, .Devision = dev, .Title = "Ревизия"}
        Assert.That(rev.Save(), [Is].True, s.LastException?.Message)
        ' The stocktake line expects 5 of the good.
        Dim item = s.QueryValue("insert into RevisionItems (reiRevision, reiCode, reiCount) values (@p0, @p1, 5) SELECT @@IDENTITY", rev.ID, code)
        ' Only 3 were counted, on the new shelf: a shortage of 5 − 3 = 2.
        s.QueryExecute("insert into RevisionCount (recEntry, recCount, recPlaceID) values (@p0, 3, @p1)", item, shelf)
        Dim w As New frmRevisionClose
        ' The wizard control is reached through the private field _WizardControl1 of
        ' frmRevisionClose, so the timer can move its pages.
        Dim wiz = CType(GetType(frmRevisionClose).GetField("_WizardControl1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(w), DevExpress.XtraWizard.WizardControl)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' One tick, 300 ms after the start, stops the timer and moves the
                               ' wizard on two pages while CloseRevision has it open.
                               t.Stop() : wiz.SetNextPage() : wiz.SetNextPage()
                           End Sub
        t.Start()
        Dim closed = w.CloseRevision(rev)
        s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", ex)
        Assert.That(closed, [Is].True)
        ' The document created by the close is loaded by the stocktake's GUID.
        Dim doc As New WareDocument(rev.GUID)
        ' Expected: document type 8, posted, and the good's movements summing to 5 − 2 = 3.
        Assert.That({doc.Type, doc.IsCompleted, CDbl(s.QueryValue("select sum(wioCount) from WareIO where wioGood = @p0", code))}, [Is].EqualTo({8, True, 3.0}))
        ' Closed differing from Nothing, the Date default, means the stocktake is marked closed.
        ' The good's place assignment must be the shelf it was counted on.
        Assert.That({New soldaro.shop.Revision(rev.ID).Closed <> Nothing, s.QueryValue("select gplPlace from PlaceAssign where gplGood = @p0", code)}, [Is].EqualTo({True, shelf}))
    End Sub

    ' A good out of stock, listed twice in the stocktake and found once on each line: closing posts both to the division.
    <Test>
    Public Sub ClosingAStocktakeWithAGoodListedTwiceAndNoStockPostsBothFinds()
        ' A new good with no stock movements at all.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Лампа', 100, 0) SELECT @@IDENTITY", "W-" & Now.Ticks))
        Dim k = s.QueryValue("insert into Contract (contTitle) values ('Инвентаризации') SELECT @@IDENTITY")
        ' Division 1's current extra data is kept so it can be written back after the close.
        Dim ex = s.QueryValue("select otdEx from Devision where otdID = 1")
        s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", "<data><inventarisations>" & k & "</inventarisations></data>")
        Dim rev As New soldaro.shop.Revision(0) With {.Warehouse = 1, .Devision = 1, .Title = "Ревизия"}
        Assert.That(rev.Save(), [Is].True, s.LastException?.Message)
        For i = 1 To 2
            ' Both lines of the same good expect 0, and each gets one count of 1, so the good is
            ' found twice while it has no stock.
            Dim item = s.QueryValue("insert into RevisionItems (reiRevision, reiCode, reiCount) values (@p0, @p1, 0) SELECT @@IDENTITY", rev.ID, code)
            s.QueryExecute("insert into RevisionCount (recEntry, recCount) values (@p0, 1)", item)
        Next
        Dim w As New frmRevisionClose
        Dim wiz = CType(GetType(frmRevisionClose).GetField("_WizardControl1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(w), DevExpress.XtraWizard.WizardControl)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' As in the test above, one tick moves the wizard on two pages.
                               t.Stop() : wiz.SetNextPage() : wiz.SetNextPage()
                           End Sub
        t.Start()
        ' An error box, closed, lets the wizard end unclosed.
        Dim box As New Timer With {.Interval = 200}
        ' Every 200 ms, closes each open window whose type is named MessageBoxForm. This timer is
        ' not stopped in its handler, so it keeps closing boxes until it is disposed after
        ' CloseRevision.
        AddHandler box.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(x) x.Close())
        box.Start()
        Dim closed = w.CloseRevision(rev)
        box.Dispose()
        ' Division 1's extra data is written back before the assertions run.
        s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", ex)
        Assert.That(closed, [Is].True)
        ' Exactly one movement is expected: division 1 with count 2, the two finds of 1 added
        ' together. Two movements would read "1 1,1 1".
        Assert.That(s.QueryValue("select group_concat(concat(wioDevision, ' ', wioCount)) from WareIO where wioGood = @p0", code), [Is].EqualTo("1 2"))
    End Sub
    ''' <summary>
    ''' A sale saved with a car lists in the sales journal with the car's plate, its mark and the
    ''' firm behind its contract.
    ''' </summary>
    <Test>
    Public Sub SaleWithACarShowsInTheSalesJournalWithItsPlateAndMark()
        Dim mark = s.QueryValue("insert into CarMarks (cmkTitle) values ('Киа') SELECT @@IDENTITY")
        ' A car with a plate and a mark, stored in Cars with the mark's id.
        Dim car = CInt(s.QueryValue("insert into Cars (carGosNumber, carMark) values ('А123ВС77', @p0) SELECT @@IDENTITY", mark))
        Dim org = s.QueryValue("insert into Organisations (orgName) values ('ООО Салон') SELECT @@IDENTITY")
        ' The account number is built as in the first test, with a different prefix and the
        ' organisation's id padded to ten digits.
        Dim rs = s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber) values (@p0, 'Основной', concat('4070281066', lpad(@p0, 10, '0'))) SELECT @@IDENTITY", org)
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contRS) values ('Розница', @p0) SELECT @@IDENTITY", rs))
        ' The order is saved through its class with the car and the contract. The firm it should
        ' show is reached through contract, then account, then organisation.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Car = car, .Contract = k}
        Assert.That(o.Save(), [Is].True, s.LastException?.Message)
        ' The journal's itmNumber holds the order id, which is how the row is found.
        Dim row = Rows(New frmOrdersJournal).Single(Function(r) CInt(r.Cells("itmNumber").Value) = o.ID)
        Assert.That({row.Cells("itmAuto").Value, row.Cells("itmMark").Value, row.Cells("itmFirm").Value}, [Is].EqualTo({"А123ВС77", "Киа", "ООО Салон"}))
    End Sub
    ''' <summary>
    ''' A car received on a receipt is shown in the car catalogue with its mark, trim and own price,
    ''' and the price list counts it under its trim.
    ''' </summary>
    <Test>
    Public Sub ReceivedCarShowsInTheCatalogueAndThePriceListCountsIt()
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values ('Шкода') SELECT @@IDENTITY"))
        ' A new model of the new mark, saved through its class.
        Dim m As New AutoModels(0) With {.Mark = mark, .Title = "Октавия", .Number = "A7", .VINData = "XW8"}
        Assert.That(m.Save(), [Is].True, s.LastException?.Message)
        ' The trim's sale price is 2 000 000. The car below is given 1 800 000, so the catalogue's
        ' price column can be told apart.
        Dim c As New AutoComplects(0) With {.Model = m.ID, .Title = "Стиль", .FullTitle = "Стиль 1.4", .SalePrice = 2000000}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' A type 0 document, the receipt the car is tied to.
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Assert.That(doc.Save(Nothing), [Is].True)
        ' AcceptLink ties the car to the receipt through the receipt's GUID. The VIN is XW8
        ' followed by up to eight digits of Ticks.
        Dim car As New Autos(0) With {.Complect = c.ID, .VIN = "XW8" & Now.Ticks Mod 100000000, .Year = 2026, .Engine = "CZC", .Code = "1", .AcceptLink = doc.GUID, .Price = 1800000}
        Assert.That(car.Save(), [Is].True, s.LastException?.Message)
        Dim row = Rows(New frmAutoCatalog).Single(Function(r) CStr(r.Cells("itmVIN").Value) = car.VIN)
        ' itmComplectation joins the trim's title and full title as Title (FullTitle).
        ' itmInvoicePrice shows the car's own price, not the trim's.
        Assert.That({row.Cells("itmMark").Value, row.Cells("itmComplectation").Value, row.Cells("itmInvoicePrice").Value},
                    [Is].EqualTo({"Шкода", "Стиль (Стиль 1.4)", 1800000.0}))
        ' The price list counts exactly the one car of this trim.
        Assert.That(s.QueryValue("select autoCount from auto_PriceList where aclID = @p0", c.ID), [Is].EqualTo(1))
    End Sub
    ' A package edited while another user's transaction holds its row: the refused update is not reported as saved.
    <Test>
    Public Sub PackageUpdateTheDatabaseRefusesIsNotReportedAsSaved()
        ' A trim of model 1, saved first so a row exists for the other session to lock.
        Dim c As New AutoComplects(0) With {.Model = 1, .Title = "Актив"}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' Reloaded by ID and retitled, which marks it as changed.
        c = New AutoComplects(c.ID) With {.Title = "Амбишн"}
        ' Same shape as the count test: Save returns False on the locked row, and Changed stays
        ' True.
        Assert.That({WhileRowLocked("AutoComplects", "aclID", c.ID, Function() c.Save()), c.Changed}, [Is].EqualTo({False, True}))
    End Sub
    ''' <summary>
    ''' A points top-up posted to a card raises its free balance, lists in the operations journal,
    ''' and unposting it brings the balance back.
    ''' </summary>
    <Test>
    Public Sub CardTopUpPostsPointsListsInTheJournalAndUnpostingReversesThem()
        ' The card number is one above the highest existing one, or 900001 when Cards is empty, by
        ' isnull.
        Dim c As New soldaro.pos.Cards(0) With {.Number = CInt(s.ExecuteScalar("select isnull(max(cardNumber), 900000) + 1 from [dbo].[Cards]", False, Nothing)),
            .Client = CInt(s.QueryValue("insert into Clients (clName, clPhone, clRegDate) values ('Иванов', '79990000000', now()) SELECT @@IDENTITY"))}
        Assert.That(c.Save(), [Is].True)
        ' was is the free balance before the top-up, so the check looks at the difference and does
        ' not depend on what earlier runs left on the card.
        Dim was = c.GetBalanceFree()
        ' A type 0 operation of 500 on the card for division 1, dated one minute before now.
        Dim op As New soldaro.pos.CardsOperations(0) With {.Type = 0, .Card = c.ID, .Sum = 500, .Devision = 1, .Date = Now.AddMinutes(-1), .Description = "пополнение"}
        ' Complete runs only if Save returned True.
        Assert.That(op.Save() AndAlso op.Complete(), [Is].True, s.LastException?.Message)
        ' The free balance rises by exactly 500.
        Assert.That(c.GetBalanceFree() - was, [Is].EqualTo(500))
        ' The operations window's grid is _grdOperations, read with no loading callback.
        Dim row = Rows(New soldaro.pos.frmCardOperations, Nothing, "_grdOperations").Single(Function(r) CInt(r.Cells("itmID").Value) = op.ID)
        ' The row shows the type name Пополнение счета, the sum 500 and a completion value.
        Assert.That({row.Cells("itmType").Value, row.Cells("itmSum").Value, row.Cells("itmCompleted").Value IsNot Nothing}, [Is].EqualTo({"Пополнение счета", 500.0, True}))
        op.UnComplete()
        ' After UnComplete the balance is back to was, and the card movements under the
        ' operation's GUID sum to 0. An empty set would give NULL and CDbl would throw, so the
        ' unposting adds an opposite movement rather than leaving nothing behind.
        Assert.That({c.GetBalanceFree() - was, CDbl(s.QueryValue("select sum(cardioSum) from CardsIO where cardioLink = @p0", op.GUID))}, [Is].EqualTo({0, 0}))
    End Sub
    ' A top-up is saved as it is typed: closing its card tells the journal to reload.
    <Test>
    Public Sub ClosingATopUpCardTellsTheJournalToReload()
        ' A new card with no client.
        Dim c As New soldaro.pos.Cards(0) With {.Number = CInt(s.ExecuteScalar("select isnull(max(cardNumber), 900000) + 1 from [dbo].[Cards]", False, Nothing))}
        Assert.That(c.Save(), [Is].True)
        ' The top-up is saved but never completed.
        Dim op As New soldaro.pos.CardsOperations(0) With {.Type = 0, .Card = c.ID, .Sum = 100, .Devision = 1, .Description = "пополнение"}
        Assert.That(op.Save(), [Is].True, s.LastException?.Message)
        ' The handler set up before Edit clicks the close button of the top-up card window when it
        ' appears.
        OnDialog(Of soldaro.pos.frmCardOperationIn)(Sub(f) Field(Of ToolStripButton)(f, "btnClose").PerformClick())
        ' Edit is expected to return True even though the card was only closed.
        Assert.That(op.Edit(), [Is].True)
    End Sub
    ''' <summary>
    ''' A saved reclamation lists in its journal with its good and division, and reads back with a
    ''' default completeness.
    ''' </summary>
    <Test>
    Public Sub SavedReclamationShowsInTheJournalWithItsGoodAndPlace()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Стартер', 9000, 0) SELECT @@IDENTITY", "S-" & Now.Ticks))
        ' No division is set on the reclamation, yet the journal is expected to show Основное
        ' подразделение.
        Dim r As New Reclamations(0) With {.Code = code, .Art = "S1", .Name = "Стартер", .Count = 1}
        Assert.That(r.Save(), [Is].True, s.LastException?.Message)
        Dim row = Rows(New frmReclamations).Single(Function(x) CInt(x.Cells("itmID").Value) = r.ID)
        Assert.That({row.Cells("itmName").Value, row.Cells("itmDevision").Value}, [Is].EqualTo({"Стартер", "Основное подразделение"}))
        ' Reloaded by id, Complect reads Полная комплектация although the test never set it.
        Assert.That(New Reclamations(r.ID).Complect, [Is].EqualTo("Полная комплектация"))
    End Sub

    ' A good marked down with 3 in stock, as frmGoodDamaged saves it and its move.
    Private Function MarkDown() As GoodsDamaged
        ' A marked-down good with both a low price and a sale price and no link to a regular good.
        ' Now.Ticks keeps its article unique.
        Dim g As New GoodsDamaged(0, Nothing) With {.Art = "U-" & Now.Ticks, .Name = "Бампер уценённый", .LowPrice = 1000, .SalePrice = 1500, .Description = "Царапина"}
        Assert.That(g.Save(), [Is].True, s.LastException?.Message)
        ' A move of +3 is saved as an object of its own, after the good has its ID.
        Assert.That(New GoodsDamagedIO(0, Nothing) With {.Item = g.ID, .Count = 3}.Save(), [Is].True, s.LastException?.Message)
        Return g
    End Function
    ''' <summary>
    ''' A marked-down good lists in the marked-down goods browser with its count, sale price, author
    ''' and warehouse.
    ''' </summary>
    <Test>
    Public Sub MarkedDownGoodListsInTheSalesBrowserWithItsCountPriceAuthorAndWarehouse()
        Dim g = MarkDown(), row As Xceed.Grid.DataRow = Nothing
        ' The handler, set up before Browse, takes the good's row from the grid inside the
        ' browser's ctrlGoods control and closes the window, so Browse can return.
        OnDialog(Of frmDamagedGoodsBrowser)(Sub(f)
                                                row = Field(Of Xceed.Grid.GridControl)(Field(Of ctrlDamagedGoodsBrowser)(f, "ctrlGoods"), "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = g.ID)
                                                f.Close()
                                            End Sub)
        ' Browse is given no order.
        Call New DamagedGoodsBrowser().Browse(Nothing)
        ' Expected: count 3 from MarkDown's move, the sale price 1500 rather than the low price
        ' 1000, the author's display name and the warehouse's name.
        Assert.That({"itmCount", "itmPrice", "itmAuthor", "itmDevision"}.Select(Function(c) row.Cells(c).Value), [Is].EqualTo({3.0, 1500.0, "Администратор", "Основной склад"}))
    End Sub
    ''' <summary>
    ''' The sales goods browser shows, on a regular good's row, how many of its marked-down copies
    ''' are left, and clicking that cell opens them.
    ''' </summary>
    <Test>
    Public Sub SalesGoodsBrowserShowsTheMarkedDownGoodsLeftOfAGoodAndItsMarkDownCellOpensThem()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Бампер', 2000, 0) SELECT @@IDENTITY", "B-" & Now.Ticks))
        ' The marked-down good is tied to the regular good by setting its Code; the change is
        ' saved on the next line.
        Dim g = MarkDown() : g.Code = code
        ' After that save, a move of −1 takes one of the 3 out, leaving 2.
        Assert.That(g.Save() AndAlso New GoodsDamagedIO(0, Nothing) With {.Item = g.ID, .Count = -1}.Save(), [Is].True, s.LastException?.Message)
        ' A retail sale on a new signed contract, saved so the browser has an order to work in.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, 1, now()) SELECT @@IDENTITY"))}
        Assert.That(o.Save(), [Is].True)
        Dim count As Object = Nothing, opened As New List(Of Integer)
        ' Nested handlers: the outer one works in the goods browser that Browse opens, and the
        ' inner one, set up before the click, reads the marked-down browser that the cell's click
        ' opens.
        OnDialog(Of frmBrowser)(Sub(b)
                                    Dim ctl = Field(Of ctrlBrowserGoods)(b, "BrowseGoods")
                                    ' Narrows the browser to the one good by code.
                                    ctl.ShowByCondition("tvCode = " & code) ' as the quick sale finds a scanned good
                                    ' Single fails unless the condition left exactly one row;
                                    ' itmDamaged is the cell read and clicked.
                                    Dim cell = Field(Of Xceed.Grid.GridControl)(ctl, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single().Cells("itmDamaged")
                                    count = cell.Value
                                    OnDialog(Of frmDamagedGoodsBrowser)(Sub(d)
                                                                            opened.AddRange(Field(Of Xceed.Grid.GridControl)(Field(Of ctrlDamagedGoodsBrowser)(d, "ctrlGoods"), "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)))
                                                                            d.Close()
                                                                        End Sub)
                                    ' Cell.OnClick is non-public, so the click is raised through
                                    ' reflection on the cell itself.
                                    GetType(Xceed.Grid.Cell).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cell, {EventArgs.Empty})
                                    b.Close()
                                End Sub)
        Call New BrowseGoods().Browse(o) ' the sale's «Запчасти»
        ' itmDamaged shows 2, the 3 marked down less the 1 taken out, and the window the click
        ' opens lists only this marked-down good.
        Assert.That({count, String.Join(",", opened)}, [Is].EqualTo({2.0, CStr(g.ID)}))
    End Sub

    ''' <summary>
    ''' Selling more marked-down units than are left is refused with a message naming the shortfall;
    ''' the same sale cut to what is left posts them all out.
    ''' </summary>
    <Test>
    Public Sub SaleOfMoreMarkedDownGoodsThanLeftIsRefusedAndTheRestPostsOut()
        ' The KKM value is saved and set to 0 for this test, then restored after the second
        ' posting.
        Dim g = MarkDown(), kkm = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0 ' no receipt printed
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, 1, now()) SELECT @@IDENTITY"))}
        ' The sale is saved without an assertion on the result.
        o.Save()
        ' A line for 4 under code 500027, one more than the 3 MarkDown left.
        Dim e As New OrderEntry(0) With {.Devision = 1, .Code = 500027, .Name = g.Name, .Count = 4, .Price = 1000, .SalePrice = 1500, .DiscountedPrice = 1500, .PayCoeficent = 1, .Visible = True, .GoodData = New GoodData(500027)}
        ' damagedid in the line's extra data ties the line to the marked-down good.
        e.SetEx("damagedid", CStr(g.ID))
        o.AddItem(e)
        ' Posting 4 when 3 are left must give exactly one message, naming the good, its id and the
        ' missing 4 − 3 = 1, formatted 1,00 with a comma as decimal separator.
        Assert.That(o.GetDefinition.CompleteDocument(o, False).Exceptions.Select(Function(x) x.Message), [Is].EqualTo({$"На складе уцененных товаров не достаточно товара <b>{g.Name}</b> (рег. №{g.ID}) в кол-ве <b>1,00</b> ед."}))
        ' The single line is cut to 3 and pushed back into the sale through ChangeItem.
        Dim line = o.Items.Cast(Of OrderEntry).Single() : line.Count = 3
        Assert.That(o.ChangeItem(line), [Is].True, s.LastException?.Message)
        Dim res = o.GetDefinition.CompleteDocument(o, False)
        DevisionServices.CurrentDevice.KKM = kkm
        ' After 3 are sold, the good's moves sum to 3 − 3 = 0. If not, the failure message lists
        ' the posting's errors.
        Assert.That(CDbl(s.QueryValue("select sum(gdioCount) from GoodsDamagedIO where gdioItem = @p0", g.ID)), [Is].EqualTo(0), String.Join(" | ", res.Exceptions.Select(Function(x) x.Message)))
    End Sub

    ''' <summary>
    ''' A marked-down good and a promotion, each saved through its class, are listed in their
    ''' catalogue windows.
    ''' </summary>
    <Test>
    Public Sub DamagedGoodAndPromotionListInTheirCatalogues()
        Dim g As New GoodsDamaged(0, Nothing) With {.Art = "D1", .Name = "Бампер с царапиной", .SalePrice = 3000}
        Assert.That(g.Save(), [Is].True, s.LastException?.Message)
        Dim a As New AutoActions(0) With {.Title = "Скидка месяца"}
        Assert.That(a.Save(), [Is].True, s.LastException?.Message)
        ' Both windows are frmSimpleJournal, so one loop pairs each window with the id it must
        ' list.
        For Each t In {(CType(New frmDamageCatalog, frmSimpleJournal), g.ID), (CType(New frmActions, frmSimpleJournal), a.ID)}
            t.Item1.Show() : Application.DoEvents()
            ' grdItems is read through frmSimpleJournal's type, and here it is a DataGridView
            ' rather than the Xceed grid of the other windows.
            Dim grid = CType(GetType(frmSimpleJournal).GetField("grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(t.Item1), DataGridView)
            ' On failure the message is the window's title, showing which catalogue missed its
            ' row.
            Assert.That(grid.Rows.Cast(Of DataGridViewRow).Any(Function(x) CInt(x.Tag) = t.Item2), [Is].True, t.Item1.Text)
            t.Item1.Close()
        Next
    End Sub
    ''' <summary>
    ''' The stocktake monitor charts the counts grouped into ten-minute steps, plotting the empty
    ''' steps as 0.
    ''' </summary>
    <Test>
    Public Sub StocktakeMonitorChartsTheCountsInTenMinuteSteps()
        Dim rev As New soldaro.shop.Revision(0) With {.Warehouse = 1, .Devision = 1, .Title = "Ревизия"}
        Assert.That(rev.Save(), [Is].True, s.LastException?.Message)
        ' One line of good 500025 expecting 4.
        Dim item = s.QueryValue("insert into RevisionItems (reiRevision, reiCode, reiCount) values (@p0, 500025, 4) SELECT @@IDENTITY", rev.ID)
        ' Three counts of 1, at 0, 5 and 31 minutes past 10:00.
        For Each m In {0, 5, 31}
            s.QueryExecute("insert into RevisionCount (recEntry, recCount, recDate) values (@p0, 1, @p1)", item, #2026-12-01 10:00#.AddMinutes(m))
        Next
        Dim f As New frmRevisionMonitor, pts As List(Of Windows.Forms.DataVisualization.Charting.DataPoint) = Nothing
        ' The chart's points are read in the Shown handler, and the window is closed there, so the
        ' ShowMonitor call below can return.
        AddHandler f.Shown, Sub()
                                pts = CType(f.GetType().GetField("_Chart1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Windows.Forms.DataVisualization.Charting.Chart).Series(0).Points.ToList()
                                f.Close()
                            End Sub
        f.ShowMonitor(rev)
        ' Ten-minute steps from 10:00: minutes 0 and 5 fall into 10:00 (2), 10:10 and 10:20 get
        ' nothing but are still plotted (0), and minute 31 falls into 10:30 (1).
        Assert.That(pts.Select(Function(p) Date.FromOADate(p.XValue).ToString("HH:mm") & "=" & p.YValues(0)), [Is].EqualTo({"10:00=2", "10:10=0", "10:20=0", "10:30=1"}))
    End Sub
    ' A new stocktake of warehouse 1 with one count of 500025 on a new shelf of a new rack.
    Private Function StocktakeCountedOnANewShelf(rackTitle As Integer, shelfTitle As Integer) As soldaro.shop.Revision
        ' A stocktake saved as new on warehouse 1 and division 1.
        Dim rev As New soldaro.shop.Revision(0) With {.Warehouse = 1, .Devision = 1, .Title = "Ревизия"}
        Assert.That(rev.Save(), [Is].True, s.LastException?.Message)
        ' A rack is a place of division 1 with no parent, titled with the number passed in.
        Dim rack = CInt(s.QueryValue("insert into Places (plcDevision, plcTitle) values (1, @p0) SELECT @@IDENTITY", rackTitle))
        ' The shelf is a place whose plcParent is the rack, titled with the shelf number.
        Dim shelf = CInt(s.QueryValue("insert into Places (plcDevision, plcParent, plcTitle) values (1, @p0, @p1) SELECT @@IDENTITY", rack, shelfTitle))
        Dim item = s.QueryValue("insert into RevisionItems (reiRevision, reiCode, reiCount) values (@p0, 500025, 4) SELECT @@IDENTITY", rev.ID)
        ' The line expects 4 of good 500025, with one count of 1 on the shelf.
        s.QueryExecute("insert into RevisionCount (recEntry, recCount, recPlaceID) values (@p0, 1, @p1)", item, shelf)
        Return rev
    End Function
    ' A good's count history in the stocktake window names its place as rack/shelf, not the shelf's number alone.
    <Test>
    Public Sub StocktakeCountHistoryNamesTheRackAndTheShelf()
        ' Rack 7, shelf 2, so the place is expected to read 7/2.
        Dim rev = StocktakeCountedOnANewShelf(7, 2)
        Dim f As New frmRevision
        f.OpenRevision(rev)
        ' Reads any non-public field of the window by its exact name.
        Dim field = Function(n As String) f.GetType().GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
        CType(field("_btnRefresh"), ToolStripButton).PerformClick()
        ' The stocktake has only the one line the helper made, and its first detail grid holds
        ' that good's count history.
        Dim dg = CType(field("_grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single().DetailGrids(0)
        ' The detail grid is expanded before its rows are read.
        dg.Collapsed = False
        ' The first history row is the helper's count on the new shelf.
        Dim place = dg.DataRows(0).Cells("itmPlace").Value
        f.Close()
        Assert.That(place, [Is].EqualTo("7/2"))
    End Sub
    ' A count typed in the stocktake window's Добавлено column names who typed it in the good's count history.
    <Test>
    Public Sub StocktakeCountTypedInTheWindowNamesItsAuthor()
        ' Rack 6, shelf 1, with one count already made by the helper.
        Dim rev = StocktakeCountedOnANewShelf(6, 1)
        Dim f As New frmRevision
        f.OpenRevision(rev)
        Field(Of ToolStripButton)(f, "btnRefresh").PerformClick()
        Dim row = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single()
        ' 2 is typed into the Добавлено cell. Entering and then leaving the edit with True commits
        ' the value as a user's entry would.
        row.Cells("itmAdd").Value = 2.0
        row.Cells("itmAdd").EnterEdit() : row.Cells("itmAdd").LeaveEdit(True)
        row.DetailGrids(0).Collapsed = False
        ' The new count is expected as the last row of the good's history.
        Dim author = row.DetailGrids(0).DataRows.Cast(Of Xceed.Grid.DataRow).Last().Cells("itmAuthor").Value
        f.Close()
        Assert.That(author, [Is].EqualTo(s.QueryValue("select mngName from Managers where mngUID = 'admin'")))
    End Sub
    ' Журнал инвентаризаций → a stocktake → Удалить → Yes: its goods and counts are lost with it, as the question says.
    <Test>
    Public Sub StocktakeDeletedFromTheJournalTakesItsGoodsAndCounts()
        ' Rack 5, shelf 1. The stocktake then holds one line with one count.
        Dim rev = StocktakeCountedOnANewShelf(5, 1)
        ' The line's id is kept so the line and its counts can be looked for after the delete.
        Dim item = s.QueryValue("select reiID from RevisionItems where reiRevision = @p0", rev.ID)
        Dim j As New frmRevisionJournal
        j.OpenJournal()
        Dim g = Field(Of Xceed.Grid.GridControl)(j, "grdItems")
        ' The stocktake's journal row is found by its Tag and selected before Delete is clicked.
        g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = rev.ID))
        ' The Yes answer is set up before Delete is clicked, since the delete asks first.
        OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        Field(Of ToolStripButton)(j, "btnDelete").PerformClick()
        j.Close()
        ' The two counts by the line's id add up to 0 only when the line and every one of its
        ' counts are gone.
        Assert.That(s.QueryValue("select (select count(*) from RevisionItems where reiID = @p0) + (select count(*) from RevisionCount where recEntry = @p0)", item), [Is].EqualTo(0))
    End Sub
    ' "Только расхождения" switches the stocktake's goods at once: only those counted short or over, or all.
    <Test>
    Public Sub StocktakeDifferencesButtonSwitchesTheGoodsAtOnce()
        ' Rack 9, shelf 1: the first line expects 4 and has 1 counted, a difference of 3.
        Dim rev = StocktakeCountedOnANewShelf(9, 1)
        ' A second line of the same good expects 0 and has no counts, so it shows no difference.
        s.QueryExecute("insert into RevisionItems (reiRevision, reiCode, reiCount) values (@p0, 500025, 0)", rev.ID)
        Dim f As New frmRevision
        f.OpenRevision(rev)
        Dim field = Function(n As String) f.GetType().GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
        Dim rows = Function() CType(field("_grdItems"), Xceed.Grid.GridControl).DataRows.Count
        CType(field("_btnRefresh"), ToolStripButton).PerformClick()
        ' Right after the refresh the window shows only lines with a difference, 1 row.
        Dim onlyDiff = rows()
        ' A single click on the differences button switches to all lines without another refresh.
        CType(field("_chkDiff"), ToolStripButton).PerformClick()
        Dim all = rows()
        f.Close()
        ' 1 line with a difference, then 2 lines in all.
        Assert.That({onlyDiff, all}, [Is].EqualTo({1, 2}))
    End Sub
    ' The monitor's share of shelves counted is out of the warehouse's shelves; a rack is not a shelf.
    <Test>
    Public Sub StocktakeMonitorSharesTheCountedShelvesOutOfTheShelvesOnly()
        ' Rack 8, shelf 1, with one count on that shelf.
        Dim rev = StocktakeCountedOnANewShelf(8, 1)
        ' Shelves are places with a parent in any division of warehouse 1. Racks have no parent
        ' and are left out of this count.
        Dim shelves = CInt(s.QueryValue("select count(*) from Places join Devision on otdID = plcDevision where otdWarehouse = 1 and plcParent is not null"))
        Dim f As New frmRevisionMonitor, perc As Object = Nothing
        AddHandler f.Shown, Sub()
                                perc = CType(f.GetType().GetField("_grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Xceed.Grid.GridControl).DataRows(0).Cells("itmPerc").Value
                                f.Close()
                            End Sub
        f.ShowMonitor(rev)
        ' One shelf counted, so the share is 1 / shelves as a fraction; 20 shelves would give
        ' 0.05.
        Assert.That(perc, [Is].EqualTo(1 / shelves))
    End Sub
    ''' <summary>
    ''' A sale to a card holder accrues points from a scheme valid only today, card_GetStat reads
    ''' the card back, and unposting the sale in an open finance period takes the points back.
    ''' </summary>
    <Test>
    Public Sub SaleToACardHolderAccruesTheCommonSchemesPointsOnItsLastDayAndUnpostingTakesThemBack()
        ' KKM is saved and set to 0, then restored in Finally.
        Dim kkm = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0
        ' A scheme that begins and ends today, with division and warehouse 0.
        Dim cs = CInt(s.QueryValue("insert into CardSettings (casTitle, casBegin, casEnds, casDevision, casWarehouse) values ('Общий', @p0, @p0, 0, 0) SELECT @@IDENTITY", Today))
        ' A value of 5 for contract type 0 and good type 0.
        s.QueryExecute("insert into CardSettingsGoods (casgSettings, casgContractType, casgGoodType, casgValue) values (@p0, 0, 0, 5)", cs)
        ' Finally deletes the scheme and its values and restores KKM even when an assertion fails.
        Try
            Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фильтр', 1000, 0) SELECT @@IDENTITY", "B-" & Now.Ticks)))
            ' 5 of the good in stock at division 1, so 2 can be sold.
            s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, 1)", g.Code)
            ' A card numbered one above the highest existing card, or 700001 when Cards is empty.
            Dim card = CInt(s.QueryValue("insert into Cards (cardNumber) select isnull(max(cardNumber), 700000) + 1 from Cards SELECT @@IDENTITY"))
            Dim o As New Order(0, Nothing) With {.Devision = 1, .Card = card, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, 1, now()) SELECT @@IDENTITY"))}
            o.Save()
            ' The helper is created on the sale before its line is added.
            Dim helper As New BonusHelper(o) ' as the sale's window holds it
            ' 2 of the good at 1000, a line worth 2000.
            o.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 2, .Price = 1000, .SalePrice = 1000, .DiscountedPrice = 1000, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g})
            Dim res = o.GetDefinition.CompleteDocument(o, False)
            Dim points = Function() s.QueryValue("select isnull(sum(cardioSum), 0) from CardsIO where cardioCard = @p0 and cardioActive = 1", card)
            ' 100 points, which is 5 % of 2 × 1000. If not, the failure message lists the
            ' posting's errors.
            Assert.That(CDbl(points()), [Is].EqualTo(100), String.Join(" | ", res.Exceptions.Select(Function(e) e.Message)))
            ' The procedure is called with the card and 1, both spliced into the text.
            Dim r = s.ExecuteReader("exec dbo.card_GetStat " & card & ", 1", False, Nothing)
            ' Read must return a first row; only then are rfm_type and card_outer checked, thanks
            ' to AndAlso.
            Assert.That(r.Read() AndAlso r("rfm_type") = 0 AndAlso CStr(r("card_outer")) = "", [Is].True)
            ' The reader is closed before the session runs anything else.
            r.Close()
            Dim month As New Date(Today.Year, Today.Month, 1)
            ' Adds a finance period for the current month, from its first day to one second before
            ' the next month begins, unless a period already covers that first day; on later runs
            ' the not exists makes the insert do nothing.
            s.QueryExecute("insert into FinancePeriod (perYear, perMonth, perBegin, perEnd) select @p0, @p1, @p2, @p3 from DUAL where not exists (select 1 from FinancePeriod where @p2 between perBegin and perEnd)", month.Year, month.Month, month, month.AddMonths(1).AddSeconds(-1))
            ' Unposting must return no errors.
            Assert.That(o.GetDefinition.UncompleteDocument(o, False).Exceptions, [Is].Empty)
            ' The card's active points go back to 0.
            Assert.That(CDbl(points()), [Is].EqualTo(0))
        Finally
            s.QueryExecute("delete from CardSettingsGoods where casgSettings = @p0", cs)
            s.QueryExecute("delete from CardSettings where casID = @p0", cs)
            DevisionServices.CurrentDevice.KKM = kkm
        End Try
    End Sub

    ''' <summary>
    ''' Reads a non-public instance field named _ followed by the given name from the object's
    ''' runtime type, so the tests can drive a window's controls directly.
    ''' </summary>
    Private Function Member(f As Object, name As String) As Object
        Return f.GetType().GetField("_" & name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
    End Function

    <Test>
    Public Sub CardTopUpWithCashFinishesItsWizardAndPostsTheMoneyAndThePoints()
        ' A new card one above the highest number, with a new client.
        Dim c As New soldaro.pos.Cards(0) With {.Number = CInt(s.ExecuteScalar("select isnull(max(cardNumber), 900000) + 1 from [dbo].[Cards]", False, Nothing)),
            .Client = CInt(s.QueryValue("insert into Clients (clName, clPhone, clRegDate) values ('Сидоров', '79990000001', now()) SELECT @@IDENTITY"))}
        Assert.That(c.Save(), [Is].True)
        ' The current division's sale contract is kept in sc and swapped for a new one, then put
        ' back right after Create returns.
        Dim dev = DevisionServices.CurrentDevision, sc = dev.SaleContract
        dev.SaleContract = CInt(s.QueryValue("insert into Contract (contTitle) values ('Касса') SELECT @@IDENTITY"))
        Dim f As New frmCardOperationMoney
        Dim t As New Timer With {.Interval = 300}
        ' A one-shot timer stops itself, picks cash, moves past the first page, enters 150, moves
        ' on and presses the window's accept button, all while Create is waiting.
        AddHandler t.Tick, Sub()
                               t.Stop()
                               CType(Member(f, "rbtNal"), RadioButton).Checked = True
                               Dim w = CType(Member(f, "wizPrimary"), DevExpress.XtraWizard.WizardControl)
                               w.SetNextPage() : CType(Member(f, "numSum"), NumericUpDown).Value = 150 : w.SetNextPage()
                               f.AcceptButton.PerformClick()
                           End Sub
        t.Start()
        ' Create returns only once the wizard has been accepted.
        Dim done = f.Create(c.ID)
        dev.SaleContract = sc
        Assert.That(done, [Is].True)
        ' The card gets 150 active points, and the money table gets −150 under completed type 2
        ' operations of this card.
        Assert.That({CDbl(s.QueryValue("select sum(cardioSum) from CardsIO where cardioCard = @p0 and cardioActive = 1", c.ID)),
                     CDbl(s.QueryValue("select sum(pioSum) from MoneyIO m join CardsOperations o on o.copGUID = m.pioLink where o.copCard = @p0 and o.copType = 2 and o.copCompleted is not null", c.ID))},
                    [Is].EqualTo({150, -150}))
    End Sub

    ''' <summary>
    ''' A work-order bonus value stored for a setting reads back under the same work order type and
    ''' contract type.
    ''' </summary>
    <Test>
    Public Sub WorkOrderBonusOfASettingReadsBackUnderItsOrderAndContractType()
        ' A setting that begins and ends today.
        Dim cs = CInt(s.QueryValue("insert into CardSettings (casTitle, casBegin, casEnds) values ('Наряды', @p0, @p0) SELECT @@IDENTITY", Today))
        ' insert ignore adds nothing when the scope 18 key 1 row already exists.
        s.QueryExecute("insert ignore into DynamicCollections (dscScope, dscKey, dscName) values (18, '1', 'Нормированная')") ' a work type, as the work orders' part registers it
        ' As the setting's window stores a work type's percent (work order type 2, contract type 36) and reads its rows back.
        Dim v As New soldaro.services.SQL.classSQLCollection
        ' The parameters are added in the order the procedure takes them, and GetSPParameters
        ' turns them into the text after the procedure name.
        v.Add("id", cs, False) : v.Add("nt", 2, False) : v.Add("ct", 36, False) : v.Add("scope", 18, False) : v.Add("type", 1, False) : v.Add("value", 7, False)
        s.Execute("exec dbo.card_SetNaryadSetting " & v.GetSPParameters(), False, Nothing)
        ' The same setting, work order type 2, contract type 36 and scope 18 are passed to read
        ' the values back.
        Dim r = s.ExecuteReader(String.Format("exec dbo.card_GetNaryadSettingsValues {0}, {1}, {2}, {3}", cs, 2, 36, 18), False, Nothing)
        Dim values As New Dictionary(Of String, Object)
        ' Values are keyed by dscKey; if a key came twice, the later value would overwrite the
        ' earlier one.
        While r.Read() : values(CStr(r("dscKey"))) = r("cnwValue") : End While
        r.Close()
        ' The setting is deleted before the assertion, so a failing check leaves no setting
        ' behind.
        s.QueryExecute("delete from CardSettings where casID = @p0", cs)
        ' Key 1 reads back the stored 7.
        Assert.That(values("1"), [Is].EqualTo(7))
    End Sub

    <Test>
    Public Sub SegmentThresholdsSaveFromTheSegmentationWindow()
        ' The current threshold is kept so it can be restored after the save.
        Dim was = s.QueryValue("select cssParamValue2 from CardSettingsSegment where cssID = 1")
        Dim f As New soldaro.pos.frmSegSettings
        Rows(f, Sub()
                              Dim g = CType(Member(f, "grdItems"), Xceed.Grid.GridControl)
                              ' Row 1 is found by its Tag, and its itm2 cell is set to 90.
                              g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(x) CInt(x.Tag) = 1).Cells("itm2").Value = 90
                              ' The save button's handler is invoked directly by reflection, with
                              ' Nothing as sender.
                              f.GetType().GetMethod("btnSave_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
                          End Sub)
        Dim saved = s.QueryValue("select cssParamValue2 from CardSettingsSegment where cssID = 1")
        ' The old threshold is written back before the assertion.
        s.QueryExecute("update CardSettingsSegment set cssParamValue2 = @p0 where cssID = 1", was)
        Assert.That(CInt(saved), [Is].EqualTo(90))
    End Sub

    <Test>
    Public Sub ColourDialogSavesANewColourOfTheChosenMark()
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values ('Ауди') SELECT @@IDENTITY"))
        ' The colour is new (id 0), so Edit saves it as a new row.
        Dim f As New frmAutoColor, c As New AutoColors(0)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim marks = CType(Member(f, "cmbMarks"), ComboBox)
                               ' The mark inserted above is picked from the combo box's items by
                               ' id.
                               marks.SelectedItem = marks.Items.Cast(Of AutoMarks).Single(Function(m) m.ID = mark)
                               CType(Member(f, "txtCode"), TextBox).Text = "LY9T" : CType(Member(f, "txtTitle"), TextBox).Text = "Серый"
                               ' OK is clicked once the mark, code and title are filled in.
                               CType(Member(f, "btnOK"), Button).PerformClick()
                           End Sub
        t.Start()
        ' Edit returns True after OK is clicked.
        Assert.That(f.Edit(c), [Is].True)
        ' The row is found by mark and code, so the colour was saved under the chosen mark.
        Assert.That(s.QueryValue("select acrTitle from AutoColors where acrMark = @p0 and acrCode = 'LY9T'", mark), [Is].EqualTo("Серый"))
    End Sub

    ' Цены на автомобили → Сравнить: the columns keep the whole model names after the shared make, and a parameter with no value yet is listed for one to be entered.
    <Test>
    Public Sub ComplectationComparisonShowsWholeModelNamesAndAParameterWithNoValueYet()
        ' The mark's title carries Now.Ticks, so each run makes a new mark.
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values (@p0) SELECT @@IDENTITY", "Шкода " & Now.Ticks))
        Dim ids As New List(Of Integer)
        For Each t In {"Рапид", "Румстер"}
            ' Two models of the same mark, each numbered with the first two letters of its title.
            Dim m As New AutoModels(0) With {.Mark = mark, .Title = t, .Number = t.Substring(0, 2), .VINData = "TMB"}
            m.Save()
            ' Both trims are titled Актив. Their prices, 1 000 000 and 1 000 001, come from the
            ' count of ids saved so far.
            Dim c As New AutoComplects(0) With {.Model = m.ID, .Title = "Актив", .FullTitle = "Актив", .SalePrice = 1000000 + ids.Count}
            c.Save()
            ids.Add(c.ID)
        Next
        Dim grp = CInt(s.QueryValue("insert into AutoSettingsGroup (asgTitle) values ('Салон') SELECT @@IDENTITY"))
        Dim prm = CInt(s.QueryValue("insert into AutoSettingsParams (aspGroup, aspTitle) values (@p0, 'Обивка') SELECT @@IDENTITY", grp))
        Dim f As New frmAutoComplectCompare
        Try
            ' The trim ids are passed as one comma-separated string.
            f.Compare(String.Join(",", ids))
            Dim g = CType(Member(f, "grdItems"), Xceed.Grid.GridControl)
            ' Each column is named C followed by the trim id, and its title is the whole model
            ' name followed by the trim title.
            Assert.That(ids.Select(Function(id) g.Columns("C" & id).Title), [Is].EqualTo({"Рапид Актив", "Румстер Актив"}))
            ' A row for the new parameter must exist even though no trim has a value for it yet.
            Assert.That(g.DataRows.Cast(Of Xceed.Grid.DataRow).Any(Function(r) CInt(r.Tag) = prm), [Is].True)
        Finally
            ' Finally disposes the window even when an assertion fails.
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub PromotionsModelPickerListsTheComplectationsOfCarsInStock()
        ' A new mark per run, with Now.Ticks in its title.
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values (@p0) SELECT @@IDENTITY", "Рено " & Now.Ticks))
        Dim m As New AutoModels(0) With {.Mark = mark, .Title = "Логан", .Number = "L2", .VINData = "X7L"}
        m.Save()
        Dim c As New AutoComplects(0) With {.Model = m.ID, .Title = "Лайф", .FullTitle = "Лайф 1.6", .SalePrice = 1200000}
        c.Save()
        ' A car of the trim with a fresh accept link, so it counts as in stock.
        s.QueryExecute("insert into Autos (autoComplect, autoVIN, autoAcceptLink) values (@p0, @p1, uuid())", c.ID, "X7L" & Now.Ticks Mod 100000000)
        Dim f As New frmAutoComplectationSelect
        ' LoadItems is non-public and invoked directly, so the tree is filled without showing the
        ' window.
        f.GetType().GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' The tree runs mark, then model, then trim: the trim is the first child of the first
        ' child of the mark's node.
        Dim node = CType(Member(f, "treeItems"), TreeView).Nodes.Cast(Of TreeNode).Single(Function(n) CType(n.Tag, AutoMarks).ID = mark).Nodes(0).Nodes(0)
        f.Dispose()
        ' CObj makes the expected array an Object array, like the actual one built from a String
        ' and an Integer.
        Assert.That({node.Text, CType(node.Tag, AutoComplects).ID}, [Is].EqualTo({"Лайф", CObj(c.ID)}))
    End Sub

    <Test>
    Public Sub CardAccountListsItsMovementsWithTheRunningBalanceAndTheirAuthor()
        ' A card one above the highest number, or 600001 when Cards is empty.
        Dim card = CInt(s.QueryValue("insert into Cards (cardNumber) select isnull(max(cardNumber), 600000) + 1 from Cards SELECT @@IDENTITY"))
        For Each v In {200, -50}
            ' Two movements dated yesterday, +200 then −50, each inserted with the SQL text that
            ' SaveSQL returns.
            s.Execute(New soldaro.pos.CardsIO(0) With {.Card = card, .Sum = v, .Activate = Now.AddDays(-1), .Description = "Движение", .Link = Guid.NewGuid}.SaveSQL(), False, Nothing)
        Next
        Dim f As New soldaro.pos.frmCardsIO
        ' The last row holds the running balance after both movements.
        Dim last = Rows(f, Sub() f.ShowMovings(card)).Last()
        ' 200 − 50 = 150, and the author is the admin's display name.
        Assert.That({last.Cells("itmBalance").Value, last.Cells("itmAuthor").Value}, [Is].EqualTo({150.0, s.QueryValue("select mngName from Managers where mngUID = 'admin'")}))
    End Sub

    <Test>
    Public Sub PriceListSavesTheCurrentPriceTypedIntoItsRow()
        Dim mark = CInt(s.QueryValue("insert into AutoMarks (amkTitle) values (@p0) SELECT @@IDENTITY", "Киа " & Now.Ticks))
        Dim m As New AutoModels(0) With {.Mark = mark, .Title = "Рио", .Number = "R4", .VINData = "Z94"}
        m.Save()
        Dim c As New AutoComplects(0) With {.Model = m.ID, .Title = "Комфорт", .FullTitle = "Комфорт 1.6", .SalePrice = 1500000}
        c.Save()
        ' One car of the trim, so the trim has stock.
        s.QueryExecute("insert into Autos (autoComplect, autoVIN) values (@p0, @p1)", c.ID, "Z94" & Now.Ticks Mod 100000000)
        ' The window reads each mark's right, which marks made after logon lack; the administrators hold it (91_seed_shop.sql).
        Dim rd As New soldaro.pos.RightsDefinitions("s14"), g = rd.AddGroup("s14_marks", ""), r = s.QueryReader("select amkID from AutoMarks")
        ' Each existing mark gets the right auto_params_ followed by its id, set to True, so marks
        ' made after logon are covered too.
        While r.Read() : g.AddRight("auto_params_" & CStr(r("amkID")), "", "True") : End While
        r.Close()
        ' The new definitions are merged into the rights before the window opens.
        soldaro.pos.Rights.MergeRights(rd)
        Dim f As New frmAutoPrice
        Rows(f, Sub()
                    ' The trim's row is found by the trim held in its Tag, and the current price
                    ' cell is taken from it.
                    Dim cell = CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(x) CType(x.Tag, AutoComplects).ID = c.ID).Cells("itmCurrent")
                    cell.Value = 1450000.0
                    ' EditPrice is non-public and invoked with the edited cell and Nothing.
                    f.GetType().GetMethod("EditPrice", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {cell, Nothing})
                End Sub)
        ' The trim's sale price in the database becomes the typed 1 450 000.
        Assert.That(s.QueryValue("select aclSalePrice from AutoComplects where aclID = @p0", c.ID), [Is].EqualTo(1450000))
    End Sub

    <Test>
    Public Sub PostedReceiptPutsItsLinesInStockAndIsTheSalesNaturalPriceSource()
        ' A new good priced 900 with a Ticks-based article.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Ремень', 900, 0) SELECT @@IDENTITY", "B-" & Now.Ticks))
        ' A sale line of no order (0) for the good, with no natural price set.
        Dim line = s.QueryValue("insert into OrderEntry (oreOrder, oreCode) values (0, @p0) SELECT @@IDENTITY", code)
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 3 : de.Price = 250
        ' The line is added and the receipt posted without an explicit Save first.
        Assert.That(doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' The receipt's movements in division 1 add up to the 3 received.
        Assert.That(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0 and wioDevision = 1", doc.GUID.ToString), [Is].EqualTo(3))
        ' The open sale line receives the receipt's price 250 as its natural low price and the
        ' receipt's GUID as the price's source.
        Assert.That(s.QueryValue("select concat(oreNaturalLowPrice, ' ', oreNaturalSource) from OrderEntry where oreID = @p0", line), [Is].EqualTo("250 " & doc.GUID.ToString))
    End Sub

    ' Провести in a receipt's window posts it with the comment and date typed into the window.
    <Test>
    Public Sub ReceiptPostedFromItsWindowKeepsTheTypedCommentAndDate()
        ' A good with no sale price.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Фильтр', 0) SELECT @@IDENTITY", "K-" & Now.Ticks))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        ' A single line of 1 at 100.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 1 : de.Price = 100
        Assert.That(doc.AddItem(de), [Is].True, s.LastException?.Message)
        ' The main window is shown before OpenMe, so the receipt's window opens as one of its MDI
        ' children.
        soldaro.pos.Program.PrimaryWindow.Show() : doc.OpenMe()
        ' Using disposes the receipt window at the end of the block. The last receipt window among
        ' the children is the one just opened.
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentInvoice).Last()
            ' The fields are looked up on frmWareDocumentSimple rather than on the window's own
            ' type.
            Dim field = Function(n As String) GetType(frmWareDocumentSimple).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
            CType(field("calDate"), DateTimePicker).Value = #3/2/2026#
            CType(field("txtComment"), TextBox).Text = "Поставка 76"
            ' The first item of the toolbar is clicked to post the receipt.
            CType(field("toolMain"), ToolStrip).Items(0).PerformClick()
        End Using
        Dim back As New WareDocument(doc.ID, Nothing)
        ' Date.Date drops the time, so only the typed day is compared, along with the comment and
        ' the posted flag.
        Assert.That(New Object() {back.Comment, back.Date.Date, back.IsCompleted}, [Is].EqualTo(New Object() {"Поставка 76", #3/2/2026#, True}))
    End Sub

    ' Приходная накладная → Добавить автомобиль: the car receipt wizard puts each car on the receipt (good 500003) and opens again while
    ' "Добавить еще один автомобиль" stays checked; the posted receipt lists both cars in Каталог автомобилей with its division and price.
    <Test>
    Public Sub CarsAddedToAReceiptThroughTheWizardAreInTheCatalogOncePosted()
        ' Five digits from Ticks, zero-padded, shared by the model number and both VINs.
        Dim t = CStr(Now.Ticks Mod 100000).PadLeft(5, "0"c)
        ' A model of mark 2 numbered T plus the digits.
        Dim mdl = CInt(s.QueryValue("insert into AutoModels (amdMark, amdTitle, amdNumber, amdVINData) values (2, 'Ceed', @p0, @p0) SELECT @@IDENTITY", "T" & t))
        s.QueryExecute("insert into AutoComplects (aclModel, aclTitle, aclFullTitle, aclSalePrice) values (@p0, 'Luxe', 'Ceed Luxe', 1500000)", mdl)
        ' A colour of mark 2, picked later by id.
        Dim color = CInt(s.QueryValue("insert into AutoColors (acrMark, acrCode, acrTitle) values (2, 'ABP', 'Черный') SELECT @@IDENTITY"))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        ' seen keeps every wizard window already filled, so each one is handled once.
        Dim seen As New List(Of Form), tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                ' Each tick handles only visible wizard windows not yet seen.
                                For Each w In Application.OpenForms.OfType(Of frmAddAutomobile)().Where(Function(x) x.Visible AndAlso Not seen.Contains(x)).ToList()
                                    seen.Add(w)
                                    ' The VIN is typed with dashes. The catalogue is expected to
                                    ' hold it without them, ending in the count of wizards seen.
                                    Field(Of MaskedTextBox)(w, "txtVIN").Text = $"Z94-T{t}X-A{t}{seen.Count}"
                                    Field(Of DevExpress.XtraWizard.WizardControl)(w, "wizPrimary").SetNextPage()
                                    ' Moves past the VIN page, then picks the first trim.
                                    Field(Of ComboBox)(w, "cmbComplectation").SelectedIndex = 0
                                    Dim c = Field(Of ComboBox)(w, "cmbColor") : c.SelectedItem = c.Items.Cast(Of AutoColors).Single(Function(x) x.ID = color)
                                    Field(Of TextBox)(w, "txtEngine").Text = "G4FG" & seen.Count
                                    Field(Of NumericUpDown)(w, "numPrice").Value = 1000000 + seen.Count
                                    ' The "add another" box is checked for the first car only, so
                                    ' the wizard opens exactly twice.
                                    Field(Of CheckBox)(w, "chkAutoNew").Checked = seen.Count < 2
                                    ' Accepts the filled wizard.
                                    w.AcceptButton.PerformClick()
                                Next
                            End Sub
        tm.Start()
        soldaro.pos.Program.PrimaryWindow.Show() : doc.OpenMe()
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentInvoice).Last()
            Dim tools = CType(GetType(frmWareDocumentSimple).GetField("toolMain", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), ToolStrip)
            ' The Добавилть автомобиль button is found by its text. The click returns once no
            ' further wizard opens.
            tools.Items.Cast(Of ToolStripItem).Single(Function(x) x.Text = "Добавить автомобиль").PerformClick()
            ' The timer is stopped before posting, so no later wizard gets filled.
            tm.Stop()
            ' The first toolbar item posts the receipt.
            tools.Items(0).PerformClick()
        End Using
        ' Ordered by VIN, car 1 at 1 000 001 and then car 2 at 1 000 002, both in the receipt's
        ' division.
        Assert.That(s.QueryValue("select group_concat(concat(autoVIN, ' ', otdName, ' ', autoPrice) order by autoVIN separator ', ') from auto_FullCatalog where wdcID = @p0", doc.ID),
                    [Is].EqualTo($"Z94T{t}XA{t}1 Основное подразделение 1000001, Z94T{t}XA{t}2 Основное подразделение 1000002"))
    End Sub

    ' Реализация нового автомобиля → Содержимое → Добавить → Автомобиль из автосалона: the received car picked goes on the sale at its trim's
    ' price, reserved by the sale until its line is removed; posting sells it, Отменить проведение puts it back as reserved.
    <Test>
    Public Sub ShowroomCarPickedForANewCarSaleIsReservedAndSoldOnPosting()
        ' XW8 followed by 14 zero-padded digits, 17 characters in all.
        Dim vin = "XW8" & CStr(Now.Ticks Mod 100000000000000L).PadLeft(14, "0"c)
        Dim mdl = CInt(s.QueryValue("insert into AutoModels (amdMark, amdTitle, amdNumber) values (2, 'Sportage', 'QL') SELECT @@IDENTITY"))
        ' The trim's sale price of 2 100 000 is what the sale line is expected to take.
        Dim cmp = CInt(s.QueryValue("insert into AutoComplects (aclModel, aclTitle, aclFullTitle, aclSalePrice, aclCarModification) values (@p0, 'Prestige', 'Prestige 2.0', 2100000, 1) SELECT @@IDENTITY", mdl))
        ' The car is received (autoAcceptLink is set), and its own price is 1 800 000.
        Dim car = CInt(s.QueryValue("insert into Autos (autoComplect, autoYear, autoVIN, autoEngine, autoCode, autoPrice, autoAcceptLink) values (@p0, 2026, @p1, 'G4NA1', 'S1', 1800000, uuid()) SELECT @@IDENTITY", cmp, vin))
        ' A second car of the trim with no accept link, so it counts as not received.
        Dim unreceived = CInt(s.QueryValue("insert into Autos (autoComplect, autoYear, autoVIN, autoPrice) values (@p0, 2026, @p1, 1800000) SELECT @@IDENTITY", cmp, vin & "U"))
        ' A row in Cars with the same VIN for client 2.
        s.QueryExecute("insert into Cars (carVIN, carModification, carYear, carClient) values (@p0, 1, 2026, 2)", vin)
        ' A sale on a new type 32 contract.
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Getter = 1,
            .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Новый', 32, 1, now()) SELECT @@IDENTITY"))}
        ' Exactly one automobile browser is registered with the program.
        Dim browser = soldaro.shop.Program.Browsers.OfType(Of BrowseAutomobile).Single()
        Assert.That(browser.Applicable(sale), [Is].True)
        Dim listed As Integer() = Nothing
        ' pick opens the browser on the sale. Its handler records the car ids listed, then either
        ' closes the window or double-clicks the car's row.
        Dim pick = Sub(take As Boolean)
                       OnDialog(Of frmAutoSelect)(Sub(f)
                                                      Dim g = CType(GetType(ctrlBrowserAutomobile).GetField("grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Field(Of ctrlBrowserAutomobile)(f, "ctrlAuto")), DataGridView)
                                                      listed = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Tag)).ToArray()
                                                      If Not take Then f.Close() : Return
                                                      Dim row = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Tag) = car).Index
                                                      ' OnCellDoubleClick is non-public, so it is raised
                                                      ' by reflection for column 0 of the car's row.
                                                      GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(0, row)})
                                                  End Sub)
                       browser.Browse(sale)
                   End Sub
        pick(True)
        ' The received car is offered; the unreceived one is not.
        Assert.That(listed, Has.Member(car).And.Not.Member(unreceived))
        ' The second pick only lists the cars and closes.
        pick(False)
        Assert.That(listed, Has.No.Member(car), "a reserved car is not offered again")
        Dim line = sale.Items.Cast(Of OrderEntry).Single()
        ' One line under 500003, count 1, at the trim's price rather than the car's, with the VIN
        ' in its extra data and the car reserved by the sale's id.
        Assert.That({line.Code, line.Count, line.DiscountedPrice, line.GetEx("VIN", ""), s.QueryValue("select autoReserve from Autos where autoID = @p0", car)},
                    [Is].EqualTo(New Object() {500003, 1.0, 2100000.0, vin, sale.ID}))
        ' Removing the line must clear the car's reserve.
        Assert.That(sale.RemoveItem(line), [Is].True)
        Assert.That(s.QueryValue("select autoReserve from Autos where autoID = @p0", car), [Is].EqualTo(DBNull.Value))
        ' The car is picked again before posting.
        pick(True)
        ' KKM is set to 0 only around the posting.
        Dim kkm = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0
        Dim rs = sale.GetDefinition().CompleteDocument(sale, False)
        DevisionServices.CurrentDevice.KKM = kkm
        Assert.That(rs.Exceptions.Select(Function(x) x.Message), [Is].Empty)
        ' Posted: the catalogue shows the sale's id, the sale price 2 100 000 and no reserve.
        Assert.That(s.QueryValue("select concat(ordID, ':', autoSalePrice, ':', ifnull(autoReserve, '-')) from auto_FullCatalog where autoID = @p0", car), [Is].EqualTo($"{sale.ID}:2100000:-"))
        Assert.That(sale.GetDefinition().UncompleteDocument(sale, False).Exceptions.Select(Function(x) x.Message), [Is].Empty)
        ' Unposted: the sale link is cleared and the car is reserved by the sale again.
        Assert.That(s.QueryValue("select concat(ifnull(autoSaleLink, '-'), ':', autoReserve) from Autos where autoID = @p0", car), [Is].EqualTo($"-:{sale.ID}"))
    End Sub

    ' Автосалон → Прайс-лист: an active trim is not drawn grey as an inactive one is (the showroom's flags read back as True/False).
    <Test>
    Public Sub PriceListDoesNotGreyAnActiveTrim()
        s.QueryExecute("update AutoMarks set amkActive = 0 where amkID > 2") ' marks added by other tests have no right registered in this run
        Dim mdl = CInt(s.QueryValue("insert into AutoModels (amdMark, amdTitle, amdNumber) values (2, 'Ceed', 'CD') SELECT @@IDENTITY"))
        ' A trim stored with aclActive 1.
        Dim cmp = CInt(s.QueryValue("insert into AutoComplects (aclModel, aclTitle, aclFullTitle, aclSalePrice, aclActive) values (@p0, 'Classic', 'Classic 1.6', 1500000, 1) SELECT @@IDENTITY", mdl))
        ' One car of the trim, so it appears in the price list.
        s.QueryExecute("insert into Autos (autoComplect, autoYear, autoVIN) values (@p0, 2026, @p1)", cmp, "XWE" & CStr(Now.Ticks Mod 100000000000000L).PadLeft(14, "0"c))
        Dim row = Rows(New frmAutoPrice).Single(Function(r) CType(r.Tag, AutoComplects).ID = cmp)
        ' The row's fore colour must be something other than grey.
        Assert.That(row.ForeColor, [Is].Not.EqualTo(Color.Gray))
    End Sub

    ' The sale's car picker leaves out a car received with Запрет продажи (receipt wizard, car card); Остатки → Автомобили still lists it.
    <Test>
    Public Sub ShowroomSalePickerLeavesOutASaleBarredCar()
        Dim vin = "XW8" & CStr(Now.Ticks Mod 100000000000000L).PadLeft(14, "0"c)
        ' A trim of model 0.
        Dim cmp = CInt(s.QueryValue("insert into AutoComplects (aclModel, aclTitle, aclFullTitle, aclSalePrice, aclCarModification) values (0, 'Luxe', 'Luxe', 2000000, 1) SELECT @@IDENTITY"))
        ' A received car without a sale bar.
        Dim free = CInt(s.QueryValue("insert into Autos (autoComplect, autoYear, autoVIN, autoPrice, autoAcceptLink) values (@p0, 2026, @p1, 1800000, uuid()) SELECT @@IDENTITY", cmp, vin & "F"))
        ' A received car with autoLock 1, the sale bar.
        Dim barred = CInt(s.QueryValue("insert into Autos (autoComplect, autoYear, autoVIN, autoPrice, autoAcceptLink, autoLock) values (@p0, 2026, @p1, 1800000, uuid(), 1) SELECT @@IDENTITY", cmp, vin & "B"))
        ' listed returns the car ids held in the Tags of a browser control's grid rows.
        Dim listed = Function(c As ctrlBrowserAutomobile) CType(GetType(ctrlBrowserAutomobile).GetField("grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(c), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Tag)).ToArray()
        Dim offered As Integer() = Nothing
        OnDialog(Of frmAutoSelect)(Sub(f)
                                       offered = listed(Field(Of ctrlBrowserAutomobile)(f, "ctrlAuto"))
                                       f.Close()
                                   End Sub)
        ' Closing the picker without a choice makes SelectAuto return Nothing.
        Assert.That(New frmAutoSelect().SelectAuto(New Order(0, Nothing)), [Is].Null)
        ' The picker offers the free car but not the barred one.
        Assert.That(offered, Has.Member(free).And.No.Member(barred))
        ' A browser control created on its own and reloaded, not tied to any sale.
        Dim stock As New ctrlBrowserAutomobile
        stock.ReloadItems()
        ' Unbound to a sale, it lists both cars.
        Assert.That(listed(stock), Has.Member(free).And.Member(barred))
    End Sub

    ' Реализация → Содержимое → Добавить → По приходной накладной: the receipt's lines are sold under the system good 500017, of a good type
    ' the sale window draws, each with its unit.
    <Test>
    Public Sub SaleTakesAReceiptsLinesUnderItsSystemGoodWithTheirUnit()
        ' A good with unit 796.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType, tvEd) values (@p0, 'Свеча', 0, 796) SELECT @@IDENTITY", "S-" & Now.Ticks))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        ' A receipt line of 4 at 150, added without posting.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 4 : de.Price = 150
        Assert.That(doc.AddItem(de), [Is].True, s.LastException?.Message)
        ' The sale is never saved.
        Dim sale As New Order(0, Nothing) With {.Devision = 1}
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' The timer stops only inside the loop, so it keeps ticking until
                               ' the receipts window appears.
                               For Each f In Application.OpenForms.OfType(Of frmWareIOInvoices)().ToList()
                                   t.Stop()
                                   ' c_selected is set by reflection to the reloaded receipt.
                                   ' DialogResult OK then closes the modal window.
                                   GetType(frmWareIOInvoices).GetField("c_selected", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, New WareDocument(doc.ID, Nothing))
                                   f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        Call New soldaro.buh.GoodBrowsePerInvoice().Browse(sale)
        ' FillItems must succeed after the browse.
        Assert.That(sale.FillItems(), [Is].True)
        Dim line As OrderEntry = sale.Items(1)
        ' One line under 500017, its good named Погашение разницы and of a type in GoodTypes,
        ' while the line keeps the receipt good's name, the unit шт and the count 4.
        Assert.That(New Object() {sale.Items.Count, line.Code, line.GoodData.Name, GoodTypes.Contains(CStr(line.GoodData.Type)), line.Name, line.EdName, line.Count},
                    [Is].EqualTo(New Object() {1, 500017, "Погашение разницы", True, "Свеча", "шт", 4.0}))
    End Sub

    <Test>
    Public Sub CustomerReturnBringsTheGoodBackAndTakesItOffTheSale()
        ' A new good priced 700.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Генератор', 700, 0) SELECT @@IDENTITY", "G-" & Now.Ticks))
        Dim sale As New Order(0, Nothing) With {.Devision = 1}
        ' 2 of the good at 700.
        Dim line As New OrderEntry(0) With {.Code = code, .Name = "Генератор", .Count = 2, .SalePrice = 700, .DiscountedPrice = 700, .PayCoeficent = 1, .Devision = 1, .GoodData = New GoodData(code)}
        Assert.That(sale.AddItem(line), [Is].True, s.LastException?.Message)
        ' The sale is marked completed directly by SQL.
        s.QueryExecute("update Orders set ordCompleted = now() where ordID = @p0", sale.ID)
        Dim ret As New WareDocument(0, Nothing) With {.Type = 4, .Devision = 1, .Warehouse = 1}
        ' returnorder in the return's extra data names the sale.
        ret.SetEx("returnorder", CStr(sale.ID))
        ' returnid ties the return line to the sale line. No count is set on the return line.
        Dim de = ret.CreateItem(code) : de.Devision = 1 : de.Price = 700 : de.ExSet("returnid", CStr(line.ID))
        Assert.That(ret.AddItem(de) AndAlso ret.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' Stock goes back by 1, the sale line goes from 2 to 1, and the sale's total becomes 1 ×
        ' 700.
        Assert.That({CDbl(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0", ret.GUID.ToString)), CDbl(s.QueryValue("select oreCount from OrderEntry where oreID = @p0", line.ID)),
                     CDbl(s.QueryValue("select ordSumm from Orders where ordID = @p0", sale.ID))}, [Is].EqualTo({1.0, 1.0, 700.0}))
    End Sub

    <Test>
    Public Sub ClosedReclamationIsSoldBackToTheVendorAtTheReceiptPriceAndListsAsAccepted()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Насос', 6000, 0) SELECT @@IDENTITY", "P-" & Now.Ticks))
        ' A client of type 2 named Поставщик.
        Dim ven = s.QueryValue("insert into Clients (clType, clName, clRegDate) values (2, 'Поставщик', now()) SELECT @@IDENTITY")
        ' A type 30 contract of that client.
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Поставка', 30, @p0, now()) SELECT @@IDENTITY", ven))
        ' A receipt on the contract, which the reclamation entry below refers to.
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1, .Contract = k}
        Assert.That(doc.Save(Nothing), [Is].True)
        Dim r As New Reclamations(0) With {.Code = code, .Art = "P1", .Name = "Насос", .Count = 1, .Devision = 1, .VendorContract = k}
        Assert.That(r.Save(), [Is].True, s.LastException?.Message)
        ' The in-work and sent times are set directly by SQL.
        s.QueryExecute("update Reclamations set recInWork = now(), recSended = now() where recID = @p0", r.ID)
        ' The entry names the receipt at a price of 4000, not the good's 6000.
        s.QueryExecute("insert into ReclamationEntry (reeReclamation, reeVendorContract, reeDocument, reeDocumentDate, reeCode, reeName, reeCount, reePrice) values (@p0, @p1, @p2, now(), @p3, 'Насос', 1, 4000)", r.ID, k, doc.ID, code)
        Dim f As New frmReclamationClose, t As New Timer With {.Interval = 300}
        ' A one-shot timer clicks OK 300 ms after the start, while CloseReclamation waits.
        AddHandler t.Tick, Sub()
                               t.Stop()
                               CType(GetType(frmReclamationClose).GetField("_btnOK", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Button).PerformClick()
                           End Sub
        t.Start()
        ' The reclamation is passed inside a one-item list.
        Dim closed = f.CloseReclamation({New Reclamations(r.ID)}.ToList())
        f.Dispose()
        Assert.That(closed, [Is].True)
        ' A type 2 order whose line names the reclamation, with total 4000 and completed. The
        ' pattern ends at the next <, so id 12 does not match <reclamation>123<.
        Assert.That(s.QueryValue("select concat(ordSumm, ' ', ordCompleted is not null) from Orders join OrderEntry on oreOrder = ordID where ordType = 2 and oreEx like concat('%<reclamation>', @p0, '<%')", r.ID), [Is].EqualTo("4000 1"))
        Assert.That(New Reclamations(r.ID).Closed <> Nothing, [Is].True)
    End Sub

    <Test>
    Public Sub SupplyDocumentOnAnInternalBalanceContractWritesItsValueOff()
        ' A new good priced 500.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Диск', 500, 0) SELECT @@IDENTITY", "I-" & Now.Ticks))
        ' A type 31 contract of client 0.
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Снабжение', 31, 0, now()) SELECT @@IDENTITY"))
        ' A type 12 document on that contract.
        Dim doc As New WareDocument(0, Nothing) With {.Type = 12, .Devision = 1, .Warehouse = 1, .Contract = k}
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 4 : de.Price = 250
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' Stock rises by the 4 of the line.
        Assert.That(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0", doc.GUID.ToString), [Is].EqualTo(4))
        ' The contract's internal balance moves by 4 × 250 = 1000 out, as −1000.
        Assert.That(s.QueryValue("select iioSumm from MoneyIOInternal where iioLink = @p0 and iioContract = @p1", doc.GUID.ToString, k), [Is].EqualTo(-1000))
    End Sub

    <Test>
    Public Sub StockDistributionMovesAFoldersStockFromUnlistedDivisionsToItsOwnAndPosts()
        ' A new warehouse for this test alone.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName) values ('Распределение') SELECT @@IDENTITY"))
        ' Three divisions, A, B and C, of that warehouse.
        Dim devs = {"A", "B", "C"}.Select(Function(n) CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values (@p0, @p1) SELECT @@IDENTITY", n, wh))).ToArray()
        ' The good sits in folder 7000 plus the warehouse id.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType, tvParent) values (@p0, 'Фильтр', 0, @p1) SELECT @@IDENTITY", "R-" & Now.Ticks, 7000 + wh))
        ' 6 in stock at A and 1 at B.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 6, @p1), (@p0, 1, @p2)", code, devs(0), devs(1))
        ' The folder is assigned to B and C, leaving A unlisted.
        s.QueryExecute("insert into GoodsFolderDevisions (gdbFolder, gdbDevision) values (@p0, @p1), (@p0, @p2)", 7000 + wh, devs(1), devs(2))
        ' The program reads its divisions once a run: ones made after that are unknown to the window and to posting.
        For Each d In devs : Devisions(d) = New Devision(d) : Next
        Try
            ' As CreateReduce does once a warehouse is chosen: the worker builds the document, which opens; Провести.
            Dim f As New frmReduceGoodsBuildProcess
            ' The worker is started with the warehouse before ShowDialog, so the dialog runs while
            ' the document is built.
            CType(GetType(frmReduceGoodsBuildProcess).GetField("_wrkDo", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), ComponentModel.BackgroundWorker).RunWorkerAsync(New soldaro.pos.Warehouse(wh))
            f.ShowDialog() : f.Dispose()
            ' The last distribution window among the MDI children is posted through its accept
            ' button and disposed by Using.
            Using w = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentReduceGoods).Last()
                CType(GetType(frmWareIODocumentReduceGoods).GetField("_btnAccept", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(w), ToolStripButton).PerformClick()
            End Using
        Finally
            For Each d In devs : Devisions.Remove(d) : Next
        End Try
        ' A is emptied, and its 6 are split between B and C: B 1 + 3 = 4, C 3.
        Assert.That(devs.Select(Function(d) CDbl(s.QueryValue("select wicCount from shop_GoodEnds where wicGood = @p0 and wicDevision = @p1", code, d))), [Is].EqualTo({0.0, 4.0, 3.0}))
        ' Three posted type 42 documents carry the good.
        Assert.That(s.QueryValue("select count(*) from WareDocuments join WareDocumentsEntry on wdeDocument = wdcID where wdeCode = @p0 and wdcType = 42 and wdcCompleted is not null", code), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub ClosedCheckPacketPostsTheSurplusAsASupplyDocumentOnTheContract()
        ' A good with low price 600.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Колодки', 900, 600, 0) SELECT @@IDENTITY", "P-" & Now.Ticks))
        ' A type 30 contract whose extra data turns the toware policy on.
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contType, contSigned, contEx) values ('Поставка', 30, now(), @p0) SELECT @@IDENTITY", "<data><invoicepolitics><toware active=""True"" notify="""" /></invoicepolitics></data>"))
        Dim src As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1, .Contract = k}
        ' A receipt line of 4 with no price.
        Dim de = src.CreateItem(code) : de.Devision = 1 : de.Count = 4
        ' The receipt is saved with its line but not posted.
        Assert.That(src.Save(Nothing) AndAlso src.AddItem(de), [Is].True, s.LastException?.Message)
        ' Counted 5 of the 4 delivered: the packet made ready stays open for its closer.
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision, wchReady) values (@p0, 1, 1, now()) SELECT @@IDENTITY", src.ID))
        ' The packet's line expects 4 and is linked to the receipt's line.
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision, wceLink) values (@p0, @p1, 'Колодки', 4, 1, @p2) SELECT @@IDENTITY", chk, code, de.ID)
        ' 5 counted, one more than the 4 delivered.
        s.QueryExecute("insert into WareCheckCounts (wccComputer, wccEntry, wccCount) values ('pc', @p0, 5)", entry)
        ' The database function reports the packet as having problems.
        Assert.That(s.QueryValue("select warecheck_haveproblems(@p0)", chk), [Is].EqualTo(1))
        Dim dlg As frmWareCheckCloseInvoice = Nothing
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               ' The handler clicks OK in any close-invoice dialog that is open
                               ' and keeps a reference to it.
                               For Each f In Application.OpenForms.OfType(Of frmWareCheckCloseInvoice)().ToList()
                                   dlg = f
                                   CType(f.GetType().GetField("_btnOK", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        ' Closer 0 closes the packet.
        Dim closed = WareCheckCloser.GetCloser(0).DoClose(New WareCheck(chk, Nothing))
        ' The dialog is disposed if one appeared.
        dlg?.Dispose()
        Assert.That(closed, [Is].True, s.LastException?.Message)
        ' A type 12 document on the contract.
        Dim doc As New WareDocument(CInt(s.QueryValue("select wdcID from WareDocuments where wdcType = 12 and wdcContract = @p0", k)), Nothing)
        Assert.That(doc.IsCompleted, [Is].True)
        ' The surplus is 5 − 4 = 1.
        Assert.That(s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0", doc.GUID.ToString), [Is].EqualTo(1))
        ' The internal movement whose description starts with Гашение is −600, 1 × the low price
        ' 600.
        Assert.That(s.QueryValue("select iioSumm from MoneyIOInternal where iioLink = @p0 and iioDescription like 'Гашение%'", doc.GUID.ToString), [Is].EqualTo(-600))
        ' The packet line records the action toware.
        Assert.That(s.QueryValue("select wceAction from WareCheckEntry where wceID = @p0", entry), [Is].EqualTo("toware"))
    End Sub

    ' A packet closed from the packets journal (Закрыть пакеты) names the login that closed it.
    <Test>
    Public Sub CheckPacketClosedFromTheJournalNamesItsCloser()
        ' A receipt saved without lines.
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision) values (@p0, 1, 1) SELECT @@IDENTITY", doc.ID))
        ' ClosePacket is static and is given the packet object.
        Assert.That(frmWareCheck.ClosePacket(New WareCheck(chk, Nothing)), [Is].True, s.LastException?.Message)
        ' wchCloser holds the login admin, not a display name.
        Assert.That(s.QueryValue("select wchCloser from WareCheck where wchID = @p0", chk), [Is].EqualTo("admin"))
    End Sub

    ' A transfer's packet counted 3 of the 2 sent: closing it takes the surplus from the sender's stock to the destination.
    <Test>
    Public Sub ClosedCheckPacketOfATransferMovesTheSurplusFromTheSendersStockToTheDestination()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Ремень', 700, 0) SELECT @@IDENTITY", "M-" & Now.Ticks))
        ' 5 at division 1 at price 400.
        s.QueryExecute("insert into WareIO (wioLink, wioGood, wioCount, wioDevision, wioPrice) values (uuid(), @p0, 5, 1, 400)", code)
        Dim dest = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values ('Получатель излишка', 1) SELECT @@IDENTITY"))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 1, .Devision = 1, .Warehouse = 1}
        doc.SetEx("destination", CStr(dest))
        ' The transfer takes 2 out of division 1.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = -2 : de.Price = 400
        ' The transfer is saved with its line but not posted.
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de), [Is].True, s.LastException?.Message)
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision, wchReady) values (@p0, 1, 1, now()) SELECT @@IDENTITY", doc.ID))
        ' The packet's line expects 2 and is linked to the transfer's line.
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision, wceLink) values (@p0, @p1, 'Ремень', 2, 1, @p2) SELECT @@IDENTITY", chk, code, de.ID)
        ' 3 counted, one more than the 2 sent.
        s.QueryExecute("insert into WareCheckCounts (wccComputer, wccEntry, wccCount) values ('pc', @p0, 3)", entry)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               ' OK is clicked in any open moving-closer dialog.
                               For Each f In Application.OpenForms.OfType(Of frmWareCheckCloserMoving)().ToList()
                                   CType(f.GetType().GetField("_btnOK", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        ' Closer 1 closes the packet.
        Assert.That(WareCheckCloser.GetCloser(1).DoClose(New WareCheck(chk, Nothing)), [Is].True, s.LastException?.Message)
        ' Under the packet's GUID, ordered by count: −1 from division 1 and +1 to the destination,
        ' the surplus 3 − 2 = 1.
        Assert.That(s.QueryValue("select group_concat(concat(wioDevision, ' ', wioCount) order by wioCount separator ', ') from WareIO join WareCheck on wchGUID = wioLink where wchID = @p0", chk),
                    [Is].EqualTo("1 -1, " & dest & " 1"))
    End Sub

    <Test>
    Public Sub WriteOffPostedFromItsWindowBooksTheLossAndListsAmongDropsWithItsTotalAndComment()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Щетка', 150, 0) SELECT @@IDENTITY", "W-" & Now.Ticks))
        ' 5 in stock at price 100.
        s.QueryExecute("insert into WareIO (wioLink, wioGood, wioCount, wioDevision, wioPrice) values (uuid(), @p0, 5, 1, 100)", code)
        ' Division 1's extra data is kept and restored in Finally.
        Dim ex = s.QueryValue("select otdEx from Devision where otdID = 1")
        ' A type 501 contract of client 0, named in division 1's extra data.
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Инвентаризации', 501, 0, now()) SELECT @@IDENTITY"))
        s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", "<data><inventarisations>" & k & "</inventarisations></data>")
        Try
            ' A type 11 document with no division set on it.
            Dim doc As New WareDocument(0, Nothing) With {.Type = 11, .Comment = "Бой " & Now.Ticks}
            ' The first write-off is 2 at 100.
            Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = -2 : de.Price = 100
            Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de), [Is].True, s.LastException?.Message)
            ' Posted, unposted, its write-off changed to 3 and posted again, in the window the journal opens.
            Dim f As New frmWareIODocumentCorrect, flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            ' run invokes a non-public method with the given argument and Nothing.
            Dim run = Sub(m As String, a As Object) GetType(frmWareIODocumentCorrect).GetMethod(m, flags).Invoke(f, {a, Nothing})
            f.OpenDocument(New WareDocument(doc.ID, Nothing))
            ' Post, then unpost.
            run("btnAccept_Click", Nothing) : run("btnUnAccept_Click", Nothing)
            Dim cell = CType(GetType(frmWareIODocumentCorrect).GetField("_grdItems", flags).GetValue(f), Xceed.Grid.GridControl).DataRows(0).Cells("itmOut")
            ' The write-off is changed to 3 in the grid, pushed through EditOutput, then posted
            ' again.
            cell.Value = 3 : run("EditOutput", cell) : run("btnAccept_Click", Nothing)
            f.Close()
            ' Stock is 5 − 3 = 2, and the money is −300 = 3 × 100 once, so the first posting was
            ' fully reversed.
            Assert.That({CDbl(s.QueryValue("select sum(wioCount) from WareIO where wioGood = @p0", code)), CDbl(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0 and pioContract = @p1", doc.GUID.ToString, k))}, [Is].EqualTo({2.0, -300.0}))
            Dim j As New frmWareIOJournalDrops
            Dim row = Rows(j, AddressOf j.ShowJournal).Single(Function(r) CInt(r.Cells("itmID").Value) = doc.ID)
            ' The drops journal shows the type name, the comment and the total −300.
            Assert.That({row.Cells("itmType").Value, row.Cells("itmComment").Value, row.Cells("itmSumm").Value}, [Is].EqualTo({"Пересортица/списание/убытки", doc.Comment, -300.0}))
        Finally
            s.QueryExecute("update Devision set otdEx = @p0 where otdID = 1", ex)
        End Try
    End Sub

    <Test>
    Public Sub ReceiptShortageClosedWithACorrectingInvoiceIsReturnedToTheVendorAndListsInTheReturnsJournal()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фара', 3000, 0) SELECT @@IDENTITY", "V-" & Now.Ticks))
        Dim ven = s.QueryValue("insert into Clients (clType, clName, clRegDate) values (2, 'Поставщик', now()) SELECT @@IDENTITY")
        ' A type 30 contract whose extra data turns the drop policy on.
        Dim k = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned, contEx) values ('Поставка', 30, @p0, now(), '<data><invoicepolitics><drop active=""True"" notify="""" /></invoicepolitics></data>') SELECT @@IDENTITY", ven))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1, .Contract = k}
        ' 5 at 2000.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 5 : de.Price = 2000
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        ' A ready packet for the posted receipt.
        Dim chk As New WareCheck(CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision, wchReady) values (@p0, 1, 1, now()) SELECT @@IDENTITY", doc.ID)))
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision, wceLink) values (@p0, @p1, 'Фара', 5, 1, @p2) SELECT @@IDENTITY", chk.ID, code, de.ID)
        ' 4 counted against the 5 delivered.
        s.QueryExecute("insert into WareCheckCounts (wccEntry, wccCount) values (@p0, 4)", entry)
        ' The results are read once and used for the action.
        Dim results = WareCheckCloser.GetResults(chk), cont As New Contract(k)
        ' The first action offered for the first result.
        Dim act = CloserInvoiceAction.GetActions(doc, cont, results(0))(0)
        ' The action must be drop, and DoAction runs only if it is.
        Assert.That(act.ID = "drop" AndAlso act.DoAction(doc, cont, chk, results), [Is].True, s.LastException?.Message)
        ' A type 15 document on the contract.
        Dim ret = s.QueryValue("select wdcGUID from WareDocuments where wdcType = 15 and wdcContract = @p0", k).ToString()
        ' The shortage is −1, its value 1 × 2000 is −2000, and the returns journal row names the
        ' packet, the receipt and −2000.
        Assert.That({s.QueryValue("select sum(wioCount) from WareIO where wioLink = @p0", ret), s.QueryValue("select iioSumm from MoneyIOInternal where iioLink = @p0", ret),
                     s.QueryValue("select concat(wchID, ' ', srcID, ' ', wdcSum) from WareIOJournal_VendorReturnsKFS where wdcContract = @p0", k)}, [Is].EqualTo({-1, -2000, chk.ID & " " & doc.ID & " -2000"}))
    End Sub

    ' Списание со списанием долга applied, undone and applied again to a packet writes its shortage's debt off once.
    <Test>
    Public Sub ShortageWrittenOffWithItsDebtUndoneAndAppliedAgainWritesTheDebtOffOnce()
        ' A new good priced 3000.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фара', 3000, 0) SELECT @@IDENTITY", "X-" & Now.Ticks))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 5 : de.Price = 2000
        ' The receipt of 5 at 2000 is posted.
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        Dim chk As New WareCheck(CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision, wchReady) values (@p0, 1, 1, now()) SELECT @@IDENTITY", doc.ID)))
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision, wceLink) values (@p0, @p1, 'Фара', 5, 1, @p2) SELECT @@IDENTITY", chk.ID, code, de.ID)
        ' 4 counted against 5.
        s.QueryExecute("insert into WareCheckCounts (wccEntry, wccCount) values (@p0, 4)", entry)
        ' The results are read once and reused for both DoAction calls.
        Dim results = WareCheckCloser.GetResults(chk), act As New CloserInvoiceActionDropWithMoney
        ' Yes is set up for the question the undo asks.
        OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick()) ' the undo reopens the packet
        ' Apply, undo and apply again, each running only if the call before it returned True.
        Assert.That(act.DoAction(doc, Nothing, chk, results) AndAlso act.UnAction(chk) AndAlso act.DoAction(doc, Nothing, chk, results), [Is].True, s.LastException?.Message)
        ' The debt written off is −2000 once (1 × 2000), not −4000.
        Assert.That(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0", chk.GUID.ToString), [Is].EqualTo(-2000))
    End Sub

    ' Opens a receipt's check packet as the packet journal does and gives its window.
    Private Function OpenCheck(chk As Integer) As frmWareCheck
        ' The MDI children are listed before Open, as in the packet test above.
        Dim before = soldaro.pos.Program.PrimaryWindow.MdiChildren.ToList()
        Call New WareCheck(chk, Nothing).Open()
        ' The only new child, cast to the check window.
        Return CType(soldaro.pos.Program.PrimaryWindow.MdiChildren.Except(before).Single(), frmWareCheck)
    End Function

    <Test>
    Public Sub ScanInTheCheckWindowCountsThePacketsLineOfThatGoodAndListsInItsJournal()
        ' A new good priced 500.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фильтр', 500, 0) SELECT @@IDENTITY", "S-" & Now.Ticks))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        ' A receipt saved without lines.
        Assert.That(doc.Save(Nothing), [Is].True)
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision) values (@p0, 1, 1) SELECT @@IDENTITY", doc.ID))
        ' A packet line expecting 2.
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision) values (@p0, @p1, 'Фильтр', 2, 1) SELECT @@IDENTITY", chk, code)
        ' The good's EAN, then the label of a good the packet does not hold (not counted).
        Dim f = OpenCheck(chk)
        ' The scans run inside Rows, and the history grid is read afterwards.
        Dim journal = Rows(f, Sub()
                                  ' The EAN scan names the good.
                                  f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("1", "4600000000015") With {.IsEAN = True, .Goods = {CStr(code)}})
                                  ' The second scan names a good the packet does not hold.
                                  f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("2", "D999999") With {.Goods = {"999999"}})
                              End Sub, "_grdHistory")
        f.Dispose()
        ' One count of 1, with source 3 and the scanned code.
        Assert.That(s.QueryValue("select group_concat(concat(wccCount, ' ', wccSource, ' ', wccSourceData)) from WareCheckCounts join WareCheckEntry on wceID = wccEntry where wceDocument = @p0", chk), [Is].EqualTo("1 3 4600000000015"))
        ' The transit entry for the packet is −1.
        Assert.That(s.QueryValue("select sum(wteCount) from WareTransitEntry where wtePacket = @p0", chk), [Is].EqualTo(-1))
        ' Only the EAN scan is in the journal.
        Assert.That(journal.Select(Function(r) r.Cells("hisCode").Value & " " & r.Cells("hisMode").Value), [Is].EqualTo({code & " EAN"}))
    End Sub

    <Test>
    Public Sub CountOfACombinedReceiptQueuesTheBranchsShareToTheDivisionTakingInTheGoodsFolder()
        ' A new warehouse with a short name.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName, whShotName) values ('Филиал', 'Ф') SELECT @@IDENTITY"))
        ' Two divisions of it, Склад and Приёмка.
        Dim devs = {"Склад", "Приёмка"}.Select(Function(n) CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values (@p0, @p1) SELECT @@IDENTITY", n, wh))).ToArray()
        ' The good sits in folder 8000 plus the warehouse id.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType, tvParent) values (@p0, 'Фара', 0, @p1) SELECT @@IDENTITY", "C-" & Now.Ticks, 8000 + wh))
        ' The folder is assigned to Приёмка.
        s.QueryExecute("insert into GoodsFolderDevisions (gdbFolder, gdbDevision) values (@p0, @p1)", 8000 + wh, devs(1))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        ' 5 received, with no price.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 5
        Assert.That(doc.Save(Nothing) AndAlso doc.AddItem(de), [Is].True, s.LastException?.Message)
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision) values (@p0, 1, 1) SELECT @@IDENTITY", doc.ID))
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision, wceLink) values (@p0, @p1, 'Фара', 5, 1, @p2) SELECT @@IDENTITY", chk, code, de.ID)
        ' Of the 5 received, 2 stay here and 3 go on to the branch; 4 counted fill this warehouse's 2 first.
        s.QueryExecute("insert into WareCheckEntryReduce (wcerEntry, wcerDestination, wcerCount) values (@p0, 1, 2), (@p0, @p1, 3)", entry, wh)
        ' The logistics queue's session is set by the WMS part's connector in the program.
        Dim wms = soldaro.wms.ext.Program.Session
        ' The new divisions are added to Devisions and removed in Finally.
        For Each d In devs : Devisions(d) = New Devision(d) : Next
        soldaro.wms.ext.Program.Session = s
        Try
            Dim f = OpenCheck(chk)
            Rows(f, Sub()
                        ' The first row's Tag is the packet line object.
                        Dim line = CType(GetType(frmWareCheck).GetField("_grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Xceed.Grid.GridControl).DataRows(0).Tag
                        ' AddCount is called by reflection on the line with the four shown
                        ' arguments after the count of 4.
                        Assert.That(line.GetType().GetMethod("AddCount").Invoke(line, {4.0, 0, "", True, False}), [Is].True)
                    End Sub)
            f.Dispose()
        Finally
            For Each d In devs : Devisions.Remove(d) : Next
            soldaro.wms.ext.Program.Session = wms
        End Try
        ' One queue row: the branch warehouse, Приёмка and 2. Of the 4 counted, 2 fill the local
        ' share and 2 go on.
        Assert.That(s.QueryValue("select group_concat(concat(queueDestinationWH, ' ', queueDestinationDevision, ' ', queueCount)) from WMSQueueIO join WareCheckEntry on wceGUID = queueLink where wceID = @p0", entry),
                    [Is].EqualTo(wh & " " & devs(1) & " 2"))
    End Sub

    <Test>
    Public Sub CountHistoryOfAPacketLineListsEachCountWithItsAuthorAndComputer()
        ' A new good with no price.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Лампа', 0) SELECT @@IDENTITY", "H-" & Now.Ticks))
        ' A packet with source 0.
        Dim chk = CInt(s.QueryValue("insert into WareCheck (wchSource, wchWarehouse, wchDevision) values (0, 1, 1) SELECT @@IDENTITY"))
        Dim entry = s.QueryValue("insert into WareCheckEntry (wceDocument, wceCode, wceName, wceCount, wceDevision) values (@p0, @p1, 'Лампа', 3, 1) SELECT @@IDENTITY", chk, code)
        ' 2 from pc1 a minute ago and 1 from pc2 now.
        s.QueryExecute("insert into WareCheckCounts (wccEntry, wccCount, wccComputer, wccDate) values (@p0, 2, 'pc1', now() - interval 1 minute), (@p0, 1, 'pc2', now())", entry)
        Dim h As New frmWareCheckHistory, got As List(Of String) = Nothing, t As New Timer With {.Interval = 200}
        ' A one-shot timer reads the history grid and closes the window.
        AddHandler t.Tick, Sub()
                               t.Stop()
                               got = CType(GetType(frmWareCheckHistory).GetField("_grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(h), Xceed.Grid.GridControl).DataRows.
                                   Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmCount").Value & " " & r.Cells("itmUser").Value & " " & r.Cells("itmComp").Value)).ToList()
                               h.Close()
                           End Sub
        t.Start()
        ' A new GUID, the good's code and the packet id are passed.
        h.ShowHistory(Guid.NewGuid(), code, chk)
        h.Dispose()
        Dim who = s.QueryValue("select mngName from Managers where mngUID = 'admin'")
        ' Oldest first, each row with the display name and the computer.
        Assert.That(got, [Is].EqualTo({"2 " & who & " pc1", "1 " & who & " pc2"}))
    End Sub
    ' The cash-contract picker (kkm_opers_access 3) lists a cash desk assigned to a division where the admin holds the administrator's role, which is in role group 1.
    <Test>
    Public Sub CashContractPickerListsTheCashDeskOfTheAdminsDivision()
        ' contAssign is one above both the highest division id and the highest warehouse id, so it
        ' is unused in both tables.
        Dim desk = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contAssign) select 'Касса отдела', 0, 0, greatest((select max(otdID) from Devision), (select max(whID) from Warehouse)) + 1 SELECT @@IDENTITY"))
        ' A division whose id is that contAssign.
        s.QueryExecute("insert into Devision (otdID, otdName, otdWarehouse) select contAssign, 'Отдел кассы', 0 from Contract where contID = @p0", desk)
        ' Admin holds role 1 in it over a wide range of time.
        s.QueryExecute("insert into DevisionManagers (devmDeivision, devmManager, devmRole, devmBegins, devmEnds) select contAssign, 'admin', 1, '2000-01-01', '2100-01-01' from Contract where contID = @p0", desk)
        Using f As New soldaro.buh.frmSelectKKMContract
            ' SetKKMRights is called with 1.
            f.SetKKMRights(1)
            ' LoadItems is non-public and invoked directly.
            f.GetType().GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
            ' The desk is listed exactly once.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Count(Function(r) CInt(r.Tag) = desk), [Is].EqualTo(1))
        End Using
    End Sub

    ' The jobs that read the database objects their code names and those of a fresh database.
    Private Function NewGood(price As Double) As Integer
        ' Inserts a good with the given price and a Ticks-based article, and returns its code.
        Return CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Щётка', @p1, 0) SELECT @@IDENTITY", "W-" & Now.Ticks, price))
    End Function

    <Test>
    Public Sub QuickSaleScanTakesTheWarehousePriceWithoutAnError()
        Dim code = NewGood(450)
        ' The main window's error list.
        Dim log = Field(Of ListView)(soldaro.pos.Program.PrimaryWindow, "lstError")
        ' The number of errors already listed, taken before the scan.
        Dim before = log.Items.Count, f As New frmQuickSale, line As OrderEntry = Nothing
        Rows(f, Sub()
                    ' The barcode is 46 followed by the code, and it names the good.
                    f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("1", "46" & code) With {.Goods = {CStr(code)}})
                    ' The single line of the window's order.
                    line = Field(Of Order)(f, "c_order").Items.Cast(Of OrderEntry).Single()
                End Sub, "_grdBasket")
        ' The line has the good's code, price 450, and no new error in the list.
        Assert.That({line.Code, line.SalePrice, log.Items.Count - before}, [Is].EqualTo({code, 450.0, 0}))
    End Sub

    <Test>
    Public Sub LegalEntitySavesAfterItsINNKPPCheckAndASecondHeadCompanyIsRefused()
        ' d is nine digits from Ticks, and w holds the nine weights.
        Dim d = (Now.Ticks Mod 1000000000).ToString("000000000"), w = {2, 4, 10, 3, 5, 9, 4, 6, 8}
        ' The check digit is the weighted sum mod 11 mod 10. For example, d = 000000001 gives 1 ×
        ' 8 = 8 and the INN 0000000018.
        Dim inn = d & Enumerable.Range(0, 9).Sum(Function(i) Val(d(i)) * w(i)) Mod 11 Mod 10
        ' Client type 2.
        Dim ul = CType(soldaro.shop.Program.ClientTypes("2"), ClientType), refused As String = Nothing
        ' fill types the INN, KPP, names and account, then clicks OK.
        Dim fill = Sub(f As frmClientUL, kpp As String)
                       Field(Of TextBox)(f, "txtINN").Text = inn : Field(Of TextBox)(f, "txtKPP").Text = kpp
                       Field(Of TextBox)(f, "txtFullName").Text = "ООО Тест " & kpp : Field(Of TextBox)(f, "txtName").Text = "Тест " & kpp
                       Field(Of TextBox)(f, "txtNumber").Text = "40702810000000000001"
                       Field(Of Button)(f, "btnOK").PerformClick()
                   End Sub
        ' The first company uses KPP 770101001.
        OnDialog(Of frmClientUL)(Sub(f) fill(f, "770101001"))
        Dim first As New Client(0) With {.Type = 2}
        ' The save succeeds and the KPP is stored under the INN.
        Assert.That(ul.EditClient(first) AndAlso CStr(s.QueryValue("select clKPP from Clients where clINN = @p0", inn)) = "770101001", [Is].True)
        ' The second company has the same INN and another KPP; the error on the INN field is read
        ' before the window is closed.
        OnDialog(Of frmClientUL)(Sub(f)
                                     fill(f, "771001001")
                                     refused = Field(Of ErrorProvider)(f, "errProv").GetError(Field(Of TextBox)(f, "txtINN")) : f.Close()
                                 End Sub)
        ' EditClient returns False for the second company.
        Assert.That(ul.EditClient(New Client(0) With {.Type = 2}), [Is].False)
        Assert.That(refused, [Is].EqualTo("Нельзя по одному контрагенту регистрировать несколько головных предприятий"))
    End Sub

    ' A user without client_edit opening an existing head company finds its filled short name locked.
    <Test>
    Public Sub HeadCompanysFilledShortNameStaysLockedForAUserWithoutTheClientEditRight()
        ' A head company that already exists.
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clFullName, clINN, clKPP, clRegDate) values (2, 'Тест', 'ООО Тест', '7707083893', '770101001', now()) SELECT @@IDENTITY"))
        ' The current manager's extra data.
        Dim ex = soldaro.pos.ManagersService.CurrentManager.Ex, locked = False
        ' A client_edit element is added under rights, creating rights first if it is missing.
        Dim own = If(ex("data")("rights"), ex("data").AppendChild(ex.CreateElement("rights"))).AppendChild(ex.CreateElement("client_edit"))
        ' client_edit is set to False.
        own.InnerText = "False"
        OnDialog(Of frmClientUL)(Sub(f)
                                     ' Reads whether the short name is read-only, then closes the
                                     ' window.
                                     locked = Field(Of TextBox)(f, "txtName").ReadOnly : f.Close()
                                 End Sub)
        CType(soldaro.shop.Program.ClientTypes("2"), ClientType).EditClient(New Client(cl))
        ' The added right is removed again after the edit.
        own.ParentNode.RemoveChild(own)
        Assert.That(locked, [Is].True)
    End Sub

    <Test>
    Public Sub DocumentWizardFindsAClientWithSales()
        ' The client's name carries Ticks, so only this client matches the search.
        Dim name = "Пакетов " & Now.Ticks
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clINN, clRegDate) values (2, @p0, '7707083893', now()) SELECT @@IDENTITY", name))
        ' One order for the client.
        s.QueryExecute("insert into Orders (ordClient, ordDevision) values (@p0, 1)", cl)
        Dim f As New frmDocumentWizard
        ' The search runs inside Rows, and _grdClients is read.
        Dim found = Rows(f, Sub()
                                Field(Of ToolStripTextBox)(f, "txtClientSearch").Text = name
                                Field(Of ToolStripButton)(f, "btnSearch").PerformClick()
                            End Sub, "_grdClients")
        ' Exactly this client is found.
        Assert.That(found.Select(Function(r) CStr(r.Cells("clName").Value)), [Is].EqualTo({name}))
    End Sub

    ' Места хранения → a shelf added under a rack: the shelf's author is the logged-on login.
    <Test>
    Public Sub ShelfAddedUnderARackHasTheLoggedOnAuthor()
        ' A rack titled 7.
        Dim rack = CInt(s.QueryValue("insert into Places (plcDevision, plcTitle) values (1, 7) SELECT @@IDENTITY"))
        OnDialog(Of frmPlacePolka)(Sub(f)
                                       ' Shelf number 3.
                                       Field(Of NumericUpDown)(f, "numNumber").Value = 3
                                       Field(Of Button)(f, "btnOK").PerformClick()
                                   End Sub)
        ' Create is given the rack.
        Assert.That(New frmPlacePolka().Create(New Places(rack)), [Is].True, s.LastException?.Message)
        ' The shelf found under the rack has admin as its author.
        Assert.That(New Places(CInt(s.QueryValue("select plcID from Places where plcParent = @p0", rack))).Author, [Is].EqualTo("admin"))
    End Sub

    ' Пакет документов → a client → Далее: the wizard lists the client's contracts in force.
    <Test>
    Public Sub DocumentWizardListsTheChosenClientsContracts()
        Dim name = "Пакетов " & Now.Ticks
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clINN, clRegDate) values (2, @p0, '7707083893', now()) SELECT @@IDENTITY", name))
        s.QueryExecute("insert into Orders (ordClient, ordDevision) values (@p0, 1)", cl)
        ' A contract dated now.
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contDate) values ('Розница', 0, @p0, now()) SELECT @@IDENTITY", cl))
        Dim f As New frmDocumentWizard
        Dim listed = Rows(f, Sub()
                                 Field(Of ToolStripTextBox)(f, "txtClientSearch").Text = name
                                 Field(Of ToolStripButton)(f, "btnSearch").PerformClick()
                                 Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdClients")
                                 ' The first client found is selected.
                                 g.SelectedRows.Add(g.DataRows(0))
                                 ' Moves to the next page, then _grdContracts is read.
                                 Field(Of DevExpress.XtraWizard.WizardControl)(f, "wizPrimary").SetNextPage()
                             End Sub, "_grdContracts")
        ' Only this contract is listed.
        Assert.That(listed.Select(Function(r) CInt(r.Tag)), [Is].EqualTo({cont}))
    End Sub

    <Test>
    Public Sub ReceiptsJournalListsReceiptsOnly()
        ' Documents of types 0, 2 and 13.
        Dim docs = {0, 2, 13}.Select(Function(t)
                                          Dim doc As New WareDocument(0, Nothing) With {.Type = t, .Devision = 1, .Warehouse = 1}
                                          Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
                                          Return doc.ID
                                      End Function).ToList()
        Dim listed = Rows(New frmWareIOInvoices).Select(Function(r) CInt(r.Cells("itmID").Value)).ToList()
        ' Types 0 and 13 are listed, type 2 is not.
        Assert.That(docs.Select(AddressOf listed.Contains), [Is].EqualTo({True, False, True}))
    End Sub

    ' Поступления: a receipt lists the number and sum of its posted invoice (Счет-фактура по приходу, linked to the receipt).
    <Test>
    Public Sub ReceiptsJournalShowsTheReceiptsPostedInvoice()
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        Assert.That(doc.Save(Nothing), [Is].True, s.LastException?.Message)
        ' An applied type 0 external document linked to the receipt's GUID.
        s.QueryValue("insert into ExternalDocuments (indType, indNumber, indContract, indSumm, indLink, indApplyed) values (0, 'СФ-5', 0, 900, @p0, now())", doc.GUID.ToString)
        Dim row = Rows(New frmWareIOInvoices).Single(Function(r) CInt(r.Cells("itmID").Value) = doc.ID)
        ' The invoice's number and sum are shown on the receipt's row.
        Assert.That({row.Cells("itmSF").Value, row.Cells("itmSFSumm").Value}, [Is].EqualTo({"СФ-5", 900.0}))
    End Sub

    <Test>
    Public Sub DivisionSummaryShowsThePriceOfTheLastReceipt()
        Dim code = NewGood(2000)
        ' Two posted receipts of 2 each, at 250 and then 1200.
        For Each price In {250, 1200}
            Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
            Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 2 : de.Price = price
            Assert.That(doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, s.LastException?.Message)
        Next
        Dim row = Rows(New frmWareEndsPrimary).Single(Function(r) CInt(r.Cells("tvCode").Value) = code)
        ' The price is 1200, that of the later receipt, not the average (2 × 250 + 2 × 1200) / 4 =
        ' 725, and the stock is 4.
        Assert.That({row.Cells("itmLowPrice").Value, row.Cells("W1").Value}, [Is].EqualTo({1200.0, 4.0}))
    End Sub

    <Test>
    Public Sub QuickSaleOfTheSeededGoodPostsOnTheDivisionsRetailContract()
        Dim org = CInt(s.QueryValue("insert into Organisations (orgName, orgINN) values ('ООО Магазин', '7700000002') SELECT @@IDENTITY"))
        ' An account number of 8 digits plus 12 Ticks digits, 20 in all.
        Dim rs = CInt(s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber, rsBIK) values (@p0, 'Основной', @p1, '044525101') SELECT @@IDENTITY", org, "40702810" & (Now.Ticks Mod 1000000000000L).ToString("000000000000")))
        ' A retail contract of client 100000 with a far-off end.
        Dim c As New Contract(0, Nothing) With {.Client = 100000, .Type = Contract.Types.Retail, .RS = rs, .Title = "Розничный договор", .EndDate = #1/1/2100#}
        Assert.That(c.Save(Nothing), [Is].True, s.LastException?.Message)
        ' SetSigned is called with False.
        c.SetSigned(False)
        ' The division's sale contract is kept and restored after posting.
        Dim was = Devisions(1).SaleContract
        ' The new contract becomes division 1's sale contract and is saved.
        Devisions(1).SaleContract = c.ID
        Assert.That(Devisions(1).Save(), [Is].True, s.LastException?.Message)
        Dim f As New frmQuickSale With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        ' Good 1001 is scanned.
        f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("1", "4600000000015") With {.Goods = {"1001"}})
        For i = 1 To 100 : Application.DoEvents() : Threading.Thread.Sleep(30) : Next ' the related-goods search it starts (2 s on) ends
        ' The window's order.
        Dim o = Field(Of Order)(f, "c_order")
        Dim kkm = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0 ' no register here, as in the work-order tests
        ' Posting with KKM 0.
        Dim r = o.GetDefinition().CompleteDocument(o, False)
        DevisionServices.CurrentDevice.KKM = kkm
        f.Close() : f.Dispose()
        ' Division 1 is restored before the assertions.
        Devisions(1).SaleContract = was : Devisions(1).Save()
        ' The result is ok, and on failure every error is listed.
        Assert.That(r.ResultCode, [Is].EqualTo(OrderType.CompleteResult.Results.ok), String.Join("; ", r.Exceptions.Cast(Of Exception).Select(Function(x) x.ToString())))
        ' The posted order is on the new contract.
        Assert.That(s.QueryValue("select ordContract from Orders inner join Clients on clID = ordClient where ordID = @p0 and ordCompleted is not null", o.ID), [Is].EqualTo(c.ID))
    End Sub

    <Test>
    Public Sub CardOperationsJournalListsTheShopsOperationsForAUserWithoutTheWideRight()
        ' The lowest card id is used for the operation.
        Dim op As New soldaro.pos.CardsOperations(0) With {.Type = 0, .Card = CInt(s.QueryValue("select min(cardID) from Cards")), .Sum = 100, .Devision = 1, .Description = "пополнение"}
        Assert.That(op.Save(), [Is].True, s.LastException?.Message)
        Dim ex = soldaro.pos.ManagersService.CurrentManager.Ex
        ' A new rights element is added.
        Dim own = ex("data").AppendChild(ex.CreateElement("rights"))
        ' bon_operlavel is set to False.
        own.AppendChild(ex.CreateElement("bon_operlavel")).InnerText = "False"
        ' The static field c_devision is read and set to 1.
        Dim dev = GetType(soldaro.pos.Program).GetField("c_devision", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic), was = dev.GetValue(Nothing)
        dev.SetValue(Nothing, 1) ' as the logon finds this workstation's division
        Dim f As New soldaro.pos.frmCardOperations With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        ' The operation ids are taken from the grid's Tags.
        Dim ids = Field(Of Xceed.Grid.GridControl)(f, "grdOperations").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)).ToList()
        f.Close() : f.Dispose()
        ' The rights element and the division are restored.
        ex("data").RemoveChild(own) : dev.SetValue(Nothing, was)
        ' The shop's operation is listed.
        Assert.That(ids, Does.Contain(op.ID))
    End Sub

    ' Приходная накладная with one line of 1 at 10.125: the stored document total is the one the document shows, 10.13.
    <Test>
    Public Sub StoredReceiptTotalIsTheOneTheDocumentShows()
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvGoodType) values (@p0, 'Масло', 0) SELECT @@IDENTITY", "S-" & Now.Ticks))
        Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
        ' One line at 10.125.
        Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 1 : de.Price = 10.125
        Assert.That(doc.AddItem(de), [Is].True, s.LastException?.Message)
        ' Both values are 10.13, so 10.125 rounds up, not to the even 10.12.
        Assert.That(New Object() {doc.GetSumm(), s.QueryValue("select wdcSumm from WareDocuments where wdcID = @p0", doc.ID)}, [Is].EqualTo(New Object() {10.13, 10.13}))
    End Sub
End Class
