Imports System.IO
Imports NUnit.Framework
Imports soldaro.shop

' The shop's jobs of §9-§11 (documents, contracts, reconciliation, bank, cash desk, acquiring, contests)
' through its own classes and forms, the database stand-in and the device server stand-in. Named to run
' after ShopTests, whose set-up adds a division before the shop first connects.
<TestFixture>
Public Class ShopTreasuryTests
    ''' <summary>
    ''' Session shared by every test and helper; LogOn opens it once, and each query, save and form
    ''' in this fixture runs through it.
    ''' </summary>
    Private s As soldaro.services.Session
    ''' <summary>
    ''' The shop's own connector, found among the registered modules; tests press its bar items and
    ''' call its RightsRefresh on it.
    ''' </summary>
    Private shop As connector
    ''' <summary>
    ''' Device server process started in LogOn and killed in StopDevices; the register, terminal and
    ''' printer entry points of these tests all point at it.
    ''' </summary>
    Private devices As Process
    ''' <summary>
    ''' Unique per run because of the GUID in "N" form (32 hex digits, no hyphens). It is the
    ''' server's second argument, and tests read slip and printer files from it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "soldaro-s15-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' One port shared by the server's command line and every entry point built in Kkm and the
    ''' tests, so they must agree.
    ''' </summary>
    Private Const Port = 19415
    ''' <summary>
    ''' Workstation register and terminal as they were before any test; Kkm overwrites both, and
    ''' StopDevices puts these back.
    ''' </summary>
    Private kkm0 As Integer, equaring0 As String

    ''' <summary>
    ''' Order matters: log on, check entry and role, register and connect modules, authorise the
    ''' application, find the shop module, save device settings, then start the device server.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' On failure the session's last exception message becomes the assertion text, so a refused
        ' logon says why.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Collects, from the pos and shop assemblies, every concrete subclass of classEmptyJournal
        ' with a parameterless constructor that is not yet the module of a rights definition. A
        ' type already registered is not instanced a second time. The list is sorted by Priority,
        ' lowest first.
        Dim connectors = {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
            Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                  Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
            Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(c) c.Priority).ToList()
        ' Each module is registered before its OnConnect, in the priority order above.
        For Each c In connectors
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' A non-public static method, reached by reflection and passed the session; it runs only
        ' after every collected module has been registered and connected.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' First throws if no registered module is a connector, so a missing shop module stops the
        ' fixture here rather than in a test.
        shop = CType(soldaro.pos.Rights.RightsDefinotions.First(Function(d) TypeOf d.Module Is connector).Module, connector)
        ' Read before any Kkm call changes them, so the teardown can restore the workstation's own
        ' register and terminal.
        kkm0 = DevisionServices.CurrentDevice.KKM : equaring0 = DevisionServices.CurrentDevice.Equaring
        ' Runs DeviceServer.exe from the test output folder under mono, with the port and the
        ' quoted temp directory as arguments; the shell is not used, so the output can be
        ' redirected.
        devices = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DeviceServer.exe")}"" {Port} ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Gives the server 1.5 seconds to start listening before the first test contacts the port.
        Threading.Thread.Sleep(1500)
    End Sub

    <OneTimeTearDown>
    Public Sub StopDevices()
        ' Undoes the register and terminal that Kkm set, for code that runs after this fixture.
        DevisionServices.CurrentDevice.KKM = kkm0 : DevisionServices.CurrentDevice.Equaring = equaring0
        ' Re-reads the shop's rights after the restore, as Kkm does after each change, so the shop
        ' follows the restored devices.
        shop.GetType.GetMethod("RightsRefresh", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(shop, Nothing)
        ' Nothing is killed when the server never started or has already exited.
        If devices IsNot Nothing AndAlso Not devices.HasExited Then devices.Kill()
    End Sub

    ' Runs a job while message boxes are answered (Yes/OK) and their texts kept; onForm acts on the job's modal window.
    Private Function Run(job As Action, Optional onForm As Action(Of Form) = Nothing) As String
        ' said keeps every box text and handled form name in order. acted makes each modal form
        ' get its action once, because HashSet.Add returns False for a form already seen. boxes
        ' keeps the answered boxes so they can be disposed at the end.
        Dim said As New List(Of String), acted As New HashSet(Of Form), boxes As New List(Of Form)
        ' A WinForms timer ticks on the UI thread, so it keeps firing while the job sits in a
        ' modal loop and can inspect and answer that loop's windows every 200 ms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied first, because answering or closing a form
                               ' inside the loop would change the collection being walked.
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   ' Boxes are recognised by type name. Their text is every
                                   ' non-public string field of the box joined with spaces, in
                                   ' reflection's field order, so caption and message both end up
                                   ' in said.
                                   If f.GetType.Name = "MessageBoxForm" Then
                                       said.Add(String.Join(" ", f.GetType.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                                           Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                                       ' Setting DialogResult on a modal form closes it. Yes is
                                       ' given to every box, so every confirmation the job asks is
                                       ' accepted.
                                       f.DialogResult = DialogResult.Yes
                                       boxes.Add(f)
                                   ElseIf f.Modal AndAlso f.GetType.Assembly Is GetType(connector).Assembly AndAlso acted.Add(f) Then
                                       ' The window's type name goes into said; tests check for it
                                       ' to prove which window the job opened.
                                       said.Add(f.GetType.Name)
                                       ' BeginInvoke defers the action until the tick handler has
                                       ' returned, so onForm runs from the window's own message
                                       ' loop and may open further dialogs.
                                       f.BeginInvoke(New MethodInvoker(Sub()
                                                                          Try
                                                                              ' When onForm is given and returns normally, Return
                                                                              ' skips the Close below, so onForm must close or
                                                                              ' confirm the window itself. Without onForm the
                                                                              ' window is simply closed.
                                                                              If onForm IsNot Nothing Then onForm(f) : Return
                                                                          Catch ex As Exception
                                                                              ' Reflection calls wrap the real error in
                                                                              ' TargetInvocationException, so the inner exception
                                                                              ' is preferred. Its full text lands in said and
                                                                              ' shows up in the test's failure message; the window
                                                                              ' is then closed.
                                                                              said.Add(If(ex.InnerException, ex).ToString())
                                                                          End Try
                                                                          f.Close()
                                                                      End Sub))
                                   End If
                               Next
                           End Sub
        ' Started before the job, so dialogs the job opens at once are already watched.
        t.Start()
        ' Mono leaves an answered message box (and a closed dialog) undisposed; finalized after its owner, it ends the process.
        Try : job() : Finally : t.Stop() : boxes.Concat(acted).ToList().ForEach(Sub(b) b.Dispose()) : End Try
        ' Empty when the job showed no box and no shop window; several tests assert exactly that.
        Return String.Join(" | ", said)
    End Function

    ''' <summary>
    ''' Calls the bar item's non-public PerformClick, with one Nothing argument, through reflection;
    ''' the item's click handlers run as if the ribbon were pressed.
    ''' </summary>
    Private Shared Sub Click(b As DevExpress.XtraBars.BarItem)
        GetType(DevExpress.XtraBars.BarItem).GetMethod("PerformClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b, {Nothing})
    End Sub

    ''' <summary>
    ''' Finds the method by name whatever its visibility and calls it with (Nothing,
    ''' EventArgs.Empty), the shape of a WinForms event handler. Exceptions come back wrapped in
    ''' TargetInvocationException, and a method name with several overloads makes GetMethod throw.
    ''' </summary>
    Private Shared Function Call_(target As Object, method As String) As Object
        Return target.GetType.GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, {Nothing, EventArgs.Empty})
    End Function

    ''' <summary>
    ''' Each call adds a new firm and a new active register. It points the workstation's register at
    ''' that register and its terminal at the server's pos1, then returns the register's ID. The
    ''' workstation keeps both until StopDevices restores them.
    ''' </summary>
    Private Function Kkm() As Integer
        ' The SELECT @@IDENTITY after the insert returns the new key; every insert in this fixture
        ' that needs its key uses the same form.
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName) values ('ООО Касса') SELECT @@IDENTITY"))
        ' The title carries Now.Ticks so registers made by different tests do not share a title.
        ' The entry point sends fiscal calls to the server's kkm1.
        Dim k As New Cash(0) With {.Title = "ККМ " & Now.Ticks, .Firm = firm, .Model = "АТОЛ", .Serial = "001", .EntryPoint = $"127.0.0.1:{Port}/kkm1", .Address = "", .Manager = "", .IsActive = True}
        Assert.That(k.Save(), [Is].True)
        DevisionServices.CurrentDevice.KKM = k.ID
        DevisionServices.CurrentDevice.Equaring = $"127.0.0.1:{Port}/pos1"
        ' The shop's rights are re-read after the device change, the same step StopDevices takes
        ' after its restore.
        shop.GetType.GetMethod("RightsRefresh", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(shop, Nothing)
        Return k.ID
    End Function

    <Test>
    Public Sub ZReportClosesTheRegistersSessionRecordsAndXReportReachesIt()
        ' Kkm comes first, because the X and Z buttons act on the workstation's register set
        ' there.
        Dim k = Kkm()
        ' An empty result means the X report ran without any message box or shop window.
        Assert.That(Run(Sub() Click(shop.btnKKMX)), [Is].Empty)
        ' This cheque goes straight to the server's register through the device client, not
        ' through a shop sale, so that a session is open when the Z report runs.
        Dim ch As New soldaro.device.client.OnlineKKM.Cheque With {.DocumentNumber = "Реализация №1"}
        ch.Items.Add(New soldaro.device.client.OnlineKKM.Cheque.Item With {.Name = "Фильтр", .Count = 1, .Price = 100})
        ch.Payments.Add(New soldaro.device.client.OnlineKKM.Cheque.Payment With {.Sum = 100})
        ' New Cash(k) reloads the saved register to read its entry point. sale.Results("Session")
        ' then holds the session number the server opened.
        Dim sale = New soldaro.device.client.OnlineKKM(New Cash(k).EntryPoint).Sale(ch)
        Assert.That(sale.IsOk, [Is].True, String.Join(" ", sale.Exceptions))
        ' A register record of 100 bound to that session number; the Z report is expected to mark
        ' it closed.
        Dim rec = CInt(s.QueryValue("insert into CashRecords (cshCash, cshSumm, cshSession) values (@p0, 100, @p1) SELECT @@IDENTITY", k, CInt(sale.Results("Session"))))
        Dim said = Run(Sub() Click(shop.btnKKMZOth))
        Assert.That(said, Does.Contain("Смена успешно закрыта"))
        ' The record's closed-session flag proves the Z report reached the register records, not
        ' only the device.
        Assert.That(s.QueryValue("select cshClosedSession from CashRecords where cshID = @p0", rec), [Is].EqualTo(True))
    End Sub

    <Test>
    Public Sub AcquiringTotalsReachTheTerminalAndPrintItsSlip()
        ' The terminal used by the button is the one Kkm set.
        Kkm()
        Run(Sub() Click(shop.btnAcquaringCompareTotals))
        ' The server writes the terminal's slips to kkm1.slips under dir; the text there shows the
        ' totals request reached the terminal and printed.
        Assert.That(File.ReadAllText(Path.Combine(dir, "kkm1.slips")), Does.Contain("СВЕРКА ИТОГОВ"))
    End Sub
    Private Function NewContract(title As String, Optional type As Integer = 0) As Integer
        ' min returns NULL on an empty table, which arrives as DBNull. Only then are a firm and
        ' account made, so later calls reuse the lowest existing account.
        Dim rs = s.QueryValue("select min(rsID) from OrganisationRS")
        If rs Is DBNull.Value Then
            Dim org = CInt(s.QueryValue("insert into Organisations (orgName, orgINN) values ('ООО Фирма', '7700000001') SELECT @@IDENTITY"))
            rs = s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber) values (@p0, 'Основной', '40702810000000000001') SELECT @@IDENTITY", org)
        End If
        ' Every call makes a new client, so contracts from different calls never share a client.
        Dim cl = s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('ООО Клиент', 1, now()) SELECT @@IDENTITY")
        ' Arguments bind by position to @p0..@p3: title, type, account and client. In the SQL the
        ' client is @p3 and the account @p2. For title "X", type 7, account 5 and client 9, this
        ' gives contType 7, contRS 5 and contClient 9.
        Return CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contRS, contDate, contSigned) values (@p0, @p1, @p3, @p2, '2026-01-01', now()) SELECT @@IDENTITY", title, type, rs, cl))
    End Function
    ' Clicks a bank form's account link and picks the account rs in the firms window it opens.
    Private Sub PickAccount(f As Form, rs As Integer, errors As List(Of Exception))
        ' The firms window is handled before the link is clicked, because the click opens it
        ' modally and blocks until it is answered. The account is placed straight into its
        ' non-public selection field, then OK closes it.
        OnDialog(Of frmFirms)(Sub(w)
                                  w.GetType.GetField("c_selected", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(w, New OrganisationRS(rs))
                                  w.DialogResult = DialogResult.OK
                              End Sub, errors)
        ' The link handler is called with two Nothing arguments, so it must not read its sender or
        ' event data.
        f.GetType.GetMethod("lnkRS_LinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {Nothing, Nothing})
    End Sub

    <Test>
    Public Sub ReconciliationStateFollowsTheLastActAndItsHandOut()
        ' The reconciliation state of a new contract starts from the contract date NewContract
        ' writes.
        Dim c = NewContract("Поставка")
        Assert.That(s.QueryValue("select lastAct from contract_CompareActsState where contID = @p0", c), [Is].EqualTo(#1/1/2026#))
        Dim act As New ClientCompareActs(0) With {.Contract = c, .Client = New Contract(c).Client, .Begin = #1/1/2026#, .Ends = #6/30/2026#, .InNumber = "А-1"}
        Assert.That(act.Save(), [Is].True, s.LastException?.Message)
        ' A saved act moves the state's last act to the act's end date.
        Assert.That(s.QueryValue("select lastAct from contract_CompareActsState where contID = @p0", c), [Is].EqualTo(#6/30/2026#))
        ' Handing the act out sets an unsigned date, which the return mark below is expected to
        ' clear.
        act.DoOut()
        Assert.That(s.QueryValue("select unsignedDate from contract_CompareActsState where contID = @p0", c), [Is].Not.EqualTo(DBNull.Value))
        ' The emulated scan carries the act's ID and version. The onForm clicks OK on the
        ' return-mark window, and its name in said proves that window opened.
        Dim said = Run(Sub() soldaro.pos.GlobalBarcode.OnBarcodeEmulation($"DE:CA:{act.ID}/{act.Version}"), Sub(w) Call_(w, "btnOK_Click"))
        Assert.That(said, Does.Contain("frmClientCompareActReturnMark"))
        Assert.That(s.QueryValue("select unsignedDate from contract_CompareActsState where contID = @p0", c) Is DBNull.Value, [Is].True)
        ' An override date on the contract takes precedence; the lastcompareact view must report
        ' it rather than the act's end.
        s.QueryExecute("update Contract set contCompareOverride = '2026-09-01' where contID = @p0", c)
        Assert.That(s.QueryValue("select lastAct from contract_lastcompareact where lastCont = @p0", c), [Is].EqualTo(#9/1/2026#))
    End Sub

    ' Акты сверки → Создать: Back on the period page of the wizard returns to the contracts and saves no act.
    <Test>
    Public Sub CompareActWizardGoingBackFromThePeriodPageSavesNoAct()
        ' bf reaches the wizard's non-public fields and methods.
        Dim c = NewContract("Поставка"), bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim cl = New Contract(c).Client
        Dim said = Run(Sub()
                           Using w As New frmClientCompareActWizard
                               ' Client, first date and contract list are placed directly into the
                               ' wizard's fields, the state its earlier pages would leave; the
                               ' contract list is a string of IDs.
                               w.GetType.GetField("c_client", bf).SetValue(w, cl)
                               w.GetType.GetField("c_firstdate", bf).SetValue(w, #1/2/2026#)
                               w.GetType.GetField("c_conts", bf).SetValue(w, CStr(c))
                               ' Only the period page's validating handler runs, with a backward
                               ' direction, so nothing past that page is reached.
                               w.GetType.GetMethod("wipPeriod_PageValidating", bf).Invoke(w, {Nothing, New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Backward)})
                           End Using
                       End Sub)
        ' No act may exist for the client afterwards; said, shown on failure, tells what the
        ' wizard displayed.
        Assert.That(CInt(s.QueryValue("select count(*) from ClientCompareActs where actClient = @p0", cl)), [Is].EqualTo(0), said)
    End Sub

    ' An insurer's contract → Программы → Удалить, answered Yes: the selected programme is deleted.
    <Test>
    Public Sub InsurersProgrammeDeletedOnceTheWarningIsConfirmed()
        ' Type 403 marks the contract as an insurer's, which the insurance window needs.
        Dim c = NewContract("Страхование", 403)
        Dim ins = CInt(s.QueryValue("insert into InsurancePrograms (insContract, insTitle, insType) values (@p0, 'КАСКО Плюс', 2) SELECT @@IDENTITY", c))
        Dim said = Run(Sub() Call New frmContractClientInsurance().EditContract(New Contract(c)),
                       Sub(w)
                           Dim g = Field(Of Xceed.Grid.GridControl)(w, "grdPrograms")
                           ' Rows carry the programme ID in Tag. Single throws if the grid does
                           ' not hold that programme exactly once.
                           g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = ins))
                           ' The delete handler asks for confirmation; Run answers its box with
                           ' Yes, and the deletion goes ahead.
                           Call_(w, "btnDelete_Click")
                           ' The onForm closes the window itself, since Run leaves it open
                           ' whenever onForm returns normally.
                           w.Close()
                       End Sub)
        Assert.That(CInt(s.QueryValue("select count(*) from InsurancePrograms where insID = @p0", ins)), [Is].EqualTo(0), said)
    End Sub

    <Test>
    Public Sub CashProblemShowsAtTheDivisionOfItsRetailContract()
        Dim c = NewContract("Розница")
        ' The division's sale contract is the new retail contract, which links the problem to this
        ' division.
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdSaleContract) values ('Касса 2', 1, @p0) SELECT @@IDENTITY", c))
        ' A negative sum records a shortage. The list shows it as a positive outflow: -150 saved
        ' gives 150.0 in the out column.
        Dim p As New CashProblems(0) With {.Contract = c, .Sum = -150, .Comment = "недостача"}
        Assert.That(p.Save(), [Is].True, s.LastException?.Message)
        Dim f As New frmCashProblems
        f.Show()
        ' The grid is reached late-bound as Object, with rows found by the problem ID in Tag.
        Dim row = CType(Field(Of Object)(f, "grdItems").DataRows, IEnumerable).Cast(Of Object).First(Function(r) CInt(r.Tag) = p.ID)
        Assert.That({row.Cells("itmDev").Value, row.Cells("itmOut").Value}, [Is].EqualTo({"Касса 2", 150.0}))
        f.Close()
        ' count(*) comes back as a 64-bit value, hence the Long conversion. One row in the
        ' sales-contracts view shows the contract counts as a retail sale contract.
        Assert.That(CType(s.QueryValue("select count(*) from shop_SalesContracts where contID = @p0", c), Long), [Is].EqualTo(1))
    End Sub

    ' A cash problem whose saving fails keeps its window open with what was entered, and Finish then saves it once.
    <Test>
    Public Sub CashProblemThatFailsToSaveStaysOpenForARetry()
        Dim c = NewContract("Розница")
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdSaleContract) values ('Касса 4', 1, @p0) SELECT @@IDENTITY", c))
        ' stayed records whether the first, failing accept left the window open; comment carries
        ' ticks so only this test's row is counted.
        Dim comment = "недостача " & Now.Ticks, stayed As Boolean, list As New frmCashProblems
        list.Show()
        Dim said = Run(Sub() Call_(list, "btnAdd_Click"), Sub(w)
                                                              Dim tree = Field(Of TreeView)(w, "treeDevisions")
                                                              ' Division nodes sit one level below the top nodes
                                                              ' and carry a Devision in Tag. First throws if the
                                                              ' new division is not in the tree.
                                                              tree.SelectedNode = tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) CType(n.Tag, Devision).ID = dev)
                                                              Field(Of DevExpress.XtraWizard.WizardControl)(w, "wizPrimary").SetNextPage()
                                                              Field(Of ComboBox)(w, "cmbMode").SelectedIndex = 0
                                                              Field(Of NumericUpDown)(w, "numSumm").Value = 150
                                                              Field(Of TextBox)(w, "txtComment").Text = comment
                                                              ' Renaming the table makes the first save fail while
                                                              ' the window holds the entered data. The Finally
                                                              ' restores the name even when the click throws, so
                                                              ' later tests are not left without the table.
                                                              s.QueryExecute("rename table CashProblems to CashProblemsOff")
                                                              Try
                                                                  w.AcceptButton.PerformClick()
                                                              Finally
                                                                  s.QueryExecute("rename table CashProblemsOff to CashProblems")
                                                              End Try
                                                              ' DialogResult None means the failed accept did not
                                                              ' close the window.
                                                              stayed = w.DialogResult = DialogResult.None
                                                              ' The second accept runs with the table back in
                                                              ' place and is expected to save the same entry.
                                                              w.AcceptButton.PerformClick()
                                                          End Sub)
        list.Close()
        Assert.That(stayed, [Is].True, said)
        ' Exactly one row proves the failed attempt left nothing behind and the retry saved once.
        Assert.That(CInt(s.QueryValue("select count(*) from CashProblems where corComment = @p0", comment)), [Is].EqualTo(1), said)
    End Sub

    <Test>
    Public Sub CashSummaryCountsMoneyOutInItsHistoryAndOpensTheDaysSales()
        Dim c = NewContract("Розница")
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdSaleContract) values ('Касса 3', 1, @p0) SELECT @@IDENTITY", c))
        ' The order ties the division to a sale, so its money can be listed under the day's
        ' expenses with the order.
        Dim o As New Order(0, Nothing) With {.Devision = dev, .Contract = c}
        Assert.That(o.Save(Nothing), [Is].True, s.LastException?.Message)
        s.QueryExecute("update Orders set ordSumm = 500 where ordID = @p0", o.ID)
        ' A -500 movement linked by the order's GUID; the expenses detail lists it with the order
        ' ID.
        s.QueryExecute("insert into MoneyIO (pioLink, pioContract, pioSum) select ordGUID, @p1, -500 from Orders where ordID = @p0", o.ID, c)
        ' Yesterday at noon, +300 in and -200 out. The history row gives in 300, out 200 and
        ' closing balance 300 - 200 = 100.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate) values (@p0, 300, @p1), (@p0, -200, @p1)", c, Today.AddDays(-1).AddHours(12))
        Dim f As New frmCashInfo
        f.Show()
        Dim tree = Field(Of TreeView)(f, "treeDevs")
        ' Selecting the division node loads its history and items.
        tree.SelectedNode = tree.Nodes.Cast(Of TreeNode).SelectMany(Function(w) w.Nodes.Cast(Of TreeNode)).First(Function(n) CType(n.Tag, Devision).ID = dev)
        ' Single requires the history to hold exactly one day row.
        Dim day = CType(Field(Of Object)(f, "grdHistory").DataRows, IEnumerable).Cast(Of Object).Single()
        Assert.That({day.Cells("itmIn").Value, day.Cells("itmOut").Value, day.Cells("itmEndSaldo").Value}, [Is].EqualTo({300.0, 200.0, 100.0}))
        Dim out = CType(Field(Of Object)(f, "grdItems").DataRows, IEnumerable).Cast(Of Object).First(Function(r) CStr(r.Cells("itmType").Value) = "Расходы")
        ' The detail grid is expanded first so its rows are loaded before they are read.
        out.DetailGrids(0).Expand()
        Dim sale = CType(out.DetailGrids(0).DataRows, IEnumerable).Cast(Of Object).Single()
        Assert.That({sale.Cells("itmID").Value, sale.Cells("itmProvodka").Value}, [Is].EqualTo({o.ID, -500.0}))
        f.Close()
    End Sub

    <Test>
    Public Sub ContestSavesAndItsSettingsWindowListsIt()
        ' The name carries ticks so the list check finds this contest and not an earlier one.
        Dim k As New KonkursClass(0) With {.Name = "Конкурс " & Now.Ticks, .Begin = Today, .EndDate = Today.AddDays(30)}
        Assert.That(k.Save(), [Is].True, s.LastException?.Message)
        Dim f As New frmKonkursSettings
        f.Show()
        ' The list box holds KonkursClass items, read here by name.
        Assert.That(Field(Of ListBox)(f, "lbKonkurses").Items.Cast(Of KonkursClass).Select(Function(x) x.Name), Does.Contain(k.Name))
        f.Close()
    End Sub

    <Test>
    Public Sub OutputedDocumentBlocksUnpostingUntilReturnedAndRelinkMovesMoney()
        Dim c = NewContract("Продажа")
        ' Division 1 and the new contract; the order is linked to the document below.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = c}
        Assert.That(o.Save(Nothing), [Is].True, s.LastException?.Message)
        ' oddOutputed set marks the document as handed out; this is what makes the unposting check
        ' cancel.
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddDevision, oddNumber, oddDate, oddContract, oddOutputed, oddOutputUser) values (1, 1, 7, now(), @p0, now(), 'admin') SELECT @@IDENTITY", c))
        s.QueryExecute("insert into OrderDocumentLinks (odlDocument, odlOrder) values (@p0, @p1)", d, o.ID)
        Dim e As New GlobalEvents.OrderEventArgs With {.ord = o}
        GlobalEvents.OnOrderBeforeUnComplete(e)
        ' While the document is out, the before-unposting event sets cancel.
        Assert.That(e.cancel, [Is].True)
        ' Once the contract requires signed documents to be returned, the barcode scan can record
        ' the return.
        s.QueryExecute("update Contract set contEx = '<data><signdocs>True</signdocs></data>' where contID = @p0", c)
        ' The document ID is formatted with X, in hexadecimal: ID 255 gives "DE:AB:FF/0". Run
        ' returns the box text, which must report the mark as set.
        Assert.That(Run(Sub() soldaro.pos.GlobalBarcode.OnBarcodeEmulation($"DE:AB:{d:X}/0")), Does.Contain("успешно установлена"))
        e = New GlobalEvents.OrderEventArgs With {.ord = o}
        GlobalEvents.OnOrderBeforeUnComplete(e)
        ' After the return the same check no longer cancels unposting.
        Assert.That(e.cancel, [Is].False)
        Assert.That(s.QueryValue("select clName from shop_OrderDocuments where oddID = @p0", d), [Is].Not.EqualTo(DBNull.Value))
        Dim c2 = NewContract("Другой")
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate) values (@p0, 300, now())", c)
        ' The redirect procedure is expected to move both the contract's money and its orders from
        ' c to c2.
        s.QueryExecute("exec contract_redirect @p0, @p1", c, c2)
        ' Zero movements remain on c, and the order now names c2.
        Assert.That({s.QueryValue("select count(*) from MoneyIO where pioContract = @p0", c), s.QueryValue("select ordContract from Orders where ordID = @p0", o.ID)}, [Is].EqualTo({0, c2}))
    End Sub
    ' Пометка о выдаче of a document over a sale of another contract is refused and not reported as made.
    <Test>
    Public Sub DocumentOverASaleOfAnotherContractIsNotReportedHandedOut()
        Dim c = NewContract("Продажа"), c2 = NewContract("Другой")
        ' The sale is on c2 while the document below is on c, the mismatch MakeOutput must refuse.
        Dim o As New Order(0, Nothing) With {.Devision = 1, .Contract = c2}
        Assert.That(o.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddDevision, oddNumber, oddDate, oddContract) values (1, 1, 9, now(), @p0) SELECT @@IDENTITY", c))
        s.QueryExecute("insert into OrderDocumentLinks (odlDocument, odlOrder) values (@p0, @p1)", d, o.ID)
        ' made starts True, so the assertion fails unless MakeOutput really returns False.
        Dim doc As New OrderDocument(d, Nothing), made = True
        Dim said = Run(Sub() made = doc.MakeOutput())
        ' The refusal box names the contract mismatch; Run answers it and keeps its text.
        Assert.That(said, Does.Contain("разным договорам"))
        Assert.That(made, [Is].False, said)
    End Sub
    ' Субдоговор: an incoming number entered and saved confirms the dialog, so the contract prints with it.
    <Test>
    Public Sub SubcontractWithAnIncomingNumberIsConfirmed()
        Dim c = NewContract("Продажа"), errors As New List(Of Exception)
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddDevision, oddNumber, oddDate, oddContract) values (11, 1, 4, now(), @p0) SELECT @@IDENTITY", c))
        ' The dialog is handled before EditSettings opens it modally: incoming kind, number typed,
        ' then the dialog's own OK.
        OnDialog(Of frmDocumentTypeSubContractData)(Sub(f)
                                                         Field(Of RadioButton)(f, "rbtIn").Checked = True
                                                         Field(Of TextBox)(f, "txtNumber").Text = "СД-15"
                                                         Field(Of Button)(f, "btnOK").PerformClick()
                                                     End Sub, errors)
        ' EditSettings must return True. On failure, the messages of errors collected while
        ' handling the dialog are shown.
        Assert.That(New frmDocumentTypeSubContractData().EditSettings(New OrderDocument(d, Nothing)), [Is].True, String.Join(" | ", errors.Select(Function(e) e.Message)))
        ' A freshly loaded document returns the number stored under subcontractdata.
        Assert.That(New OrderDocument(d, Nothing).GetEx("subcontractdata", ""), [Is].EqualTo("СД-15"))
    End Sub
    <Test>
    Public Sub CardPaymentToAContractIsApprovedFiscalisedAndPosted()
        Dim k = Kkm()
        Dim c = NewContract("Аванс"), eq = NewContract("Эквайринг")
        ' The terminal's address sits in the division's extra data and points at the server's
        ' pos1; the division's acquiring contract is eq.
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdEquaring, otdEx) values ('Терминал', 1, @p0, @p1) SELECT @@IDENTITY", eq, $"<data><terminal>127.0.0.1:{Port}/pos1</terminal></data>"))
        Dim f As New frmEquaringAddPaymentToContract
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' The contract and division are placed into non-public fields, the state the form expects
        ' before CreatePayment.
        f.GetType.GetField("c_cont", bf).SetValue(f, New Contract(c))
        f.GetType.GetField("c_dev", bf).SetValue(f, New Devision(dev))
        Dim said = Run(Sub() f.CreatePayment(0), Sub(w)
                                                     Field(Of NumericUpDown)(w, "numSum").Value = 2500
                                                     ' Items.Add returns the new item's index, so the
                                                     ' register made by Kkm is both added and selected.
                                                     Field(Of ComboBox)(w, "cmbKKM").SelectedIndex = Field(Of ComboBox)(w, "cmbKKM").Items.Add(New Cash(k))
                                                     Call_(w, "btnOK_Click")
                                                 End Sub)
        ' A registry row on this division for 2500 proves the terminal approved the payment; its
        ' link ties the other records together.
        Dim link = s.QueryValue("select acqLink from acquaring_Reestr where acqDevision = @p0 and acqAmount = 2500", dev)
        Assert.That(link, [Is].Not.Null, said)
        ' The fiscal record on the register and the contract's money must each total 2500, which
        ' shows one payment was fiscalised and booked once.
        Assert.That({s.QueryValue("select cshSumm from CashRecords where cshLink = @p0 and cshCash = @p1", link, k), s.QueryValue("select sum(pioSum) from MoneyIO where pioContract = @p0", c)}, [Is].EqualTo({2500.0, 2500.0}), said)
    End Sub
    ' Бонусная карта → Пополнить → Банковской картой: the money movement carries the top-up's key, as its card operation does.
    <Test>
    Public Sub CardTopUpByBankCardLinksItsMoneyToItsCardOperation()
        Kkm()
        Dim card As New soldaro.pos.Cards(0) With {.Number = CInt(s.QueryValue("select isnull(max(cardNumber), 800000) + 1 from Cards")),
            .Client = CInt(s.QueryValue("insert into Clients (clName, clPhone, clRegDate) values ('Петров', '79990000002', now()) SELECT @@IDENTITY"))}
        Assert.That(card.Save(), [Is].True)
        ' The workstation's acquiring contract is swapped for a new one and put back after Create.
        Dim eq0 = DevisionServices.CurrentDevice.EquaringCont
        DevisionServices.CurrentDevice.EquaringCont = NewContract("Эквайринг")
        ' Create blocks in its own modal loop, so a separate timer drives this form; ticks counts
        ' its firings.
        Dim f As New frmCardOperationMoney, ticks = 0
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim w = Field(Of DevExpress.XtraWizard.WizardControl)(f, "wizPrimary")
                               ticks += 1
                               ' First tick: choose the bank-card way, then advance a page, set
                               ' 150 and advance again.
                               If ticks = 1 Then
                                   Field(Of RadioButton)(f, "rbtAcq").Checked = True
                                   w.SetNextPage() : Field(Of NumericUpDown)(f, "numSum").Value = 150 : w.SetNextPage()
                               ElseIf w.SelectedPage Is Field(Of Object)(f, "wipKKM") Then
                                   t.Stop()
                                   f.AcceptButton.PerformClick()
                               ElseIf ticks > 60 Then
                                   t.Stop()
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        Dim done = f.Create(card.ID)
        DevisionServices.CurrentDevice.EquaringCont = eq0
        Assert.That(done, [Is].True)
        ' The top-up's money is joined to its card operation through the shared GUID, and comes to
        ' -150 for this card.
        Assert.That(s.QueryValue("select sum(pioSum) from MoneyIO m join CardsOperations o on o.copGUID = m.pioLink where o.copCard = @p0", card.ID), [Is].EqualTo(-150.0))
    End Sub
    ' Гашение безналичного долга offers the contract's posted, not yet locked sales; those ticked are locked and paid by one cash record.
    <Test>
    Public Sub NonCashDebtPaidInCashLocksTheContractsPostedSales()
        ' Type 4 is used for the non-cash contract; offered records how many sales the wizard
        ' lists.
        Dim c = NewContract("Безнал", 4), offered = 0
        ' Three orders with index-based completion: i = 0 and 1 are completed, i = 2 stays open.
        ' Only 1500 and 250.5 should be offered.
        Dim ids = {1500.0, 250.5, 99.0}.Select(Function(v, i) CInt(s.QueryValue("insert into Orders (ordContract, ordDevision, ordSumm, ordCompleted) values (@p0, 1, @p1, if(@p2 < 2, now(), null)) SELECT @@IDENTITY", c, v, i))).ToArray()
        ' One entry per order at the order's sum, so each posted order has contents.
        s.QueryExecute("insert into OrderEntry (oreOrder, oreCount, orePayPrice) select ordID, 1, ordSumm from Orders where ordContract = @p0", c)
        Dim sale0 = DevisionServices.CurrentDevision.SaleContract
        ' The division's sale contract is replaced for the run and restored after.
        DevisionServices.CurrentDevision.SaleContract = NewContract("Розница")
        Dim said = Run(Sub() Call New CashExBeznalToNal().Edit(Nothing), Sub(w)
                                                                        Field(Of ToolStripButton)(w, "btnSearch").PerformClick()
                                                                        Dim g = Field(Of Xceed.Grid.GridControl)(w, "grdItems"), wiz = Field(Of DevExpress.XtraWizard.WizardControl)(w, "WizardControl1")
                                                                        ' The client grid's rows carry contract IDs in Tag;
                                                                        ' Single selects this contract.
                                                                        g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = c))
                                                                        wiz.SetNextPage()
                                                                        Dim rows = Field(Of Xceed.Grid.GridControl)(w, "grdOrders").DataRows.Cast(Of Xceed.Grid.DataRow).ToList()
                                                                        offered = rows.Count
                                                                        ' Every offered row is ticked, so both posted sales
                                                                        ' are paid.
                                                                        rows.ForEach(Sub(r) r.Cells("itmCheck").Value = True)
                                                                        ' After the last page, the wizard's non-public
                                                                        ' OnNext runs through reflection, which finishes the
                                                                        ' wizard.
                                                                        wiz.SetNextPage() : GetType(DevExpress.XtraWizard.WizardControl).GetMethod("OnNext", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(wiz, Nothing)
                                                                    End Sub)
        DevisionServices.CurrentDevision.SaleContract = sale0
        Assert.That(offered, [Is].EqualTo(2), said)
        ' One cash record of 1500 + 250.5 = 1750.5, whose extra data names the contract and the
        ' two order IDs in order.
        Assert.That(s.QueryValue("select concat(outSumm, ':', outEx) from CashOutputs where outEx like concat('%<pkocont>', @p0, '<%')", c), [Is].EqualTo($"1750.5:<data><pkocont>{c}</pkocont><pkoorders>{ids(0)},{ids(1)}</pkoorders></data>"))
        ' Lock levels in ID order: the two paid orders are locked (1), and the open one stays at
        ' 0.
        Assert.That(s.QueryValue("select group_concat(ordLockLevel order by ordID) from Orders where ordContract = @p0", c), [Is].EqualTo("1,1,0"))
    End Sub
    ' A bank payment from a person the statement import does not know is matched to the credit sales (ContractTypeCredit): the agreement and borrower it names rank the credit's contract first.
    <Test>
    Public Sub UnknownPayerIsMatchedToTheCreditSaleItsPaymentNames()
        ' Both contracts are type 7 and share one client INN, so only the payment's purpose can
        ' tell them apart.
        Dim bank = NewContract("Банк", 7), other = NewContract("Банк 2", 7), inn = "500100732259"
        Dim cl = s.QueryValue("insert into Clients (clName, clType, clINN) values ('Сидоров', 1, @p0) SELECT @@IDENTITY", inn)
        ' The same client gets one completed 30000 order on each contract, each naming an
        ' agreement number built from its contract ID and a borrower.
        For Each c In {other, bank}
            s.QueryExecute("insert into Orders (ordContract, ordGetter, ordDevision, ordCompleted, ordSumm, ordEx) values (@p0, @p1, 1, now(), 30000, @p2)", c, cl,
                           $"<data><creditKD>КД-{c}</creditKD><creditFIO>{If(c = bank, "Сидоров Иван", "Петров Пётр")}</creditFIO></data>")
        Next
        ' The purpose names the agreement of bank, and the payer's INN is the client's.
        Dim it As New frmBankInvoice.RecogniseItem With {.BankItem = New ClientBank.BankItem With {.PayerINN = inn, .PaySumm = 30000, .PayDescription = $"Погашение по договору КД-{bank}, Сидоров", .PayerTitle = "Сидоров Иван"}}
        Dim found As New Collection
        ' Type "7" rates candidate contracts into found. A Visual Basic Collection is 1-based, so
        ' found(1) is the top-ranked one.
        CType(soldaro.shop.Program.ContractTypes("7"), ContractType).ClientBankRateUnknown(it, found)
        Assert.That(CType(found(1), frmBankInvoice.ContractData).Contract.ID, [Is].EqualTo(bank))
    End Sub
    ' A ПКО made as a sale makes it (its sum, on its contract) on a workstation with a register: Фискализировать prints it and stores it, fiscalised, with its register record.
    <Test>
    Public Sub ReceiptOrderIsFiscalisedAndStoredWithItsRegisterRecord()
        Dim k = Kkm()
        ' An account on the register's firm. Its number is a fixed prefix plus the firm ID padded
        ' to 10 digits: firm 42 ends in 0000000042.
        Dim rs = s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber) values (@p0, 'Касса', concat('4070281077', lpad(@p0, 10, '0'))) SELECT @@IDENTITY", New Cash(k).Firm)
        ' The sale contract sits on that account, tying the receipt to the register's firm.
        Dim sale = s.QueryValue("insert into Contract (contTitle, contType, contRS) values ('Розница', 0, @p0) SELECT @@IDENTITY", rs)
        ' Type 45 receipt for 1750 on the sale contract; pkocont names the buyer's contract.
        Dim pko As New CashOutputs With {.Type = 45, .Contract = CInt(sale), .Summ = 1750, .Comment = "Оплата по документу 1"}
        pko.SetEx("pkocont", NewContract("Покупатель ПКО"))
        Dim said = Run(Sub() CashEx.CashExTypes("1").Edit(pko), Sub(w)
                                                                  ' Fiscalising prints on the register; the window is
                                                                  ' then closed by the onForm.
                                                                  Field(Of ToolStripButton)(w, "btnFiscal").PerformClick()
                                                                  w.Close()
                                                              End Sub)
        ' Found by GUID and sum, the receipt must be locked once fiscalised.
        Assert.That(s.QueryValue("select outLocked from CashOutputs where outGUID = @p0 and outSumm = 1750", pko.GUID.ToString), [Is].EqualTo(True), said)
        ' The register record, linked by the receipt's GUID, carries 1750 on register k.
        Assert.That(s.QueryValue("select cshSumm from CashRecords where cshLink = @p0 and cshCash = @p1", pko.GUID.ToString, k), [Is].EqualTo(1750.0), said)
    End Sub
    ' A ПКО (type 45) posted from its window without a register books its sum on its contract as a payment in.
    <Test>
    Public Sub ReceiptOrderPostedWithoutARegisterBooksItsPayment()
        Dim c = NewContract("Покупатель ПКО")
        ' KKM 0 means no register, so accepting books without fiscalising.
        Dim pko As New CashOutputs With {.Type = 45, .KKM = 0, .Summ = 640, .Comment = "Оплата"}
        pko.SetEx("pkocont", c)
        Dim said = Run(Sub() CashEx.CashExTypes("1").Edit(pko), Sub(w)
                                                                  Field(Of ToolStripButton)(w, "btnAccept").PerformClick()
                                                                  w.Close()
                                                              End Sub)
        ' The movement is linked by the receipt's GUID, lies on the pkocont contract, is marked as
        ' input and totals 640.
        Assert.That(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0 and pioContract = @p1 and pioIsInput = 1", pko.GUID.ToString, c), [Is].EqualTo(640.0), said)
    End Sub
    ' The cash journal lists a ПКО (type 45) under its type's name and opens it in the ПКО's own window.
    <Test>
    Public Sub CashJournalListsAReceiptOrderThatOpensInItsOwnWindow()
        Dim pko As New CashOutputs With {.Type = 45, .KKM = 0, .Summ = 300}
        Assert.That(pko.Save(), [Is].True, s.LastException?.Message)
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, f As New frmCashOutputs
        f.Show()
        Try
            ' grdItems is a non-public property here, not a field, hence GetProperty. Rows carry
            ' the record ID in Tag.
            Dim row = CType(f.GetType.GetProperty("grdItems", bf).GetValue(f), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = pko.ID)
            Assert.That(row.Cells("itmMode").Value, [Is].EqualTo("Приходный кассовый ордер"))
            ' Editme gets the ID cell as sender. The result is exactly the window name, so no box
            ' and no other window appeared.
            Assert.That(Run(Sub() f.GetType.GetMethod("Editme", bf).Invoke(f, {row.Cells("itmID"), EventArgs.Empty})), [Is].EqualTo("frmCashExPKO"))
        Finally
            f.Dispose()
        End Try
    End Sub
    <Test>
    Public Sub BankDocumentListsWithItsFirmAndClientAndTheStatementFindsTheClientByINN()
        Dim c = NewContract("Покупатель")
        ' Ticks mod 10^10 with ten-digit zero padding gives a fresh 10-digit INN: ticks ending in
        ' 1234 give "0000001234".
        Dim inn = (Now.Ticks Mod 10000000000L).ToString("0000000000")
        s.QueryExecute("update Clients set clINN = @p1, clKPP = '540001001' where clID = (select contClient from Contract where contID = @p0)", c, inn)
        Dim b As New BankIO(0) With {.RS = CInt(s.QueryValue("select contRS from Contract where contID = @p0", c)), .Contract = c, .Summ = 1200, .Type = 0, .BankDate = Today}
        Assert.That(b.Save(), [Is].True, s.LastException?.Message)
        ' The journal view must show the firm of the contract's account and the client made by
        ' NewContract.
        Assert.That({s.QueryValue("select orgName from bankio_Journal where bioID = @p0", b.ID), s.QueryValue("select clName from bankio_Journal where bioID = @p0", b.ID)}, [Is].EqualTo({s.QueryValue("select orgName from shop_Contracts where contID = @p0", c), "ООО Клиент"}))
        ' With an empty second argument the procedure finds the client by INN alone.
        Assert.That(s.QueryValue("exec clientbank_getclient @p0, ''", inn), [Is].EqualTo(New Contract(c).Client))
        ' A second argument that differs from the client's stored '540001001' gives 0, so both
        ' values must match.
        Assert.That(s.QueryValue("exec clientbank_getclient @p0, '999999999'", inn), [Is].EqualTo(0))
    End Sub
    ' A bank correction of an expense: the amount typed, then the account picked (saved at once) stores it still as an expense.
    <Test>
    Public Sub CorrectionsAmountSavedWithThePickedAccountStaysAnExpense()
        Dim rs = CInt(s.QueryValue("select contRS from Contract where contID = @p0", NewContract("Корректировка")))
        ' A negative sum is an expense of 1500.
        Dim b As New BankIO(0) With {.RS = rs, .Summ = -1500, .Type = 0, .BankDate = Today}
        Assert.That(b.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception)
        OnDialog(Of frmBankIOCorrection)(Sub(f)
                                             ' 2000 is typed without a sign; the stored -2000
                                             ' shows the expense sign was kept.
                                             Field(Of NumericUpDown)(f, "numSumm").Value = 2000
                                             PickAccount(f, rs, errors)
                                             f.Close()
                                         End Sub, errors)
        Call New frmBankIOCorrection().Edit(New BankIO(b.ID))
        ' Errors from the queued dialogs, here the firms window, must be none.
        Assert.That(errors, [Is].Empty)
        Assert.That(CDbl(s.QueryValue("select bioSumm from BankIO where bioID = @p0", b.ID)), [Is].EqualTo(-2000.0))
    End Sub
    ' A saved bank receipt edited so that its payment key is another document's is refused as a duplicate.
    <Test>
    Public Sub BankReceiptEditedToAnotherDocumentsKeyIsRefused()
        Dim rs = CInt(s.QueryValue("select contRS from Contract where contID = @p0", NewContract("Дубль")))
        Dim tag = "Дубль " & Now.Ticks
        ' Two receipts alike in number, sum and date, differing only in description; the
        ' description is part of what makes them distinct.
        Dim docs = {tag, tag & "-2"}.Select(Function(d) New BankIO(0) With {.RS = rs, .InNumber = "15", .Summ = 500, .Type = 0, .BankDate = Today, .Description = d}).ToList()
        Assert.That(docs.All(Function(b) b.Save()), [Is].True, s.LastException?.Message)
        ' Starts as Nothing, so the assertion fails if the handler never ran.
        Dim valid As Object = Nothing
        OnDialog(Of frmBankIOCash)(Sub(f)
                                       Field(Of TextBox)(f, "txtDescription").Text = tag
                                       ' SetData is called directly, with the first receipt's
                                       ' description typed over the second's; False means it
                                       ' refused.
                                       valid = f.GetType.GetMethod("SetData", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
                                       f.Close()
                                   End Sub)
        Call New frmBankIOCash().Edit(New BankIO(docs(1).ID))
        Assert.That(valid, [Is].False)
    End Sub
    ' A saved bank receipt whose incoming number is cleared keeps its number when an account is picked (saved at once).
    <Test>
    Public Sub BankReceiptWithItsNumberClearedIsNotSavedByThePickedAccount()
        Dim rs = CInt(s.QueryValue("select contRS from Contract where contID = @p0", NewContract("Взнос")))
        Dim b As New BankIO(0) With {.RS = rs, .InNumber = "16", .Summ = 500, .Type = 0, .BankDate = Today, .Description = "Взнос " & Now.Ticks}
        Assert.That(b.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception)
        OnDialog(Of frmBankIOCash)(Sub(f)
                                       ' Clearing the number before picking an account must keep
                                       ' the pick from saving it.
                                       Field(Of TextBox)(f, "txtInNum").Text = ""
                                       PickAccount(f, rs, errors)
                                       f.Close()
                                   End Sub, errors)
        Call New frmBankIOCash().Edit(New BankIO(b.ID))
        Assert.That(errors, [Is].Empty)
        ' The stored number is still 16.
        Assert.That(s.QueryValue("select bioNumber from BankIO where bioID = @p0", b.ID), [Is].EqualTo("16"))
    End Sub
    ' Бухгалтерский баланс of a contract: a record hidden from the internal and the official balance stays hidden when it is edited and saved.
    <Test>
    Public Sub BalanceRecordHiddenFromBothBalancesStaysHiddenWhenEdited()
        ' State 0 and IsInput 0 are the values that must survive an unchanged edit; uuid() gives
        ' the record its own link.
        Dim id = CInt(s.QueryValue("insert into MoneyIO (pioLink, pioContract, pioSum, pioPayDate, pioIsInput, pioState) values (uuid(), @p0, 700, now(), 0, 0) SELECT @@IDENTITY", NewContract("Баланс")))
        Dim errors As New List(Of Exception)
        ' OK is pressed with nothing changed.
        OnDialog(Of frmContractBalanceCorrect)(Sub(f) Field(Of Button)(f, "btnOK").PerformClick(), errors)
        Assert.That(New frmContractBalanceCorrect().Edit(New MoneyIO(id)), [Is].True, String.Join(" | ", errors.Select(Function(e) e.Message)))
        Assert.That({CInt(s.QueryValue("select pioIsInput from MoneyIO where pioID = @p0", id)), CInt(s.QueryValue("select pioState from MoneyIO where pioID = @p0", id))}, [Is].EqualTo({0, 0}))
    End Sub
    ' The insurance contracts' list shows each contract's term of validity.
    <Test>
    Public Sub InsuranceContractsListShowsTheirValidityTerm()
        Dim c = NewContract("Страхование", 403)
        ' The end date set here must show as the list's validity term.
        s.QueryExecute("update Contract set contEndDate = '2027-03-31' where contID = @p0", c)
        Using f As New frmContractsClientInsurance
            ' LoadItems runs directly, without showing the form.
            f.GetType.GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
            Dim row = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).First(Function(r) CInt(r.Tag) = c)
            Assert.That(row.Cells("itmTill").Value, [Is].EqualTo(#3/31/2027#))
        End Using
    End Sub
    ' A bank payment banked the day before its payment date opens, in each window that keeps the bank date no earlier, with its stored bank date.
    <Test>
    Public Sub PaymentBankedBeforeItsDateOpensWithItsBankDate()
        Dim rs = CInt(s.QueryValue("select contRS from Contract where contID = @p0", NewContract("Банк раньше")))
        ' Type 15 with the bank date one day before the payment date.
        Dim b As New BankIO(0) With {.RS = rs, .InNumber = "16", .Summ = 700, .Type = 15, .Date = Today, .BankDate = Today.AddDays(-1)}
        Assert.That(b.Save(), [Is].True, s.LastException?.Message)
        Dim shown As New List(Of Object)
        ' Each window's bank date is recorded before the window closes.
        Dim keep As Action(Of Form) = Sub(f)
                                          shown.Add(Field(Of DateTimePicker)(f, "calBankDate").Value)
                                          f.Close()
                                      End Sub
        ' Each window's handler is queued right before the Edit that opens it, so each Edit is met
        ' by its own handler.
        OnDialog(Of frmBankIOPaymentFL)(keep) : Call New frmBankIOPaymentFL().Edit(New BankIO(b.ID))
        OnDialog(Of frmBankIOPayment)(keep) : Call New frmBankIOPayment().Edit(New BankIO(b.ID))
        OnDialog(Of frmBankIOVendorReturn)(keep) : Call New frmBankIOVendorReturn().Edit(New BankIO(b.ID))
        ' All three windows must show yesterday.
        Assert.That(shown, [Is].EqualTo({Today.AddDays(-1), Today.AddDays(-1), Today.AddDays(-1)}))
    End Sub
    <Test>
    Public Sub CollectionTakesTheCheckedOperationsForTheCountedSum()
        ' A new type marked real, so both operations count as takings for collection.
        Dim t = CInt(s.QueryValue("insert into CashOutputsType (outtTitle, outtReal) values ('Выручка', 1) SELECT @@IDENTITY"))
        Dim ops = {700.0, 300.0}.Select(Function(x) New CashOutputs With {.Type = t, .Summ = x}).ToList()
        ops.ForEach(Sub(o) Assert.That(o.Save(), [Is].True))
        Dim said = Run(Sub() Click(shop.btnKKMNewIncass), Sub(w)
                                                             For Each r In CType(Field(Of Object)(w, "grdItems").DataRows, IEnumerable)
                                                                 ' Only the two new operations are ticked; all others
                                                                 ' are unticked.
                                                                 r.Cells("itmCheck").Value = ops.Any(Function(o) o.ID = CInt(r.Tag))
                                                             Next
                                                             ' Two 500 notes make 1000, equal to 700 + 300 of the
                                                             ' ticked operations.
                                                             Field(Of NumericUpDown)(w, "num500").Value = 2
                                                             Field(Of TextBox)(w, "txtSafe").Text = "S-1"
                                                             Call_(w, "btnOK_Click")
                                                         End Sub)
        ' Both operations share one collection; max picks its ID.
        Dim inc = s.QueryValue("select max(outIncassation) from CashOutputs where outID in (@p0, @p1)", ops(0).ID, ops(1).ID)
        ' Recorded with sum 1000 and a counted sum of 1000.
        Assert.That(s.QueryValue("select incRealSumm from cash_Incassations where incID = @p0 and incSumm = 1000", inc), [Is].EqualTo(1000.0), said)
        ' Scanning the collection's code opens its acceptance window. One 1000 note is counted,
        ' and OK accepts.
        said = Run(Sub() soldaro.pos.GlobalBarcode.OnBarcodeEmulation("DE:CI:" & CStr(inc)), Sub(w)
                                                                                     Field(Of NumericUpDown)(w, "num1000").Value = 1
                                                                                     Call_(w, "btnOK_Click")
                                                                                 End Sub)
        ' Both operations get an apply mark once the collection is accepted.
        Assert.That(s.QueryValue("select count(*) from CashOutputs where outIncassation = @p0 and outApply is not null", inc), [Is].EqualTo(2), said)
    End Sub
    ' Отменить инкассацию in the collections journal frees its operations for the next collection.
    <Test>
    Public Sub CancelledCollectionFreesItsOperations()
        Dim op As New CashOutputs With {.Type = 45, .KKM = 0, .Summ = 400}, inc As New CashIncassation(0) With {.SafeID = "SP1"}
        Assert.That(op.Save() AndAlso inc.Save(), [Is].True)
        ' Linked by SQL, so the operation looks already collected when the journal loads.
        s.QueryExecute("update CashOutputs set outIncassation = @p0 where outID = @p1", inc.ID, op.ID)
        Dim f As New frmKKMIncash
        f.Show()
        Try
            Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdItems")
            g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = inc.ID))
            ' Run answers the cancellation's confirmation with Yes.
            Run(Sub() Call_(f, "btnReturn_Click"))
        Finally
            f.Dispose()
        End Try
        ' A null link means the operation is free for the next collection.
        Assert.That(s.QueryValue("select outIncassation from CashOutputs where outID = @p0", op.ID), [Is].EqualTo(DBNull.Value))
    End Sub
    ' Вернуть in the cash journal takes a posted ПКО's payment off with its mark, so posting it again books it once.
    <Test>
    Public Sub ReturnedReceiptOrderPostsItsPaymentOnceAgain()
        Dim pko As New CashOutputs With {.Type = 45, .KKM = 0, .Summ = 2500}
        pko.SetEx("pkocont", NewContract("Покупатель ПКО"))
        ' CashExTypes is read first so the types are loaded before Accept, which books the
        ' receipt.
        Assert.That(CashEx.CashExTypes.Count > 0 AndAlso pko.Accept(), [Is].True)
        Dim f As New frmCashOutputs
        f.Show()
        Try
            ' The filter box is cleared before the grid is searched for the posted receipt.
            Field(Of CheckBox)(f, "chkUnApllyed").Checked = False
            Dim g = Field(Of Xceed.Grid.GridControl)(f, "grdItems")
            g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = pko.ID))
            ' The unaccept handler asks for confirmation, and Run answers Yes.
            Run(Sub() Call_(f, "btnUnAccept_Click"))
        Finally
            f.Dispose()
        End Try
        Assert.That(pko.Accept(), [Is].True)
        ' Posting again books 2500, not 5000, so the earlier movement was removed.
        Assert.That(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0", pko.GUID.ToString), [Is].EqualTo(2500.0))
    End Sub
    ' Убрать отметку о принятии in the documents journal records "Пометка аннулирована" as the document's check result.
    <Test>
    Public Sub RevokedAcceptanceRecordsItsNoteAsTheCheckResult()
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddNumber, oddAccepted) values (1, 8, now()) SELECT @@IDENTITY"))
        ' RowData is a non-public nested type, made through reflection.
        Dim f As New frmOrderDocuments, rd = Activator.CreateInstance(GetType(frmOrderDocuments).GetNestedType("RowData", Reflection.BindingFlags.NonPublic))
        ' Late-bound assignment of the document ID to the row object.
        rd.id = d
        ' The context menu's Tag holds the row the handler acts on.
        Field(Of ContextMenuStrip)(f, "ctxItem").Tag = rd
        Try
            Run(Sub() Call_(f, "btnUnAccept_Click"))
        Finally
            f.Dispose()
        End Try
        Assert.That(s.QueryValue("select oddAcceptResult from OrderDocuments where oddID = @p0", d), [Is].EqualTo("Пометка аннулирована"))
    End Sub
    <Test>
    Public Sub CashJournalsSpecialNodeListsAnAdvanceThatOpensInThePayrollsEditor()
        ' Type 52 shows under the special node of the journal's tree.
        Dim advance As New CashOutputs With {.Type = 52, .Summ = 1000}
        Assert.That(advance.Save(), [Is].True, s.LastException?.Message)
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, f As New frmCashOutputs
        f.Show()
        Try
            Dim n = CType(f.GetType.GetProperty("treeTypes", bf).GetValue(f), TreeView).Nodes.Cast(Of TreeNode).Single(Function(x) x.Text = "Специальные")
            ' FilterBy is given a left click two pixels inside the node's bounds, so its hit test
            ' lands on that node.
            f.GetType.GetMethod("FilterBy", bf).Invoke(f, {Nothing, New MouseEventArgs(MouseButtons.Left, 1, n.Bounds.X + 2, n.Bounds.Y + 2, 0)})
            Dim row = CType(f.GetType.GetProperty("grdItems", bf).GetValue(f), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = advance.ID)
            ' Opening the advance routes to the payroll editor, which reports no matching
            ' correction; the box text is in the result.
            Assert.That(Run(Sub() f.GetType.GetMethod("Editme", bf).Invoke(f, {row.Cells("itmID"), EventArgs.Empty})), Does.Contain("Не найдена корректировка заработной платы"))
        Finally
            f.Dispose()
        End Try
    End Sub
    <Test>
    Public Sub ContractDetailsOpenWithTheEarlierBalanceAndTheJournalCountsDaysSinceTheLastMovements()
        Dim c = NewContract("Поставка", 30)
        ' +5000 forty days ago and -3000 twenty-five days ago, both already paid.
        s.QueryValue("insert into MoneyIO (pioContract, pioSum, pioDate, pioPayDate, pioState) values (@p0, 5000, @p1, @p1, 1), (@p0, -3000, @p2, @p2, 1)", c, Today.AddDays(-40), Today.AddDays(-25))
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, d As New frmContractDetails, j As New frmContracts
        Try
            d.ShowMovings(New Contract(c))
            ' From thirty days ago, the opening balance is 5000 and the later movement leaves 5000
            ' - 3000 = 2000.
            CType(d.GetType.GetProperty("calBegin", bf).GetValue(d), DateTimePicker).Value = Today.AddDays(-30)
            Dim rows = CType(d.GetType.GetProperty("grdItems", bf).GetValue(d), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow)
            Assert.That(rows.Select(Function(r) $"{r.Cells("itmDescription").Value} {r.Cells("itmBalance").Value}"), [Is].EqualTo({"Сальдо на начало периода 5000", " 2000"}))
            j.Show()
            ' The journal is limited to this contract before loading.
            j.SetCondition("contID = " & c)
            j.GetType.GetMethod("LoadContracts", bf).Invoke(j, Nothing)
            Dim row = CType(j.GetType.GetProperty("grdItems", bf).GetValue(j), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single()
            ' Days since the last money in (40) and out (25).
            Assert.That({row.Cells("itmPlus").Value, row.Cells("itmMinus").Value}, [Is].EqualTo({40, 25}))
        Finally
            d.Dispose() : j.Dispose()
        End Try
    End Sub
    <Test>
    Public Sub ClientBankStatementBecomesBankDocuments()
        Dim rs = CStr(s.QueryValue("select rsNumber from OrganisationRS where rsID = (select contRS from Contract where contID = @p0)", NewContract("Выписка")))
        Dim pay = "Оплата " & Now.Ticks, file = Path.Combine(Path.GetTempPath(), "kl_to_1c_" & Now.Ticks & ".txt")
        ' Two documents: an incoming payment of 1500.50 to the account and an outgoing 700 from it
        ' to a vendor. Both purposes start with pay.
        IO.File.WriteAllLines(file, {"РасчСчет=" & rs, "СекцияДокумент=Платежное поручение", "Номер=12", "Дата=01.02.2026", "ДатаПоступило=02.02.2026", "Сумма=1500.50",
                                     "Плательщик=ООО Клиент", "ПлательщикИНН=7700000002", "ПолучательСчет=" & rs, "НазначениеПлатежа=" & pay, "КонецДокумента",
                                     "СекцияДокумент=Платежное поручение", "Номер=13", "Дата=03.02.2026", "ДатаСписано=03.02.2026", "Сумма=700", "Плательщик=ООО Фирма", "ПлательщикРасчСчет=" & rs,
                                     "ПолучательСчет=40702810500000000003", "Получатель=ООО Поставщик", "ПолучательИНН=7700000003", "НазначениеПлатежа=" & pay & " поставщику", "КонецДокумента"})
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, cb As New ClientBankUniversal, f As New frmBankInvoice
        f.Show()
        ' AnalyseFile is non-public and reads the file as UTF-8; its result fills the invoice
        ' window.
        f.LoadImportResult(CType(cb.GetType.GetMethod("AnalyseFile", bf).Invoke(cb, {file, Text.Encoding.UTF8}), ClientBank.ImportResult))
        ' The journal that opens afterwards reads a right per firm, which firms made after logon lack.
        Dim rd As New soldaro.pos.RightsDefinitions("s15"), g = rd.AddGroup("s15_orgs", ""), r = s.QueryReader("select orgID from Organisations")
        ' Every firm gets a right named by its ID, with value "False".
        While r.Read() : g.AddRight("orgacc_" & CStr(r("orgID")), "", "False") : End While
        r.Close()
        soldaro.pos.Rights.MergeRights(rd)
        ' The drop-down handler is given the item that creates documents without acceptance.
        Dim said = Run(Sub() f.GetType.GetMethod("btnCreateItems_DropDownItemClicked", bf).Invoke(f, {Nothing, New ToolStripItemClickedEventArgs(Field(Of ToolStripItem)(f, "btnWithoutAccept"))}))
        ' The incoming payment becomes a bank document of 1500.5.
        Assert.That(s.QueryValue("select bioSumm from BankIO where bioDescription = @p0", pay), [Is].EqualTo(1500.5), said)
        ' With no type recognised, the incoming payment is the client's payment and the outgoing one the payment to a vendor.
        Assert.That(s.QueryValue("select group_concat(bioType order by bioID) from BankIO where bioDescription like concat(@p0, '%')", pay), [Is].EqualTo("0,30"))
        ' Journal windows opened by the creation are disposed so they do not outlive the test.
        For Each w In soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmBankIOJournal).ToList() : w.Dispose() : Next
    End Sub
    <Test>
    Public Sub ExpandedClientListsItsContractWithItsConsignee()
        Dim c = NewContract("С получателем"), bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, f As New frmClientsBalances
        Dim getter = s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('ООО Получатель', 1, now()) SELECT @@IDENTITY")
        ' The consignee is a second client set on the contract.
        s.QueryExecute("update Contract set contGetter = @p1 where contID = @p0", c, getter)
        ' The client's row as the list adds it, not shown: the list's load reads every client.
        Try
            ' A row is added by hand with the client in Tag; EndEdit commits it.
            Dim row = CType(f.GetType.GetProperty("grdItems", bf).GetValue(f), Xceed.Grid.GridControl).DataRows.AddNew()
            row.Tag = s.QueryValue("select contClient from Contract where contID = @p0", c) : row.EndEdit()
            Dim d = row.DetailGrids(0)
            ' Collapsing then expanding loads the detail rows afresh.
            d.Collapse() : d.Expand()
            ' The contract row names the consignee client.
            Assert.That(d.DataRows.Cast(Of Xceed.Grid.DataRow).Single().Cells("contGetter").Value, [Is].EqualTo("ООО Получатель"))
        Finally
            f.Dispose()
        End Try
    End Sub
    <Test>
    Public Sub GiftCardSoldInASaleIsRedeemedAsTheDiscountOfTheNext()
        Kkm()
        Dim card = CInt(s.QueryValue("insert into GoodPresentCards (gpcSalePrice) values (1000) SELECT @@IDENTITY")), c = NewContract("Розница")
        ' Builds a new good of the given type and price and adds one line to the order. Type 34
        ' lines carry the card's ID, which makes them a gift-card sale.
        Dim line = Function(o As Order, type As Integer, price As Double)
                       Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Товар', @p1, @p2) SELECT @@IDENTITY", "P-" & Now.Ticks, price, type)))
                       Dim e As New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 1, .Price = price, .SalePrice = price, .DiscountedPrice = price, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g}
                       If type = 34 Then e.SetEx("present_card_id", card)
                       Return o.AddItem(e)
                   End Function
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = c}, buy As New Order(0, Nothing) With {.Devision = 1, .Contract = c}
        ' The sale holds the 1000 card, and the second order holds a 2000 good to be discounted.
        Assert.That(line(sale, 34, 1000) AndAlso line(buy, 0, 2000), [Is].True)
        Assert.That(sale.GetDefinition.CompleteDocument(sale, False).Exceptions, [Is].Empty)
        ' Completing the sale records it as the order that sold the card.
        Assert.That(s.QueryValue("select gpcSaledOrder from GoodPresentCards where gpcID = @p0", card), [Is].EqualTo(sale.ID))
        Dim d As OrderDiscounts = Nothing
        ' The primary window is shown and its messages pumped before the discount window opens.
        soldaro.pos.Program.PrimaryWindow.Show() : Application.DoEvents()
        ' Discount type "12" opens a window. The card code is scanned, then OK; d stays Nothing if
        ' no discount is made.
        Dim said = Run(Sub() d = DiscountType.Types("12").CreateDiscount(buy), Sub(w)
                                                                                 soldaro.pos.GlobalBarcode.OnBarcodeEmulation("PRC" & card)
                                                                                 Call_(w, "btnOK_Click")
                                                                             End Sub)
        Assert.That(d, [Is].Not.Null, said)
        buy.AddDiscount(d)
        said = Run(Sub() Assert.That(buy.GetDefinition.CompleteDocument(buy, False).Exceptions, [Is].Empty))
        ' The second order books -1000 for the card and is recorded as the order that redeemed it.
        Assert.That({s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0", buy.GUID.ToString), s.QueryValue("select gpcReturnedOrder from GoodPresentCards where gpcID = @p0", card)}, [Is].EqualTo({-1000.0, buy.ID}), said)
    End Sub
    <Test>
    Public Sub BonusAccountPaysOutByRKOOnlyWhileItsMainContractIsNotOverdue()
        Dim bonus = NewContract("Бонусный счет", 503), main = NewContract("Кредит")
        ' The credit programme names bonus as its bonus contract, tying payouts to main's state.
        s.QueryExecute("insert into CreditPrograms (crpContract, crpTitle, crpEx) values (@p0, 'Кредит', @p1)", main, $"<data><bonusmode>1</bonusmode><bonuscontract>{bonus}</bonuscontract></data>")
        ' Bonus holds 1000; main owes 500 from three days ago, so it is overdue.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate, pioPayDate, pioState) values (@p0, 1000, now(), now(), 1), (@p1, -500, @p2, @p2, 1)", bonus, main, Today.AddDays(-3))
        Dim rko As Action(Of Form) = Sub(w)
                                         ' The contract is set in the window's non-public field.
                                         w.GetType.GetField("c_contract", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(w, bonus)
                                         Field(Of NumericUpDown)(w, "numSumm").Value = 300
                                         Call_(w, "btnOK_Click")
                                         ' Closed here only if OK left it open.
                                         If w.Visible Then w.Close()
                                     End Sub
        Dim said = Run(Sub() Call New CashExRKO().Edit(Nothing), rko)
        ' The refusal names main and its 500 debt.
        Assert.That(said, Does.Contain($"№{main} - 500"))
        ' Paying 500 clears main's debt.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioDate, pioPayDate, pioState) values (@p0, 500, now(), now(), 1)", main)
        said = Run(Sub() Call New CashExRKO().Edit(Nothing), rko)
        ' The payout now goes through: 1000 - 300 = 700.
        Assert.That(s.QueryValue("select sum(pioSum) from MoneyIO where pioContract = @p0", bonus), [Is].EqualTo(700.0), said)
    End Sub
    <Test>
    Public Sub M15InvoiceOpensForPrintingWithTheContractsContactAsItsReceiver()
        Dim c = NewContract("Поставка")
        ' Two contacts of type 3, one without an email.
        s.QueryExecute("insert into ContractContacts (cctContract, cctFIO, cctDolgn, cctEmail, cctType) values (@p0, 'Петров Пётр Петрович', 'бухгалтер', 'buh@client.ru', 3), (@p0, 'Без почты', '', '', 3)", c)
        Dim d = CInt(s.QueryValue("insert into OrderDocuments (oddType, oddDevision, oddNumber, oddDate, oddContract) values (23, 1, 15, now(), @p0) SELECT @@IDENTITY", c))
        Dim m15 = soldaro.shop.Program.DocumentTypes.Cast(Of DocumentType).Single(Function(t) t.ID = 23)
        ' The M15 settings window is confirmed as shown.
        OnDialog(Of frmDocumentTypeM15)(Sub(w) w.AcceptButton.PerformClick())
        m15.Show(New OrderDocument(d))
        Using r = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of soldaro.services.Reporting.frmReport).Last()
            ' The report file comes first, then only the contact with an email, its name cut to
            ' initials.
            Assert.That(r.Receivers.Select(Function(x) $"{x.Name} <{x.Address}>").Prepend(r.ReportFile), [Is].EqualTo({".\reports\repDocumentM15.rpt", "Петров П.П. <buh@client.ru>"}))
        End Using
    End Sub
    <Test>
    Public Sub SaleOnADeferredRetailContractAsksBeforeItsDebtPassesTheLimit()
        Dim c = NewContract("Отсрочка", 3)
        ' Limit 1000 with a 900 debt already; the 500 sale would take it to 1400.
        s.QueryExecute("update Contract set contPayDolgLimit = 1000 where contID = @p0", c)
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioState) values (@p0, -900, 1)", c)
        Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Товар', 500, 0) SELECT @@IDENTITY", "D-" & Now.Ticks)))
        ' Stock of 5, so only the limit can stop the sale.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, 1)", g.Code)
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = c}
        Assert.That(sale.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 1, .Price = 500, .SalePrice = 500, .DiscountedPrice = 500, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g}), [Is].True)
        ' Run keeps the warning text, which must mention the shipping limit.
        Assert.That(Run(Sub() sale.GetDefinition.CompleteDocument(sale, False)), Does.Contain("превысит лимит отгрузки"))
    End Sub
    ' A sale posted on a workstation with a register and a document printer: the register fiscalises it, and the printer prints its cheque from the register record, whose cashier is the logged-on login.
    <Test>
    Public Sub SalePostedWithADocumentPrinterPrintsItsChequeWithTheCashier()
        Kkm()
        ' A printer endpoint for the workstation, cleared again before the assertions.
        DevisionServices.CurrentDevice.Printer = $"127.0.0.1:{Port}/printer1"
        Dim g As New GoodData(CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Фильтр', 480, 0) SELECT @@IDENTITY", "K-" & Now.Ticks)))
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, 1)", g.Code)
        Dim sale As New Order(0, Nothing) With {.Devision = 1, .Contract = NewContract("Розница")}
        Assert.That(sale.AddItem(New OrderEntry(0) With {.Devision = 1, .Code = g.Code, .Name = g.Name, .Count = 1, .Price = 480, .SalePrice = 480, .DiscountedPrice = 480, .PayCoeficent = 1, .Visible = True, .PrintVisible = True, .GoodData = g}), [Is].True)
        Dim errors As IEnumerable(Of String) = Nothing
        ' Completion errors are collected as messages; said holds the boxes shown.
        Dim said = Run(Sub() errors = sale.GetDefinition.CompleteDocument(sale, False).Exceptions.Select(Function(e) e.Message))
        DevisionServices.CurrentDevice.Printer = ""
        Assert.That(errors, [Is].Empty, said)
        ' The register record, linked by the sale's GUID, names the logged-on user as cashier.
        Assert.That(s.QueryValue("select cshUser from CashRecords where cshLink = @p0", sale.GUID.ToString), [Is].EqualTo("admin"))
        ' The server writes printed pages as printer1-* files in dir.
        Assert.That(Directory.GetFiles(dir, "printer1-*"), [Is].Not.Empty)
    End Sub
    ' Эквайринг → Добавить (type Cards): the contract saved lists among the acquiring contracts, from which a division or workstation picks one.
    <Test>
    Public Sub NewAcquiringContractListsAmongTheAcquiringContracts()
        ' Account taken from a new contract, so the acquiring contract has a firm.
        Dim c As New Contract(0, Nothing) With {.Type = Contract.Types.Cards, .Title = "Эквайринг " & Now.Ticks, .RS = New Contract(NewContract("Банк")).RS}
        Assert.That(c.Save(Nothing), [Is].True, s.LastException?.Message)
        Dim f As New frmEquaringContracts
        f.GetType.GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' Rows carry the Contract in Tag.
        Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, Contract).ID), Does.Contain(c.ID))
        f.Dispose()
    End Sub
    ' Сверка с банком: a card payment of the firm's division in the register's period lists once, with the sale it paid, after a second Обзор too.
    <Test>
    Public Sub AcquiringReconciliationNamesTheSaleACardPaymentPaid()
        Dim eq = NewContract("Эквайринг", 5), bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdEquaring) values ('Терминал', 1, @p0) SELECT @@IDENTITY", eq))
        Dim sale As New Order(0, Nothing) With {.Devision = dev}
        Assert.That(sale.Save(), [Is].True)
        ' A record linked to the sale's GUID on the terminal's division, on the bank operation's
        ' day.
        Dim acq = CInt(s.QueryValue("insert into AcquiringRecords (acqLink, acqDate, acqDevision, acqType, acqAmount, acqComission, acqCard, acqAccepted, acqEx) values (@p0, '2026-03-02 10:00', @p1, 'VISA', 1500, 2, '4276********1234', 1, " &
                                    "'<data><TermNum>1</TermNum><MerchNum>2</MerchNum><AuthCode>123456</AuthCode><RRN>7</RRN><IsPIN>0</IsPIN></data>') SELECT @@IDENTITY", sale.GUID.ToString, dev))
        Dim f As New frmAcquaringCompare
        ' One bank operation on that day is placed into the form's non-public items.
        f.GetType.GetField("items", bf).SetValue(f, New List(Of frmAcquaringCompare.BankOperation) From {New frmAcquaringCompare.BankOperation With {.Date = #3/2/2026#}})
        Dim orgs = Field(Of ComboBox)(f, "cmbOrganisation")
        orgs.SelectedIndex = orgs.Items.Add(New Organisation(CInt(s.QueryValue("select rsOrg from Contract join OrganisationRS on rsID = contRS where contID = @p0", eq))))
        ' Loaded twice; Single below throws if the second load duplicated the row.
        For i = 1 To 2 : f.GetType.GetMethod("LoadItems", bf).Invoke(f, Nothing) : Next
        Dim row = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Cells("itmRec").Value) = acq)
        ' The document column names the sale by its ID.
        Assert.That(row.Cells("itmDoc").Value, [Is].EqualTo("Реализация №" & sale.ID))
        f.Dispose()
    End Sub
    ' A card payment whose terminal slip holds "&": Слип shows the text the terminal gave, once saved and read back.
    <Test>
    Public Sub AcquiringSlipWithAnAmpersandReadsBackAsTheTerminalGaveIt()
        Dim a As New AcquiringRecords(0) With {.Link = Guid.NewGuid, .Processed = Now, .Type = "VISA", .Amount = 1500, .Card = "4276********1234"}
        ' The slip text carries an ampersand and quotes, which must survive the extra data's save
        ' and load.
        a.SetEx("Cheque", "ООО ""Рога & Копыта"" ОПЛАТА 1500.00")
        Assert.That(a.Save(), [Is].True, s.LastException?.Message)
        Assert.That(New AcquiringRecords(a.ID).GetEx("Cheque"), [Is].EqualTo("ООО ""Рога & Копыта"" ОПЛАТА 1500.00"))
    End Sub
    ' Выписка → Загрузить: acquiring recognises its terminal's payment though another acquiring contract names no terminals.
    <Test>
    Public Sub AcquiringPaymentIsRecognisedBesideAnAcquiringContractWithoutTerminals()
        Dim bare = NewContract("Эквайринг", 5), eq = NewContract("Эквайринг", 5)
        Dim inn = (Now.Ticks Mod 10000000000L).ToString("0000000000")
        ' Terminals are listed separated by semicolons; eq's one is built from its ID.
        s.QueryExecute("update Contract set contEx = @p1 where contID = @p0", eq, $"<data><terminals>T{eq}Z;</terminals></data>")
        s.QueryExecute("update Clients set clINN = @p1 where clID = (select contClient from Contract where contID = @p0)", eq, inn)
        Dim t = FinanceDocumentsModule.FinanceDocumentsTypes.Cast(Of FinanceDocumentType).First(Function(x) x.GetType() Is GetType(FinanceDocumentEquaring))
        ' Detectors are prepared before Detect, from the contracts as they now are.
        t.PrepareDetectors()
        ' The purpose names eq's terminal, and the INN is eq's client's.
        Dim it As New frmBankInvoice.RecogniseItem With {.BankItem = New ClientBank.BankItem With {.PayerINN = inn, .PaySumm = 1000, .PayDescription = $"Возмещение по операциям оплаты картами, терминал T{eq}Z"}}
        Assert.That(t.Detect(it), [Is].True)
        Assert.That(it.AssignedContract.Contract.ID, [Is].EqualTo(eq))
    End Sub
    ' Кредитные договоры: a saved credit contract lists with its bank, read as a client from the row.
    <Test>
    Public Sub CreditContractListsWithItsBank()
        Dim c = NewContract("Кредит " & Now.Ticks, 7)
        Dim f As New frmCreditContracts
        f.GetType.GetMethod("LoadContracts", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' Rows are found by the ID cell.
        Dim row = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Cells("itmID").Value) = c)
        ' The bank column shows the contract's client as made by NewContract.
        Assert.That(row.Cells("itmBank").Value, [Is].EqualTo("ООО Клиент"))
        f.Dispose()
    End Sub
    ' A credit sale (type 7) of an earlier day, completed in a division other than this workstation's, books the bank's agent fee
    ' on the sale's own date and names its down payment's cash desk after the sale's division.
    <Test>
    Public Sub CreditSaleBooksItsAgentFeeOnItsDateAndNamesTheCashDeskOfItsDivision()
        Dim bank = NewContract("Банк", 7), desk = NewContract("Касса кредита")
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse, otdSaleContract) values ('Кредитный отдел', 1, @p0) SELECT @@IDENTITY", desk))
        ' Commission 3 with a 500 bonus paid on bank.
        Dim cp As New CreditPrograms(0) With {.Contract = bank, .Title = "Программа", .Comission = 3}
        cp.SetEx("bonusmode", "1") : cp.SetEx("bonusvalue", "500") : cp.SetEx("bonuscontract", CStr(bank))
        Assert.That(cp.Save(), [Is].True, s.LastException?.Message)
        ' Dated three days ago, in a division other than the workstation's.
        Dim o As New Order(0, Nothing) With {.Devision = dev, .Contract = bank, .Date = Today.AddDays(-3)}
        o.SetEx("creditprogram", CStr(cp.ID)) : o.SetEx("creditPV", "2000") : o.SetEx("creditKD", "КД-7")
        Assert.That(o.Save(Nothing), [Is].True, s.LastException?.Message)
        ' The division is added to Devisions for the event and removed after, even on failure.
        Devisions(dev) = New Devision(dev)
        Try
            Dim e As New GlobalEvents.OrderCompleteAcceptEventArgs With {.order = o, .contract = New Contract(bank, Nothing)}
            ' The event collects SQL statements into e.sqls, which run here in one collection.
            GlobalEvents.OnOrderCompleteAccept(e)
            Assert.That(s.ExecuteCollection(e.sqls), [Is].True, s.LastException?.Message)
        Finally
            Devisions.Remove(dev)
        End Try
        ' The agent fee is dated on the sale's date, three days ago.
        Assert.That(s.QueryValue("select cast(pioDate as date) from MoneyIO where pioLink = @p0 and pioDescription like 'Агентское%'", o.GUID.ToString), [Is].EqualTo(Today.AddDays(-3)))
        ' The down payment's text ends with the desk contract's number and the division name.
        Assert.That(CStr(s.QueryValue("select pioDescription from MoneyIO where pioLink = @p0 and pioDescription like 'Кредит.%'", o.GUID.ToString)), Does.EndWith($"в кассу №{desk} (Кредитный отдел)"))
    End Sub


    ' Банк → настройка типа документа → Ключевые слова: a line typed with a closing ";" ("аренда;") does not pick a bank payment
    ' whose purpose holds none of its words.
    <Test>
    Public Sub KeywordLineEndingWithASemicolonDoesNotPickAnUnrelatedPayment()
        Dim settings As New Xml.XmlDocument
        ' One keyword line ending in ";", case-insensitive.
        settings.LoadXml("<data><keywords><item case=""False"">аренда;</item></keywords></data>")
        ' No word of the line occurs in the purpose, so the check returns 0.
        Assert.That(ctrlKeywords.CheckKeywords("Оплата по счёту 15 за масло", 2, settings), [Is].EqualTo(0))
    End Sub
End Class
