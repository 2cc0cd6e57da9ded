Imports System.Reflection
Imports NUnit.Framework
Imports DevExpress.XtraBars.Ribbon
Imports soldaro.web

' 014 (the online store, C#) joined as the POS joins it: its ribbon group "Интернет-заказы", the
' catalogue browsers of the order form, the wallet's cash-operation type, on the database stand-in,
' the content server (catalogue) and the web price server stand-in.
<TestFixture>
Public Class WebTests
    ''' <summary>
    ''' Session opened once in LogOn and shared by every test; Q sends all SQL through it.
    ''' </summary>
    Private s As soldaro.services.Session
    ''' <summary>
    ''' ID of the client row LogOn inserts; orders, wallet top-ups and vehicles in the tests are
    ''' attached to it.
    ''' </summary>
    Private client As Integer
    ''' <summary>
    ''' Reaches private and public, instance and static members, so the helpers can read designer
    ''' fields of forms and call their event handlers directly.
    ''' </summary>
    Private Const Flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static

    <OneTimeSetUp>
    Public Sub LogOn()
        ' The culture is set before anything else is created, so number and date text in the forms
        ' and queries follows ru-RU.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' On a failed login the assertion message carries the session's last exception text.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Scans the three assemblies for concrete journal subclasses with a parameterless
        ' constructor. Types already used as the Module of a rights definition are skipped, so no
        ' module gets a second instance. The rest are created, ordered by Priority, then each is
        ' registered and connected.
        For Each c In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(Catalog.frmFindOEM).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                      Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' AuthoriseApplication is static and non-public, so it is reached by reflection with the
        ' logged-in session.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' Click looks up the ribbon of this window, so the window must be shown before any test
        ' clicks.
        soldaro.pos.Program.PrimaryWindow.Show()
        ' SELECT @@IDENTITY after the insert makes the query's value the new row's ID.
        client = CInt(Q("insert into Clients (clName, clFullName, clPhone, clType, clRegDate) values ('Петров', 'Петров Петр', '9167654321', 1, now()) SELECT @@IDENTITY"))
    End Sub

    Private Function Q(sql As String, ParamArray v As Object()) As Object
        Return s.QueryValue(sql, v)
    End Function

    ''' <summary>
    ''' A field with the name wins; otherwise the property is read. If neither exists, the test
    ''' fails with an exception.
    ''' </summary>
    Private Shared Function Fld(o As Object, name As String) As Object
        Dim fi = o.GetType().GetField(name, Flags)
        Return If(fi IsNot Nothing, fi.GetValue(o), o.GetType().GetProperty(name, Flags).GetValue(o))
    End Function

    ''' <summary>
    ''' Calls an event handler by name with a Nothing sender and empty arguments, as if its control
    ''' had fired it.
    ''' </summary>
    Private Shared Sub Invoke(o As Object, name As String)
        o.GetType().GetMethod(name, Flags).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Pumps the message loop every 20 ms for up to 20 seconds, so results that reach the UI thread
    ''' can arrive. done is evaluated once more for the final assert.
    ''' </summary>
    Private Shared Sub Wait(done As Func(Of Boolean))
        Dim t = Now.AddSeconds(20)
        While Not done() AndAlso Now < t
            Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Assert.That(done(), [Is].True, "timed out")
    End Sub

    ''' <summary>Runs act once on the next visible window titled title (a dialog the next call opens).</summary>
    Private Shared Sub WhenShown(title As String, act As Action(Of Form))
        ' The timer ticks on the UI thread, so it still fires while the next call blocks inside a
        ' modal dialog's loop. That is why the handler is set up before that call. It keeps
        ' polling until a matching window appears, and stops before act so act runs only once.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Text = title)
                                If f Is Nothing Then Return
                                tm.Stop()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    Private Shared Sub Press(f As Form, button As String)
        ' The & mnemonic marker is stripped before comparing. First throws if no button has that
        ' text.
        f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    Private Function Click(caption As String) As RibbonPageGroup
        ' Single requires exactly one group with this caption across all ribbon pages, and exactly
        ' one item with the caption inside it.
        Dim g = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).SelectMany(Function(p) p.Groups.Cast(Of RibbonPageGroup)).Single(Function(x) x.Text = "Интернет-заказы")
        Dim item = g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item).Single(Function(i) i.Caption = caption)
        Assert.That(item.Enabled, [Is].True, caption)
        ' PerformClick is called by reflection with a Nothing link argument.
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", Flags).Invoke(item, {Nothing})
        Return g
    End Function

    <Test>
    Public Sub JournalTakesAnOrderThroughItsStatusesAndLogsThem()
        Dim wh = soldaro.shop.DevisionServices.CurrentDevision.Warehouse
        ' Count 2 at price 500 gives the line sum 1000 that every step checks.
        Dim id = CInt(Q("insert into WebOrder (worClient, worWarehouse, worBrand, worNumber, worTitle, worCount, worPrice, worLowPrice) values (@p0, @p1, 'MANN', 'W914/2', 'Фильтр', 2, 500, 400) SELECT @@IDENTITY", client, wh))
        Click("Журнал заказов")
        Dim j = soldaro.pos.Program.PrimaryWindow.ActiveMdiChild
        Assert.That(j, [Is].InstanceOf(Of Orders.frmOrders))
        Dim st = CType(Fld(j, "rbtStatus"), DevExpress.XtraEditors.RadioGroup), grid = CType(Fld(j, "grdItems"), Xceed.Grid.GridControl)
        ' Each step pairs a status ID with the toolbar button that moves the order on. The order
        ' must be found again under each status, which proves the previous step moved it there.
        For Each stp In {(1, "btnRunWithoutPay"), (2, "btnOrdered"), (3, "btnReceived"), (4, "btnDiscard")}
            ' Selects the radio item whose OrderStatus has the step's ID. FindIndex gives -1 if no
            ' item has it.
            st.SelectedIndex = st.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.RadioGroupItem).ToList().FindIndex(Function(i) CType(i.Value, Orders.frmOrders.OrderStatus).ID = stp.Item1)
            ' Each grid row's Tag holds the worID, so Single finds exactly this order.
            Dim row = grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = id)
            Assert.That(row.Cells("itmSum").Value, [Is].EqualTo(1000D))
            grid.SelectedRows.Clear() : grid.SelectedRows.Add(row)
            Assert.That(CType(Fld(j, stp.Item2), ToolStripButton).Available, [Is].True, stp.Item2)
            ' The first step asks a question titled "Вопрос"; the later ones ask for confirmation.
            ' Both are answered Yes.
            WhenShown(If(stp.Item1 = 1, "Вопрос", "Подтверждение"), Sub(w) Press(w, "Yes"))
            ' Discarding also opens a reason dialog. Its only TextBox sits one level below the
            ' form's own controls.
            If stp.Item1 = 4 Then WhenShown("Отказ поставки", Sub(f)
                                                                 f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of TextBox)).Single().Text = "нет у поставщика"
                                                                 f.AcceptButton.PerformClick()
                                                             End Sub)
            Invoke(j, stp.Item2 & "_Click")
        Next
        ' After the four steps the order is expected at status 9.
        Assert.That(Q("select worStatus from WebOrder where worID = @p0", id), [Is].EqualTo(9))
        ' History is joined through worGUID and listed by histID. It expects four entries: the
        ' first carries "без оплаты", two have empty descriptions, and the last carries the reason
        ' typed above.
        Assert.That(Q("select group_concat(concat(histType, ':', histDescription) order by histID) from History inner join WebOrder on histLink = worGUID where worID = @p0", id),
                    [Is].EqualTo("1000:без оплаты,1002:,1002:,1001:нет у поставщика"))
        j.Close()
    End Sub

    <Test>
    Public Sub WalletListsOnlyAcceptedTopUpsOfTheClient()
        ' Two top-ups of 750 go in, one accepted (now()) and one not (null). The client ID sits
        ' inside the kkmoEx XML. The accepted value is spliced into the SQL text rather than
        ' bound.
        For Each accepted In {"now()", "null"}
            Q("insert into KKMOperations (kkmoType, kkmoSum, kkmoEx, kkmoAccepted, kkmoDevision) values (110, 750, concat('<data><client>', @p0, '</client></data>'), " & accepted & ", @p1) SELECT @@IDENTITY", client, soldaro.shop.DevisionServices.CurrentDevision.ID)
        Next
        Wallet.frmWalletIO.ShowWallet(client)
        ' Last picks the most recently opened wallet form. Only the accepted 750 is expected in
        ' it.
        Dim w = Application.OpenForms.OfType(Of Wallet.frmWalletIO).Last()
        Dim rows = CType(Fld(w, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).ToList()
        Assert.That(rows.Select(Function(r) r.Cells("itmSum").Value), [Is].EqualTo({750D}))
        ' A top-up accepted while the wallet is open shows after Обновить.
        Q("insert into KKMOperations (kkmoType, kkmoSum, kkmoEx, kkmoAccepted, kkmoDevision) values (110, 300, concat('<data><client>', @p0, '</client></data>'), now(), @p1) SELECT @@IDENTITY", client, soldaro.shop.DevisionServices.CurrentDevision.ID)
        ' Refresh must re-query, or the new 300 top-up would not appear.
        CType(Fld(w, "btnRefresh"), ToolStripButton).PerformClick()
        rows = CType(Fld(w, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).ToList()
        ' EquivalentTo ignores row order.
        Assert.That(rows.Select(Function(r) r.Cells("itmSum").Value), [Is].EquivalentTo({750D, 300D}))
        w.Close()
    End Sub

    <Test>
    Public Sub WalletTopUpIsACashOperationOfTheClient()
        Dim t = soldaro.buh.KKMOperationType.Types(110)
        Assert.That(t.Name, [Is].EqualTo("Пополнение интерент-кошелька"))
        ' The title must match the dialog's text exactly, since WhenShown compares with =.
        WhenShown("Пополение интернет-кошелька", Sub(f)
                                              ' The client is set into the operation's extra data
                                              ' before saving, with a sum of 1200.
                                              CType(Fld(f, "_ko"), soldaro.buh.KKMOperations).SetEx("client", CStr(client))
                                              CType(Fld(f, "numSum"), DevExpress.XtraEditors.TextEdit).EditValue = 1200
                                              CType(Fld(f, "btnSave"), ToolStripButton).PerformClick()
                                          End Sub)
        ' Create blocks while the dialog is modal; the handler above fills it and saves. The query
        ' then checks type 110, sum 1200, kkmoNeedFiscal 1, and the client read back from
        ' /data/client.
        Dim ko = t.Create()
        Assert.That(ko, [Is].Not.Null)
        Assert.That(Q("select concat(kkmoType, ' ', kkmoSum, ' ', kkmoNeedFiscal, ' ', ExtractValue(kkmoEx, '/data/client')) from KKMOperations where kkmoID = @p0", ko.ID), [Is].EqualTo("110 1200 1 " & client))
        ' Opened again and saved as it is, the top-up keeps its sum.
        WhenShown("Пополение интернет-кошелька", Sub(f) CType(Fld(f, "btnSave"), ToolStripButton).PerformClick())
        ' Saving unchanged must return True and leave the sum at 1200.
        Assert.That(t.Edit(ko), [Is].True)
        Assert.That(Q("select kkmoSum from KKMOperations where kkmoID = @p0", ko.ID), [Is].EqualTo(1200))
        ' An accepted top-up opens offering to cancel the acceptance, not to accept it again.
        Q("update KKMOperations set kkmoAccepted = now() where kkmoID = @p0", ko.ID)
        Dim offered As String = Nothing
        WhenShown("Пополение интернет-кошелька", Sub(f)
                                                  ' Collects which of the three buttons are Available;
                                                  ' only btnUnAccept is expected.
                                                  offered = String.Join(" ", {"btnAccept", "btnEquaring", "btnUnAccept"}.Where(Function(b) CType(Fld(f, b), ToolStripButton).Available))
                                                  CType(Fld(f, "btnClose"), ToolStripButton).PerformClick()
                                              End Sub)
        ' A fresh KKMOperations loaded by ID reads the acceptance time set by the update above.
        t.Edit(New soldaro.buh.KKMOperations(ko.ID))
        Assert.That(offered, [Is].EqualTo("btnUnAccept"))
    End Sub

    <Test>
    Public Sub PriceLevelIsListedAndTheReloadReachesThePriceServer()
        ' A unique log file per run, so the line count below only sees this run's requests.
        Dim log = IO.Path.Combine(IO.Path.GetTempPath(), "webprice-" & Guid.NewGuid().ToString("N") & ".log")
        ' Starts the price server on port 19350, writing to that log. The first stdout line is
        ' read to wait until the server has started.
        Dim server = Process.Start(New ProcessStartInfo("mono", $"WebPrice.exe 19350 ""{log}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            server.StandardOutput.ReadLine()
            ' Ticks make the title unique, so Contains finds this level and not one left by
            ' earlier runs.
            Dim level As New Prices.WebPrices(-1) With {.Title = "Опт " & Now.Ticks}
            Assert.That(level.Save(), [Is].True)
            Dim titles As List(Of Object) = Nothing
            ' Any window titled "Сообщение" is answered OK.
            WhenShown("Сообщение", Sub(f) Press(f, "OK"))
            ' A second timer finds the price form by type rather than title. It reads the titles,
            ' runs the reload, then closes the form.
            Dim tm As New Timer With {.Interval = 100}
            AddHandler tm.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of Prices.frmWebPrices).FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Return
                                    tm.Stop()
                                    titles = CType(Fld(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) r.Cells("itmTitle").Value).ToList()
                                    Invoke(f, "btnReload_Click")
                                    f.Close()
                                End Sub
            tm.Start()
            Click("Цены")
            Assert.That(titles, Does.Contain(level.Title))
            ' Exactly one log line means the reload reached the server once.
            Assert.That(IO.File.ReadAllLines(log).Length, [Is].EqualTo(1))
        Finally
            ' The server is killed and the log removed even when an assert fails.
            server.Kill()
            IO.File.Delete(log)
        End Try
    End Sub

    <Test>
    Public Sub MarkupTypedForOwnStockIsSavedWithTheDefaultPercent()
        Dim level As New Prices.WebPrices(-1) With {.Title = "Сайт " & Now.Ticks}
        Assert.That(level.Save(), [Is].True)
        WhenShown("Уровень цен", Sub(f)
                                     Dim vendors = CType(Fld(f, "grdVendors"), Xceed.Grid.GridControl), grid = CType(Fld(f, "grdGrid"), Xceed.Grid.GridControl)
                                     ' The vendor cell's click handler is invoked on the first
                                     ' vendor row to pick it.
                                     f.GetType().GetMethod("celldataRow1column1_Click", Flags).Invoke(f, {vendors.DataRows(0).Cells("itmTitle"), EventArgs.Empty})
                                     Dim row = grid.DataRows.AddNew()
                                     row.Cells("itmSum").Value = 1000D
                                     ' The RowInserted handler is called directly with the
                                     ' insertion row, as the grid would do after the new row is
                                     ' committed.
                                     f.GetType().GetMethod("insertionRow1_RowInserted", Flags).Invoke(f, {Fld(f, "insertionRow1"), New Xceed.Grid.RowInsertedEventArgs(row)})
                                     f.Close()
                                 End Sub)
        level.Edit()
        ' Expects vendor 0, sum 1000.00 and discount 10.00, the percent filled in by default.
        Assert.That(Q("select concat(wpeVendor, ' ', wpeSum, ' ', wpeDiscount) from WebPricesEntry where wpePrice = @p0", level.ID), [Is].EqualTo("0 1000.00 10.00"))
    End Sub

    <Test>
    Public Sub FindByPartNumberOffersStockOfTheCrossesAndAddsItToTheOrder()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-cat-" & Guid.NewGuid().ToString("N"))
        ' Starts the content server on port 9351 with a fresh temp directory, then waits for its
        ' first stdout line.
        Dim server = Process.Start(New ProcessStartInfo("mono", $"soldaro.contentserver.exe 9351 ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            server.StandardOutput.ReadLine()
            vm.catalogservice.client.API.Server = "http://127.0.0.1:9351"
            Dim good = CInt(Q("insert into Goods (tvArt, tvName, tvSalePrice, tvManufacturer) values ('W914/2', 'Фильтр масляный MANN', 480, 'MANN') SELECT @@IDENTITY"))
            ' Stock of 3 for the current division is what found.Count must show.
            Q("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 3, @p1) SELECT @@IDENTITY", good, soldaro.shop.DevisionServices.CurrentDevision.ID)
            Dim ord As New soldaro.shop.Order(0, Nothing) With {.Devision = soldaro.shop.DevisionServices.CurrentDevision.ID, .Comment = "тест"}
            Dim f As New Catalog.frmFindOEM()
            f.Browse(ord, soldaro.pos.Program.PrimaryWindow)
            CType(Fld(f, "txtBrand"), TextBox).Text = "LADA"
            CType(Fld(f, "txtOEM"), TextBox).Text = "21080101200500"
            Invoke(f, "btnFind_Click")
            Dim ends = CType(Fld(f, "ends"), Catalog.GoodEndsControl), grid = CType(Fld(ends, "grdCrosses"), DevExpress.XtraGrid.GridControl)
            ' Search results arrive later, so the test waits until the cross grid is bound to a
            ' GoodEnd list.
            Wait(Function() TypeOf grid.DataSource Is List(Of Catalog.GoodEnd))
            Dim found = CType(grid.DataSource, List(Of Catalog.GoodEnd)).Single(Function(g) g.ID = good)
            Assert.That({found.Brand, found.OEM, CStr(found.Count), CStr(found.Highlight)}, [Is].EqualTo({"MANN", "W914/2", "3", "False"}))
            ' SelectedGood is a delegate field read by reflection. Calling it twice picks the same
            ' good twice, and a single entry with count 2 is expected.
            Dim pick = CType(GetType(Catalog.GoodEndsControl).GetField("SelectedGood", Flags).GetValue(ends), Action(Of Catalog.GoodEnd))
            pick(found) : pick(found)
            Assert.That(Q("select concat(oreCode, ' ', oreCount) from OrderEntry where oreOrder = @p0", ord.ID), [Is].EqualTo(good & " 2"))
            f.Close()
        Finally
            server.Kill()
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Test>
    Public Sub CatalogueVehicleIsKeptForTheClientAndFoundByVIN()
        ' Ticks mod 10^10 give up to ten digits after the prefix, so each run saves a new VIN.
        Dim vin = "XTA2109" & Now.Ticks Mod 10000000000L
        Dim v As New Vehicles.ImportVehicle(New vm.catalog.shared.Models.Vehicle With {.VIN = vin, .Brand = "LADA", .Title = "LADA 21099", .Source = "stand-in", .Description = "Седан", .Params = New Dictionary(Of String, String) From {{"catalog_id", "LADA"}, {"ssd", "21099"}}}) With {.Client = client}
        Assert.That(v.Save(), [Is].True)
        ' The vehicle must appear among the client's vehicles, and Find by VIN must return the
        ' same saved ID.
        Assert.That(Vehicles.ImportVehicle.GetVehicles(client).Select(Function(x) x.VIN), Does.Contain(vin))
        Dim found = Vehicles.ImportVehicle.Find(vin)
        Assert.That({CStr(found.ID), found.Brand}, [Is].EqualTo({CStr(v.ID), "LADA"}))
    End Sub

    <Test>
    Public Sub WebOrderGoodTypeEditsItsNameInTheLine()
        ' Good type "33" must be named "Интернет-заказ" and have its name edited in the line
        ' (NameEditMode internal).
        Dim g = CType(soldaro.shop.Program.GoodTypes("33"), soldaro.shop.Good)
        Assert.That(g.Name, [Is].EqualTo("Интернет-заказ"))
        Assert.That(g.NameEditMode, [Is].EqualTo(soldaro.shop.Good.NameEditModes.internal))
    End Sub
End Class
