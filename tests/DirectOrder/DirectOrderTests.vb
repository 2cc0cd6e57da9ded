Imports System.Reflection
Imports NUnit.Framework
Imports soldaro.directorder
Imports DevExpress.XtraBars.Ribbon

' 004 (special orders) joined as the POS joins it: its jobs from the ribbon group "Заказы" (or the
' other entry points) through its own classes, the database stand-in and the Autopiter stand-in.
<TestFixture>
Public Class DirectOrderTests
    ''' <summary>
    ''' The single logged-in session for the whole fixture; every database call in the tests goes
    ''' through it via Q.
    ''' </summary>
    Private s As soldaro.services.Session
    ''' <summary>
    ''' The ids of the client and contract created in setup. saleContract keeps the division's
    ''' previous sale contract so teardown can put it back.
    ''' </summary>
    Private client, contract, saleContract As Integer
    ''' <summary>
    ''' Captured when the fixture is constructed, before LogOn switches the thread to ru-RU, so
    ''' LogOff can restore it.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Instance members of any visibility. F, Invoke and the other reflection calls use these flags
    ''' to reach private fields, properties and handlers of the forms.
    ''' </summary>
    Private Const Flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <OneTimeSetUp>
    Public Sub LogOn()
        ' ru-RU for the whole fixture, so values formatted and parsed in the tests, such as
        ' FormatNumber at the order total, follow that culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' Signs in as admin on the default server; if it fails, the assertion message carries the
        ' session's last exception.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' Both the entry check and the role setup must succeed before any module is connected.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Scans three assemblies for concrete journal modules that have a parameterless
        ' constructor. It skips any type whose module is already in the rights definitions, so no
        ' module is registered twice. The rest are created and handled in ascending Priority
        ' order.
        For Each c In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                      Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            ' Each module is registered for rights before its OnConnect runs.
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' AuthoriseApplication is private and static, so it is reached by reflection. It runs
        ' after every module has connected and before the main window shows.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' The main window must be shown so that its ribbon and MDI children exist for Click and
        ' ActiveMdiChild.
        soldaro.pos.Program.PrimaryWindow.Show()
        ' The appended SELECT @@IDENTITY makes the same query return the new row's id.
        client = CInt(Q("insert into Clients (clName, clFullName, clPhone, clType, clRegDate) values ('Иванов', 'Иванов Иван', '9161234567', 1, now()) SELECT @@IDENTITY"))
        contract = CInt(Q("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, @p0, now()) SELECT @@IDENTITY", client))
        saleContract = soldaro.shop.DevisionServices.CurrentDevision.SaleContract
        ' New orders take the division's sale contract, so pointing it at the test contract lets
        ' the first test check dioContract against contract.
        soldaro.shop.DevisionServices.CurrentDevision.SaleContract = contract
    End Sub

    <OneTimeTearDown>
    Public Sub LogOff()
        soldaro.shop.DevisionServices.CurrentDevision.SaleContract = saleContract
        Threading.Thread.CurrentThread.CurrentCulture = culture
        ' The managers and divisions read here stay cached; later fixtures add their own.
        GetType(soldaro.pos.ManagersService).GetField("c_managers", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        ' Setting each private static cache to Nothing makes the next read load it again. If a
        ' field name does not match, GetField returns Nothing and SetValue throws.
        GetType(soldaro.shop.DevisionModule).GetField("c_devisions", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
    End Sub

    Private Function Q(sql As String, ParamArray v As Object()) As Object
        Return s.QueryValue(sql, v)
    End Function

    ''' <summary>
    ''' Looks for a field first and falls back to a property of the same name. When neither exists,
    ''' the property lookup returns Nothing and GetValue throws.
    ''' </summary>
    Private Shared Function F(o As Object, name As String) As Object
        Dim fi = o.GetType().GetField(name, Flags)
        Return If(fi IsNot Nothing, fi.GetValue(o), o.GetType().GetProperty(name, Flags).GetValue(o))
    End Function

    Private Shared Sub Invoke(o As Object, name As String, ParamArray args As Object())
        ' Picks the overload by the runtime types of the arguments, with a Nothing argument
        ' matched as Object. That lets event handlers be called with a Nothing sender and
        ' EventArgs.Empty.
        o.GetType().GetMethod(name, Flags, Nothing, args.Select(Function(a) If(a Is Nothing, GetType(Object), a.GetType())).ToArray(), Nothing).Invoke(o, args)
    End Sub

    ''' <summary>
    ''' Pumps the message loop every 20 ms for up to 20 seconds, so completions posted to the UI
    ''' thread can run. The final assertion checks the condition once more, so a timeout fails the
    ''' test.
    ''' </summary>
    Private Shared Sub Wait(done As Func(Of Boolean))
        Dim t = Now.AddSeconds(20)
        While Not done() AndAlso Now < t
            Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Assert.That(done(), [Is].True, "timed out")
    End Sub

    Private Function Click(caption As String) As Form
        ' Finds the single ribbon group titled "Заказы" across all pages, then its single item
        ' with the given caption. Single throws when there are none or several.
        Dim item = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).SelectMany(Function(p) p.Groups.Cast(Of RibbonPageGroup)).Single(Function(g) g.Text = "Заказы").
            ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item).Single(Function(i) i.Caption = caption)
        Assert.That(item.Enabled, [Is].True, caption)
        ' The click is raised by reflection with a Nothing argument. The form it opens is read as
        ' the active MDI child, so the click must open it before returning.
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", Flags).Invoke(item, {Nothing})
        Return soldaro.pos.Program.PrimaryWindow.ActiveMdiChild
    End Function

    Private Shared Function Settings() As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem
        ' Each call builds a fresh collection and item, so calling it again after Save reads the
        ' stored values back.
        Return New soldaro.shop.DatabaseServices.DynamicDatabaseCollection(5).Item("100")
    End Function

    ''' <summary>Runs act on the modal dialog of type T that the next call opens.</summary>
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' ShowDialog blocks the caller, so the handler must be armed before the call that opens
        ' the dialog. The timer then ticks inside the dialog's own message loop every 100 ms.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                ' A form of type T that is not yet visible, or not modal, is left
                                ' alone until a later tick.
                                If f Is Nothing OrElse Not f.Visible OrElse Not f.Modal Then Return
                                ' The timer stops before act runs, so a tick during act, which may
                                ' pump messages, cannot run it a second time.
                                tm.Stop()
                                Try
                                    act(f)
                                Finally
                                    ' Closing in Finally ends the modal loop even when act fails,
                                    ' so the code that opened the dialog returns.
                                    If f.Visible Then f.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>A new order from the ribbon: one hand-typed line (other vendors), started with a cash prepayment.</summary>
    Private Function NewOrder(name As String, count As Decimal, price As Decimal, prepay As Decimal, Optional pay As String = "btnOK", Optional vendor As String = "") As Integer
        ' The order form opens from the ribbon; its MemoryOrder holds the lines as they are added.
        Dim frm = Click("Новый заказ")
        Assert.That(frm, [Is].InstanceOf(Of frmOrder))
        Dim mo = CType(F(frm, "c_order"), MemoryOrder)
        Dim tool = CType(F(frm, "toolSearch"), ToolStrip)
        ' Choosing "Другие поставщики" in the search drop-down makes BrowseAnother the active
        ' control, whose fields are filled next.
        tool.Items.OfType(Of ToolStripDropDownButton).Single().DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Другие поставщики").PerformClick()
        Dim ba = CType(F(frm, "c_activecontrol"), BrowseAnother)
        ' The article number comes from the count; for example, count 2 gives "ART-2".
        CType(F(ba, "txtArt"), TextBox).Text = "ART-" & count
        CType(F(ba, "txtName"), TextBox).Text = name
        CType(F(ba, "numCount"), NumericUpDown).Value = count
        CType(F(ba, "numSalePrice"), NumericUpDown).Value = price
        CType(F(ba, "numShipment"), NumericUpDown).Value = 5
        CType(F(ba, "txtVendor"), TextBox).Text = vendor
        ' The add handler is called directly with a Nothing sender, and exactly one line must
        ' result.
        Invoke(ba, "btnAdd_Click", Nothing, EventArgs.Empty)
        Assert.That(mo.Items.Count, [Is].EqualTo(1))
        ' The wizard opens modally from btnToWork_Click, so its handler is armed first. It sets
        ' the contact to the fixture client, accepts, turns off blank printing, enters the
        ' prepayment, and then presses pay: btnOK by default, btnCard in the card test.
        WhenShown(Of frmRunOrderWizard)(Sub(w)
                                             CType(F(w, "lnkContact"), LinkLabel).Tag = New soldaro.shop.Client(client)
                                             CType(F(w, "chkAccept"), CheckBox).Checked = True
                                             CType(F(w, "chkPrintblank"), CheckBox).Checked = False
                                             CType(F(w, "numPrePay"), NumericUpDown).Value = prepay
                                             CType(F(w, pay), Button).PerformClick()
                                         End Sub)
        Invoke(frm, "btnToWork_Click", Nothing, EventArgs.Empty)
        Assert.That(frm.IsDisposed, [Is].True, "the order form closes once the order runs")
        ' Names carry Now.Ticks, so taking the newest entry with that name finds the one just
        ' created.
        Return CInt(Q("select max(dieID) from DirectOrderEntry where dieName = @p0", name))
    End Function

    <Test>
    Public Sub NewOrderRunsWithCashPrepaymentAndStatus()
        ' Two at 1200 make 2400, of which 1000 is prepaid in cash.
        Dim e = NewOrder("Бампер " & Now.Ticks, 2, 1200, 1000)
        Dim o = New DirectOrderEntry(e).Order
        Assert.That(Q("select concat(dioContract, ' ', dioContactID, ' ', dioCanPay, ' ', dioNotPayed) from DirectOrder where dioID = @p0", o), [Is].EqualTo(contract & " " & client & " 1 1"))
        Assert.That(Q("select concat(dieSource, ' ', dieCount, ' ', diePayPrice, ' ', dieStatus, ' ', dieStatusEx) from DirectOrderEntry where dieID = @p0", e), [Is].EqualTo("2 2 1200 1 Запущен в работу"))
        ' The prepayment appears as +1000 in DirectMoney and as −1000 in the MoneyIO row linked
        ' through dimGUID.
        Assert.That(Q("select sum(dimSumm) from DirectMoney where dimEntry = @p0", e), [Is].EqualTo(1000))
        Assert.That(Q("select sum(pioSum) from MoneyIO inner join DirectMoney on pioLink = dimGUID where dimEntry = @p0", e), [Is].EqualTo(-1000))
        ' 2400 − 1000 = 1400 is still payable.
        Assert.That(Q("select dbo.direct_maxpaymentsum(@p0)", e), [Is].EqualTo(1400))
    End Sub

    <Test>
    Public Sub APriceTypedOnALineShowsInTheOrderTotal()
        Dim frm = Click("Новый заказ")
        CType(F(frm, "toolSearch"), ToolStrip).Items.OfType(Of ToolStripDropDownButton).Single().DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Другие поставщики").PerformClick()
        Dim ba = CType(F(frm, "c_activecontrol"), BrowseAnother)
        CType(F(ba, "numCount"), NumericUpDown).Value = 2
        CType(F(ba, "numSalePrice"), NumericUpDown).Value = 1000
        ' The line is added at 2 × 1000. The price cell is then edited to 1500, and EnterEdit
        ' followed by LeaveEdit(True) commits that value as a user edit would.
        Invoke(ba, "btnAdd_Click", Nothing, EventArgs.Empty)
        Dim cell = CType(F(frm, "grdItems"), Xceed.Grid.GridControl).DataRows(0).Cells("itmPrice")
        cell.Value = 1500
        cell.EnterEdit() : cell.LeaveEdit(True)
        ' The total must follow the edited price: 2 × 1500 = 3000, formatted in the current ru-RU
        ' culture.
        Assert.That(CStr(F(frm, "lblSumm").Text), [Is].EqualTo(FormatNumber(3000)))
        frm.Close()
    End Sub

    <Test>
    Public Sub PaymentThenRefundKeepToTheirLimits()
        ' 800 with 300 prepaid leaves 500. The payment dialog must cap its amount at 500, and OK
        ' pays it.
        Dim e = NewOrder("Крыло " & Now.Ticks, 1, 800, 300)
        WhenShown(Of frmCreatePayment)(Sub(d)
                                           Assert.That(CType(F(d, "numSumm"), NumericUpDown).Maximum, [Is].EqualTo(500))
                                           CType(F(d, "btnOK"), Button).PerformClick()
                                       End Sub)
        ' AddPayment opens the dialog modally; the handler above acts inside it.
        Assert.That(New frmCreatePayment().AddPayment(e), [Is].True)
        ' Nothing is left to pay once 300 + 500 covers the 800.
        Assert.That(Q("select dbo.direct_maxpaymentsum(@p0)", e), [Is].EqualTo(0))
        WhenShown(Of frmCreateReturn)(Sub(d)
                                          CType(F(d, "numSumm"), NumericUpDown).Value = 200
                                          CType(F(d, "btnOK"), Button).PerformClick()
                                      End Sub)
        Assert.That(New frmCreateReturn().AddPayment(e), [Is].True)
        ' The history lists the prepayment, the payment and the refund in order.
        Assert.That(Q("select group_concat(dimSumm order by dimID) from direct_moneyhistory where dimEntry = @p0", e), [Is].EqualTo("300,500,-200"))
        ' 800 paid minus 200 already refunded leaves 600 that can be returned.
        Assert.That(Q("select dbo.direct_maxreturnsum(@p0)", e), [Is].EqualTo(600))
    End Sub

    <Test>
    Public Sub CardPrepaymentRefundPrintsItsReturnReceipt()
        ' A separate device server on port 19422 with its own folder, started from the test binary
        ' folder with the exe name relative to it.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-do-" & Now.Ticks)
        Dim server = Process.Start(New ProcessStartInfo("mono", $"DeviceServer.exe 19422 ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        ' The current register and terminal settings are kept so Finally can put them back.
        Dim dev = soldaro.shop.DevisionServices.CurrentDevice, kkm = dev.KKM, eq = dev.Equaring, eqc = dev.EquaringCont
        Try
            ' A fixed pause, instead of a port probe, gives the server time to listen.
            Threading.Thread.Sleep(1500)
            ' A register record pointing at register kkm1 on that server, saved so the device can
            ' use its ID.
            Dim k As New soldaro.shop.Cash(0) With {.Title = "ККМ " & Now.Ticks, .Model = "АТОЛ", .Serial = "001", .EntryPoint = "127.0.0.1:19422/kkm1", .Address = "", .Manager = "", .IsActive = True}
            Assert.That(k.Save(), [Is].True)
            dev.KKM = k.ID : dev.Equaring = "127.0.0.1:19422/pos1"
            ' A new contract for the terminal, bound to the fixture client.
            dev.EquaringCont = CInt(Q("insert into Contract (contTitle, contType, contClient, contSigned) values ('Эквайринг', 5, @p0, now()) SELECT @@IDENTITY", client))
            ' A single 2000 line prepaid in full with btnCard, so the payment goes through the
            ' terminal.
            Dim e = NewOrder("Диск " & Now.Ticks, 1, 2000, 2000, "btnCard")
            ' The return dialog is accepted as offered.
            WhenShown(Of frmCreateReturn)(Sub(d) CType(F(d, "btnOK"), Button).PerformClick())
            Assert.That(New frmCreateReturn().AddPayment(e), [Is].True)
            ' Exactly one receipt line in the register file must be a return. It must carry the
            ' text "Возврат по заказу №" followed by the order number.
            Assert.That(IO.File.ReadAllLines(IO.Path.Combine(dir, "kkm1.receipts")).Where(Function(l) l.Contains("""op"":""return""")).Single(), Does.Contain("Возврат по заказу №" & New DirectOrderEntry(e).Order))
            ' The cash record linked to the entry through dieGUID must show the full 2000 going
            ' back.
            Assert.That(Q("select cshSumm from CashRecords inner join DirectOrderEntry on cshLink = dieGUID where dieID = @p0", e), [Is].EqualTo(-2000))
        Finally
            dev.KKM = kkm : dev.Equaring = eq : dev.EquaringCont = eqc
            server.Kill()
        End Try
    End Sub

    <Test>
    Public Sub ReceivedLineClosesAsDropOntoTheContract()
        ' 2 × 450 = 900, prepaid in full.
        Dim e = NewOrder("Фара " & Now.Ticks, 2, 450, 900)
        ' An incoming DirectIO row for both pieces at 450 stands for the goods arriving.
        Q("insert into DirectIO (diwEntry, diwCount, diwPrice, diwComment) values (@p0, 2, 450, 'Приход') SELECT @@IDENTITY", e)
        WhenShown(Of frmCloseAsDrop)(Sub(d)
                                         ' The dialog's private contract field is set to the test
                                         ' contract before Drop is pressed.
                                         d.GetType().GetField("c_cont", Flags).SetValue(d, New soldaro.shop.Contract(contract))
                                         CType(F(d, "btnDrop"), Button).PerformClick()
                                     End Sub)
        ' DoDrops takes the entry ids as a string.
        Assert.That(New frmCloseAsDrop().DoDrops(CStr(e)), [Is].True)
        Assert.That(Q("select concat(dieStatus, ' ', dieStop is not null, ' ', ioCount) from direct_Journal where dieID = @p0", e), [Is].EqualTo("14 1 0"))
        ' The newest negative money row on the contract must be the full 900.
        Assert.That(Q("select concat(pioSum, ' ', pioType, ' ', pioState) from MoneyIO where pioContract = @p0 and pioSum < 0 order by pioID desc limit 1", contract), [Is].EqualTo("-900 11 1"))
        ' The drop adds an outgoing −2 after the incoming 2, which leaves nothing in stock.
        Assert.That(Q("select group_concat(diwCount order by diwID) from direct_IOHistory where diwEntry = @p0", e), [Is].EqualTo("2,-2"))
    End Sub

    <Test>
    Public Sub DropByTheOrderAuthorRightGoesOntoTheAuthorsPayrollContract()
        ' One piece at 300, prepaid in full.
        Dim e = NewOrder("Порог " & Now.Ticks, 1, 300, 300)
        Q("insert into DirectIO (diwEntry, diwCount, diwPrice, diwComment) values (@p0, 1, 300, 'Приход') SELECT @@IDENTITY", e)
        ' A payroll contract whose contEx names the current login as manager.
        Q("insert into Contract (contTitle, contType, contClient, contSigned, contEx) values ('Зарплата', 23, @p0, now(), @p1) SELECT @@IDENTITY", client, "<data><manager>" & s.CurrentLogin.Login & "</manager></data>")
        ' The right is granted in the current manager's Ex XML. A rights element is created if
        ' missing, and Finally removes only the appended right.
        Dim ex = soldaro.pos.ManagersService.CurrentManager.Ex
        If ex("data")("rights") Is Nothing Then ex("data").AppendChild(ex.CreateElement("rights"))
        Dim r = ex("data")("rights").AppendChild(ex.CreateElement("direct_droptocont"))
        r.InnerText = "tocont"
        Try
            ' Drop is pressed only when the dialog has already chosen a contract by itself.
            ' Otherwise WhenShown just closes it and the status check fails.
            WhenShown(Of frmCloseAsDrop)(Sub(d) If F(d, "c_cont") IsNot Nothing Then CType(F(d, "btnDrop"), Button).PerformClick())
            Assert.That(New frmCloseAsDrop().DoDrops(CStr(e)), [Is].True)
            Assert.That(Q("select dieStatus from DirectOrderEntry where dieID = @p0", e), [Is].EqualTo(14))
        Finally
            ex("data")("rights").RemoveChild(r)
        End Try
    End Sub

    <Test>
    Public Sub SupplierTypedForAnOtherVendorLineShowsInTheJournal()
        ' Only the vendor is named; every other argument keeps its default.
        Dim e = NewOrder("Молдинг " & Now.Ticks, 1, 600, 600, vendor:="ООО Деталь")
        Dim j = Click("Журнал заказов")
        ' Journal rows carry the entry id in Tag; exactly one row must match.
        Dim row = CType(j.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = e)
        Assert.That(row.Cells("itmVendor").Value, [Is].EqualTo("ООО Деталь"))
        j.Close()
    End Sub

    <Test>
    Public Sub JournalListsTheOrderAndItsBarcodesOpenIt()
        Dim e = NewOrder("Капот " & Now.Ticks, 1, 2000, 2000)
        Dim o = New DirectOrderEntry(e).Order
        ' Collects the entry ids from a form's grdItems grid, found at any depth.
        Dim ids = Function(f As Form) CType(f.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)).ToList()
        Dim j = Click("Журнал заказов")
        Assert.That(ids(j), Does.Contain(e))
        ' Each barcode prefix followed by the order number must open the journal on that order.
        ' The previous journal is closed first so that only one visible frmJournal remains for
        ' Single.
        For Each code In {"DE:OD:", "DE:DO:"}
            j.Close()
            soldaro.pos.GlobalBarcode.OnBarcodeEmulation(code & o)
            j = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmJournal).Single(Function(x) x.Visible)
            ' The order's single entry must be the only row.
            Assert.That(ids(j), [Is].EqualTo({e}), code)
        Next
        j.Close()
    End Sub

    <Test>
    Public Sub AutopiterSettingsThenSearchThroughTheCatalogueChoice()
        ' The catalogue server listens on 19342. ReadLine blocks until it writes its first line,
        ' which serves as the ready signal.
        Dim server = Process.Start(New ProcessStartInfo("mono", "Autopiter.exe 19342") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            server.StandardOutput.ReadLine()
            Dim vendor As New GoodBrowserAutopiter()
            Dim wh = soldaro.shop.DevisionServices.CurrentDevision.Warehouse
            Dim item = Settings()
            ' The settings start empty, so the dialog opens with no login and no price grid.
            item.Ex.LoadXml("<data />")
            ' The login includes the warehouse and the ticks, so it is unique per run.
            Dim login = "shop-" & wh & "-" & Now.Ticks
            ' Typed as a user types, each key through the focused control's pre-processing (where the dialog's OK and Отмена take Enter
            ' and Escape) and then the control: Enter ends a cell's edit and adds the markup row, Tab goes to the next cell, Escape drops
            ' an edit; the dialog stays open.
            Dim open = New List(Of Boolean)
            WhenShown(Of frmSettingAutopiter)(Sub(d)
                                                  Dim focusedIn As Func(Of Control, Control) = Nothing
                                                  ' Searches depth-first for the focused control,
                                                  ' starting with the dialog itself.
                                                  focusedIn = Function(c) If(c.Focused, c, c.Controls.Cast(Of Control).Select(Function(x) focusedIn(x)).FirstOrDefault(Function(x) x IsNot Nothing))
                                                  Dim type = Sub(text As String)
                                                                 For Each ch In text
                                                                     ' Letters and digits map to their upper-case code
                                                                     ' and '-' maps to OemMinus. Any other character uses
                                                                     ' its own code, so vbCr (13), vbTab (9) and 27 match
                                                                     ' Keys.Enter, Tab and Escape.
                                                                     Dim vk = If(Char.IsLetterOrDigit(ch), AscW(Char.ToUpperInvariant(ch)), If(ch = "-"c, Keys.OemMinus, AscW(ch)))
                                                                     ' Each character sends key down, character and key
                                                                     ' up messages. The character message is dropped for
                                                                     ' control characters, so Enter, Tab and Escape
                                                                     ' arrive only as keys.
                                                                     For Each m In {(&H100, vk), (&H102, AscW(ch)), (&H101, vk)}.Where(Function(x) x.Item1 <> &H102 OrElse Not Char.IsControl(ch))
                                                                         ' Messages are pumped before each one and the
                                                                         ' focused control is found again, so focus moved by
                                                                         ' the previous key is followed.
                                                                         Application.DoEvents()
                                                                         Dim c = focusedIn(d)
                                                                         Dim msg = Message.Create(c.Handle, m.Item1, New IntPtr(m.Item2), IntPtr.Zero)
                                                                         ' WndProc is protected, so when pre-processing does
                                                                         ' not consume the message, it is called by
                                                                         ' reflection.
                                                                         If c.PreProcessControlMessage(msg) <> PreProcessControlState.MessageProcessed Then GetType(Control).GetMethod("WndProc", Flags).Invoke(c, {msg})
                                                                     Next
                                                                 Next
                                                             End Sub
                                                  ' The row for the current warehouse is found through
                                                  ' the late-bound Tag.ID.
                                                  CType(F(d, "grdLogins"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag.ID = wh).Cells("itmLogin").EnterEdit()
                                                  type(login & vbCr)
                                                  ' Records whether Enter left the dialog open instead
                                                  ' of pressing OK.
                                                  open.Add(d.Visible)
                                                  CType(F(d, "tabPrimary"), TabControl).SelectedIndex = 1
                                                  Dim prices = CType(F(d, "grdPrices"), Xceed.Grid.GridControl)
                                                  prices.FooterRows.OfType(Of Xceed.Grid.InsertionRow).Single().Cells("itmPrice").EnterEdit()
                                                  ' "5000 Tab 15 Enter" adds the row 5000/15, "0 Tab
                                                  ' 30 Enter" adds 0/30, and "7 Escape" starts an edit
                                                  ' and drops it. So two rows remain and the dialog
                                                  ' stays visible.
                                                  type("5000" & vbTab & "15" & vbCr & "0" & vbTab & "30" & vbCr & "7" & ChrW(27))
                                                  open.Add(d.Visible AndAlso prices.DataRows.Count = 2)
                                                  CType(F(d, "btnOK"), Button).PerformClick()
                                              End Sub)
            ' Config shows the dialog and Save stores the result; Settings then reads it back.
            Assert.That(vendor.Config(item) AndAlso item.Save(), [Is].True)
            item = Settings()
            Assert.That(open, [Is].EqualTo({True, True}))
            Assert.That(item.Ex("data")("autopiter")("login" & wh).InnerText, [Is].EqualTo(login))
            ' The grid comes back ordered by price, 0:30 before 5000:15, although it was typed the
            ' other way round.
            Assert.That(item.Ex("data")("autopiter")("pricegrid").ChildNodes.Cast(Of Xml.XmlElement).Select(Function(x) x.GetAttribute("price") & ":" & x.GetAttribute("discount")), [Is].EqualTo({"0:30", "5000:15"}))

            Dim mo As New MemoryOrder With {.Contract = contract}
            ' The browser works from the saved settings and adds its picks to the order bound to
            ' the test contract.
            Dim b = CType(vendor.CreateBrowser(mo, item), BrowserAutopiter)
            Dim done = False
            ' The search first asks for a catalogue: two must be offered, and the first is chosen.
            WhenShown(Of frmVendorPriceAutopiterCatalog)(Sub(d)
                                                             Dim l = CType(F(d, "lstCatalogs"), ListView)
                                                             Assert.That(l.Items.Cast(Of ListViewItem).Select(Function(i) i.Text), [Is].EqualTo({"Toyota", "Lexus"}))
                                                             l.Items(0).Selected = True
                                                             CType(F(d, "btnOK"), Button).PerformClick()
                                                         End Sub)
            ' The search completes asynchronously and signals through the callback; Wait pumps
            ' messages until then.
            b.DoSearch("04465-02220", New Action(Sub() done = True))
            Wait(Function() done)
            Dim grid = CType(F(b, "grdItems"), Xceed.Grid.GridControl)
            Assert.That(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmID").Value)), [Is].EqualTo({"AP1001", "AP1002", "AP1003"}))
            ' The handler takes the cell as sender, so the second offer is the one inserted.
            Invoke(b, "InsertIntoOrder", grid.DataRows(1).Cells("itmName"), EventArgs.Empty)
            Assert.That(mo.Items.Select(Function(i) i.Source & " " & i.Art & " " & i.Count & " " & i.Name), [Is].EqualTo({"100 P83027 1 Колодки тормозные передние Brembo (аналог)"}))
        Finally
            server.Kill()
        End Try
    End Sub

    ' Заказ → Иномарки in a shop that has not set the catalogue up yet: its browser opens (a search then says it is not set up).
    <Test>
    Public Sub AutopiterBrowserOpensWhereTheCatalogueIsNotSetUp()
        Dim item = Settings()
        item.Ex.LoadXml("<data />")
        Dim b = New GoodBrowserAutopiter().CreateBrowser(New MemoryOrder, item)
        Assert.That(b, [Is].InstanceOf(Of BrowserAutopiter))
        b.Dispose()
    End Sub

    ''' <summary>
    ''' One price band starting at 0 with 30, and a login element named after the warehouse.
    ''' </summary>
    <Test>
    Public Sub AutopiterOfferGoesIntoTheOrderAtTheMarkedUpPriceTheGridShows()
        Dim server = Process.Start(New ProcessStartInfo("mono", "Autopiter.exe 19342") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            server.StandardOutput.ReadLine()
            Dim item = Settings()
            item.Ex.LoadXml("<data><autopiter><login" & soldaro.shop.DevisionServices.CurrentDevision.Warehouse & ">shop</login" & soldaro.shop.DevisionServices.CurrentDevision.Warehouse & "><pricegrid><price price=""0"" discount=""30"" /></pricegrid></autopiter></data>")
            Dim mo As New MemoryOrder
            Dim b = CType(New GoodBrowserAutopiter().CreateBrowser(mo, item), BrowserAutopiter)
            Dim done = False
            b.DoSearch("11427953129", New Action(Sub() done = True))
            Wait(Function() done)
            Dim row = CType(F(b, "grdItems"), Xceed.Grid.GridControl).DataRows(0)
            ' 1150 from the offer × 1.3 = 1495, so the 30 works as a markup on the supplier price.
            Assert.That(row.Cells("itmPrice").Value, [Is].EqualTo(1495))
            Invoke(b, "InsertIntoOrder", row.Cells("itmName"), EventArgs.Empty)
            ' Price keeps the supplier's 1150, while both SalePrice and PayPrice take the
            ' marked-up 1495 the grid showed.
            Assert.That(mo.Items.Select(Function(i) i.Price & " " & i.SalePrice & " " & i.PayPrice), [Is].EqualTo({"1150 1495 1495"}))
        Finally
            server.Kill()
        End Try
    End Sub

    <Test>
    Public Sub OrderGoodsReceiptNeedsTheIncomingNumber()
        Dim t As New WareIODocumentPersonalInvoice()
        ' CreateNew opens the document form, which is then read as the active MDI child.
        t.CreateNew()
        Dim frm = CType(soldaro.pos.Program.PrimaryWindow.ActiveMdiChild, frmWareIODocumentPersonalInvoice)
        Dim doc = CType(F(frm, "c_doc"), soldaro.shop.WareDocument)
        ' Raises the global before-complete event for the document and reports whether any handler
        ' cancelled it.
        Dim check = Function()
                        Dim a As New soldaro.shop.GlobalEvents.WareDocumentEventArgs With {.document = doc}
                        soldaro.shop.GlobalEvents.OnWareDocumentBeforeComplete(a)
                        Return a.cancel
                    End Function
        Assert.That(doc.Type, [Is].EqualTo(10))
        ' Completion is refused while the incoming number is empty, and allowed once "ВХ-17" is
        ' typed.
        Assert.That(check(), [Is].True)
        CType(F(frm, "txtNumber"), ToolStripTextBox).Text = "ВХ-17"
        Assert.That(check(), [Is].False)
        frm.Close()
    End Sub

    <Test>
    Public Sub OrderGoodsReceiptClosedWithoutLinesLeavesNoDocument()
        ' The count of type 10 documents must be the same before and after the empty form closes.
        Dim before = CInt(Q("select count(*) from WareDocuments where wdcType = 10"))
        Dim t As New WareIODocumentPersonalInvoice()
        t.CreateNew()
        soldaro.pos.Program.PrimaryWindow.ActiveMdiChild.Close()
        Assert.That(CInt(Q("select count(*) from WareDocuments where wdcType = 10")), [Is].EqualTo(before))
    End Sub

    <Test>
    Public Sub OrderGoodsReceiptTakesAGoodByTheBarcodeTypedAsItsCode()
        ' A new good with a barcode made of "46" and 11 digits from the ticks.
        Dim code = CInt(Q("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Колпак', 300, 0) SELECT @@IDENTITY", "K-" & Now.Ticks))
        Dim bc = "46" & (Now.Ticks Mod 100000000000L).ToString("00000000000")
        Q("insert into Barcode (bcData, bcGood) values (@p0, @p1)", bc, code)
        Dim t As New WareIODocumentPersonalInvoice()
        t.CreateNew()
        Dim frm = CType(soldaro.pos.Program.PrimaryWindow.ActiveMdiChild, frmWareIODocumentPersonalInvoice)
        Dim errors As New List(Of Exception)
        ' The dialog handler puts the barcode into the single TextBox, searched two levels deep,
        ' and presses the accept button. Errors gathered in the list go into the failure message.
        OnDialog(Of Form)(Sub(d)
                              d.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Prepend(c)).OfType(Of TextBox).Single().Text = bc
                              d.AcceptButton.PerformClick()
                          End Sub, errors)
        ' This click opens the dialog that the handler fills.
        CType(F(frm, "toolMain"), ToolStrip).Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Добавить товар").PerformClick()
        Dim doc = CType(F(frm, "c_doc"), soldaro.shop.WareDocument)
        frm.Close()
        ' After the form closes, the document must hold a single line whose code is the new good's
        ' code.
        Assert.That(Q("select group_concat(wdeCode) from WareDocumentsEntry where wdeDocument = @p0", doc.ID), [Is].EqualTo(CStr(code)), String.Join(" | ", errors.Select(Function(x) x.ToString)))
    End Sub

    <Test>
    Public Sub ClosedInvoicePacketTellsTheOrderAuthor()
        Dim e = NewOrder("Зеркало " & Now.Ticks, 1, 700, 700)
        ' A packet row; the incoming DirectIO row links to it through wchGUID.
        Dim packet = CInt(Q("insert into WareCheck (wchSource) values (0) SELECT @@IDENTITY"))
        Q("insert into DirectIO (diwLink, diwEntry, diwCount, diwPrice) select wchGUID, @p0, 1, 700 from WareCheck where wchID = @p1 SELECT @@IDENTITY", e, packet)
        Dim sqls As New Specialized.StringCollection
        ' The private static delegate is invoked with the packet, Nothing and an empty collection
        ' for the SQL it should queue. The session then executes that SQL.
        Dim ev = CType(GetType(soldaro.shop.WareCheckCloserInvoice).GetField("InvoicePacketCloseEvent", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), [Delegate])
        ev.DynamicInvoke(New soldaro.shop.WareCheck(packet), Nothing, sqls)
        Assert.That(s.ExecuteCollection(sqls), [Is].True, s.LastException?.Message)
        ' A task titled with the order number must be linked to the entry and assigned to admin,
        ' the order's author.
        Assert.That(Q("select concat(taskTitle, ' ', tslManager) from Tasks inner join TasksLinks on tslParent = taskID inner join DirectOrderEntry on dieGUID = taskLink where dieID = @p0", e),
                    [Is].EqualTo("Поступил товар по заказу №" & New DirectOrderEntry(e).Order & " admin"))
    End Sub

    <Test>
    Public Sub ReadyLineGoesIntoTheSaleAsOneOrderedGoodsLine()
        Dim e = NewOrder("Стекло " & Now.Ticks, 2, 900, 900)
        Q("insert into DirectIO (diwEntry, diwCount, diwPrice, diwComment) values (@p0, 2, 900, 'Приход') SELECT @@IDENTITY", e)
        Dim sale As New soldaro.shop.Order(0, Nothing) With {.Type = 0, .Date = Now, .Contract = contract, .Client = client, .Getter = client}
        ' The sale is saved first, so it has an ID before lines are added.
        Assert.That(sale.Save(Nothing), [Is].True)
        Dim b As New frmDirectBrowser
        ' The browser's private c_order is set to the sale, so inserted entries go into it.
        b.GetType().GetField("c_order", Flags).SetValue(b, sale)
        ' The same ready entry is inserted twice.
        For i = 1 To 2
            Invoke(b, "browser_InsertItem", New DirectOrderEntry(e))
        Next
        ' The two inserts must merge into one line of count 2.
        Assert.That(Q("select concat(count(*), ' ', sum(oreCount), ' ', max(oreCode)) from OrderEntry where oreOrder = @p0", sale.ID), [Is].EqualTo("1 2 500019"))
        Assert.That(CType(soldaro.shop.Program.GoodTypes(CStr(sale.Items(1).GoodData.Type)), soldaro.shop.Good).Name, [Is].EqualTo("Товар под заказ"))
        b.Dispose()
    End Sub
End Class
