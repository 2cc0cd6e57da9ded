Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports soldaro.personal
Imports soldaro.services

' 005's jobs through its own classes, logged in as the seeded administrator the way the POS does it
' (module rights registered, role set, AuthoriseApplication), against the database stand-in; the payroll
' engine is stubs/PayrollServer (tests/app.config: PayrollServer = http://127.0.0.1:19340/).
<TestFixture>
Public Class PersonalTests
    ''' <summary>
    ''' The session belongs to the POS program, so if it already exists, this fixture uses it
    ''' instead of logging in again.
    ''' </summary>
    Private Shared ReadOnly Property S As Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property

    ' The connector joins its period-close check when it is made (the POS makes it once at start) and its
    ' logon handler on connecting, the advance type its payout handlers; the handlers that were there
    ' before are put back afterwards.
    Private Const F = BindingFlags.Static Or BindingFlags.NonPublic
    ''' <summary>
    ''' The private shared delegates behind four events. Their values, Nothing when no handler is
    ''' attached, are read in LogIn and written back in PutBackHandlers. Handlers joined during
    ''' these tests therefore do not stay for other fixtures.
    ''' </summary>
    Private ReadOnly events As FieldInfo() = {GetType(soldaro.pos.FinancePeriodEvents).GetField("FinancePeriodBeforeCloseEvent", F),
        GetType(soldaro.shop.FinanceZPFixed).GetField("FinanceFixedOutputEvent", F), GetType(soldaro.shop.FinanceZPFixed).GetField("FinanceFixedReturnEvent", F),
        GetType(soldaro.pos.GlobalAutentification).GetField("UserInEvent", F)}
    Private handlers As Object()
    ' The periods made here lie in other years: they go again, so that the next year's periods follow the current ones.
    Private ReadOnly periods As New List(Of Integer)

    <OneTimeSetUp>
    Public Sub LogIn()
        ' Formatting and parsing in the forms under test follow ru-RU, whatever the culture of the
        ' machine.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        ' Read before the connector is made in the next line, so the saved delegates are the ones
        ' from before it joined.
        handlers = events.Select(Function(e) e.GetValue(Nothing)).ToArray
        soldaro.pos.Rights.RegisterModule(New connector)
        If S IsNot Nothing Then Return
        Dim ses As New Session With {.ApplicationEx = "tests"}
        Assert.That(ses.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True)
        soldaro.pos.GlobalAutentification.SetRole(ses)
        ' AuthoriseApplication is private and is reached through reflection, completing the login
        ' the way the POS does it.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {ses})
        ' The value is discarded. The property is only evaluated once after login.
        Dim unused = soldaro.shop.DevisionServices.CurrentDevice
    End Sub

    <OneTimeTearDown>
    Public Sub PutBackHandlers()
        For i = 0 To events.Length - 1 : events(i).SetValue(Nothing, handlers(i)) : Next
        ' Deletes the periods this fixture made in other years, so those years hold no extra
        ' periods.
        For Each id In periods : S.QueryExecute("delete from [dbo].[FinancePeriod] where perID = @p0", id) : Next
    End Sub

    ' A fixed accrual of 1500 to employee 1 in the period, not yet paid.
    Private Function FixedAccrual(per As soldaro.pos.FinancePeriod) As soldaro.shop.FinanceZPFixed
        ' The row is saved through the class. The 1500 entry is then inserted by SQL, with no
        ' payment attached.
        Dim fix As New soldaro.shop.FinanceZPFixed(per.ID, 1) With {.Manager = 1, .Devision = 1, .Period = per.ID}
        Assert.That(fix.Save(), [Is].True, S.LastException?.Message)
        S.QueryExecute("insert into [dbo].[FinanceZPFixedEntry] ([zpfFix], [zpfSumIn]) values (@p0, 1500)", fix.ID)
        Return fix
    End Function

    Private Function Period() As soldaro.pos.FinancePeriod
        ' Next(1, 900) returns 1 to 899, so the year lies between 2001 and 2899. May is always
        ' used, and the period is made locked.
        Dim y = 2000 + New Random().Next(1, 900)
        ' select @@IDENTITY in the same batch returns the ID of the period just inserted.
        Dim id = S.QueryValue("insert into [dbo].[FinancePeriod] (perYear, perMonth, perBegin, perEnd, perLocked) values (@p0, 5, @p1, @p2, 1) select @@IDENTITY", y, New Date(y, 5, 1), New Date(y, 5, 31))
        periods.Add(CInt(id))
        Return New soldaro.pos.FinancePeriod(CInt(id))
    End Function

    <Test>
    Public Sub VacancyAndCandidateAreSavedAndListed()
        Dim v As New PersonalVacancy(0) With {.Title = "Кладовщик", .ZPFrom = 30000, .Mode = 1}
        Assert.That(v.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim p As New PersonalPretendent(0) With {.Vacancy = v.ID, .Name = "Петров", .RateProf = 7}
        Assert.That(p.Save(Nothing), [Is].True, S.LastException?.Message)
        Assert.That(New PersonalVacancy(v.ID).Mode, [Is].EqualTo(1))
        ' personal_vacancy is expected to show the manager name of the logged-in administrator for
        ' the new vacancy.
        Assert.That(S.QueryValue("select count(*) from dbo.personal_vacancy where vacID = @p0 and mngName = 'Администратор'", v.ID), [Is].EqualTo(1))
        Assert.That(New PersonalPretendent(p.ID).RateProf, [Is].EqualTo(7))
    End Sub

    <Test>
    Public Sub VacancyJournalFindsAVacancyByItsTitle()
        ' A random title, so the search must find exactly one row.
        Dim v As New PersonalVacancy(0) With {.Title = "Автоэлектрик " & New Random().Next(1000000)}
        Assert.That(v.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim f As New frmVacansies
        f.Show()
        Try
            ' Member reads the form's private control properties through reflection.
            Member(f, "txtSearch").Text = v.Title
            Member(f, "btnSearch").PerformClick()
            Assert.That(CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Count, [Is].EqualTo(1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub VacancyDeletedFromTheJournalTakesItsCandidates()
        Dim v As New PersonalVacancy(0) With {.Title = "Маляр"}
        Assert.That(v.Save(Nothing), [Is].True, S.LastException?.Message)
        Assert.That(New PersonalPretendent(0) With {.Vacancy = v.ID, .Name = "Котов"}.Save(Nothing), [Is].True, S.LastException?.Message)
        ' frmVacansies.btnDelete_Click's statement.
        S.Execute("delete from [dbo].[PersonalVacancy] where vacID in (" & v.ID & ")", False, Nothing)
        ' Deleting the vacancy is expected to take its candidates with it, leaving none that point
        ' to its ID.
        Assert.That(S.QueryValue("select count(*) from [dbo].[PersonalPretendent] where [preVacancy] = @p0", v.ID), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub NewCandidateOpensWithoutABirthDate()
        Dim v As New PersonalVacancy(0) With {.Title = "Мойщик"}
        Assert.That(v.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim shown As Boolean = True
        ' The dialog handler has to be registered before Edit shows the form modally. shown starts
        ' at True, so the assertion fails if the handler never ran.
        OnDialog(Of frmPretendent)(Sub(f)
                                       shown = Field(Of DateTimePicker)(f, "dtBirth").Checked
                                       Field(Of TextBox)(f, "txtName").Text = "Сидоров"
                                       Field(Of Button)(f, "btnOK").PerformClick()
                                   End Sub)
        Assert.That(New frmPretendent().Edit(New PersonalPretendent(0) With {.Vacancy = v.ID}), [Is].True, S.LastException?.Message)
        Assert.That(shown, [Is].False)
    End Sub

    <Test>
    Public Sub AttendanceMarkAndDeviceAreSaved()
        ' The device ID is set explicitly rather than generated, so a random one avoids clashing
        ' with earlier runs.
        Dim d As New TabelDevice(0) With {.ID = New Random().Next(1000, 1000000), .Title = "Вход"}
        Assert.That(d.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim m As New TabelAttendant(0) With {.Manager = 1, .DeviceID = d.ID, .Date = Today.AddDays(-3), .DateIn = Today.AddDays(-3).AddHours(9)}
        Assert.That(m.Save(Nothing), [Is].True, S.LastException?.Message)
        Assert.That(New TabelAttendant(m.ID).DeviceID, [Is].EqualTo(d.ID))
        Assert.That(New TabelDevice(d.ID).Title, [Is].EqualTo("Вход"))
    End Sub

    <Test>
    Public Sub TimeSheetOpensTheDayOfAnEmployeeTakenOnAfterTheStaffWasRead()
        ' The staff list is read before the new employee exists. The time sheet must still show
        ' his row.
        Dim unused = soldaro.pos.ManagersService.Managers
        ' @p0 fills the login, the short name and the full name with the same random value.
        Dim man = CInt(S.QueryValue("insert into [dbo].[Managers] ([mngUID], [mngName], [mngFullName], [mngOtdel], [mngIsWorker]) values (@p0, @p0, @p0, 1, 1) select @@IDENTITY", "tab" & New Random().Next(1000000)))
        Assert.That(New TabelAttendant(0) With {.Manager = man, .Date = Today, .DateIn = Today.AddHours(9)}.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim sheet As New frmTabel, marks = -1, errors As New List(Of Exception)
        Assert.That(sheet.ShowTabel(), [Is].True)
        Try
            Dim grid = CType(GetType(frmTabel).GetProperty("grdItems", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sheet), DataGridView)
            ' Each row's Tag is a manager ID, so exactly one row must belong to the new employee.
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Tag = man)
            OnDialog(Of frmTabelManagerDay)(Sub(f)
                                                marks = CType(GetType(frmTabelManagerDay).GetProperty("grdItems", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Xceed.Grid.GridControl).DataRows.Count
                                                f.Close()
                                            End Sub, errors)
            ' The private double-click handler is called directly, with Today.Day as the column
            ' index, on the employee's row. Errors raised by the dialog action end up in errors.
            GetType(frmTabel).GetMethod("grdItems_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sheet, {grid, New DataGridViewCellEventArgs(Today.Day, row.Index)})
            Assert.That(errors, [Is].Empty)
            ' One mark is expected: the attendance saved for today.
            Assert.That(marks, [Is].EqualTo(1))
        Finally
            sheet.Close()
        End Try
    End Sub

    <Test>
    Public Sub PayrollEngineAccruesTheSettingsInForce()
        Dim per = Period()
        ' The login is built from the period ID, which is new for each run.
        Dim man = CInt(S.QueryValue("insert into [dbo].[Managers] ([mngUID], [mngName], [mngOtdel], [mngIsWorker]) values (@p0, @p0, 1, 1) select @@IDENTITY", "zp" & per.ID))
        Dim zp As New FinanceZP(0, Nothing) With {.ObjectID = man, .Found = 1, .Value = 25000, .Begin = per.Begin}
        Assert.That(zp.Save(Nothing), [Is].True, S.LastException?.Message)
        ' The connection string comes from the Servers setting, with each comma turned into
        ' ";Port=". For example, "host,port" becomes "Server=host;Port=port;…".
        Dim srv = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PayrollServer.exe") & " 19340 Server=" & Configuration.ConfigurationManager.AppSettings("Servers").Replace(",", ";Port=") & ";Database=de;User=admin;Password=admin") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            srv.StandardOutput.ReadLine()
            ' ZPCalculator is found by name in the personal assembly and called late-bound for
            ' this period and employee. Results is then read without a static type.
            Dim r As Object = GetType(connector).Assembly.GetType("soldaro.personal.ZPCalculator").GetMethod("DoZPCalculation").Invoke(Nothing, {per.ID, CStr(man)})
            ' The single result must sum to the 25000 saved for this employee.
            Assert.That(r.Results(0).GetSumm(), [Is].EqualTo(25000))
        Finally
            srv.Kill()
        End Try
    End Sub

    <Test>
    Public Sub AdvanceIsCashPaidOutOfTheTill()
        Dim per = Period()
        ' The dialog handler picks this test's period, enters 700, clears chkNoCash and clicks OK
        ' while Edit waits.
        OnDialog(Of frmExCashAvance)(Sub(f)
                                         Dim cmb = Field(Of ComboBox)(f, "cmbPeriod")
                                         cmb.SelectedItem = cmb.Items.Cast(Of soldaro.pos.FinancePeriod).Single(Function(p) p.ID = per.ID)
                                         Field(Of NumericUpDown)(f, "numSumm").Value = 700
                                         Field(Of CheckBox)(f, "chkNoCash").Checked = False
                                         Field(Of Button)(f, "btnOK").PerformClick()
                                     End Sub)
        Assert.That(New ExCashAvance().Edit(Nothing), [Is].True, S.LastException?.Message)
        ' The cash outflow is found through the correction it links to and that correction's fixed
        ' accrual for this period. It is expected as -700.
        Assert.That(S.QueryValue("select outSumm from [dbo].[CashOutputs] inner join [dbo].[FinanceZPCorrect] on zpcGUID = outLink inner join [dbo].[FinanceZPFixed] on zfxID = zpcFix where zfxPeriod = @p0", per.ID), [Is].EqualTo(-700))
    End Sub

    ' Ведомость → Добавить корректировку...: a new correction shows kind 0 and is saved with its sum without a kind being picked.
    <Test>
    Public Sub NewCorrectionIsSavedWithTheKindItShows()
        Dim per = Period()
        Dim fix As New soldaro.shop.FinanceZPFixed(per.ID, 1) With {.Manager = 1, .Devision = 1, .Period = per.ID}
        Assert.That(fix.Save(), [Is].True, S.LastException?.Message)
        OnDialog(Of frmZPCorrect)(Sub(f)
                                      Field(Of TextBox)(f, "txtComment").Text = "Премия за декабрь"
                                      Field(Of NumericUpDown)(f, "numSumm").Value = 3000
                                      Field(Of Button)(f, "btnOK").PerformClick()
                                  End Sub)
        ' No correction kind is picked. The sheet view must still show the 3000 as corIn for the
        ' fixed accrual.
        Assert.That(New frmZPCorrect().Edit(New FinanceZPCorrect(0) With {.Fix = fix.ID}), [Is].True)
        Assert.That(S.QueryValue("select corIn from [dbo].[finance_ZPVedomost] where zfxID = @p0", fix.ID), [Is].EqualTo(3000))
    End Sub

    <Test>
    Public Sub SheetPayoutStampsTheAdvanceCashOutAndReturnClearsIt()
        ' Not used after this line: only its construction matters for the payout below.
        Dim avance As New ExCashAvance
        Dim per = Period()
        Dim fix As New soldaro.shop.FinanceZPFixed(per.ID, 1) With {.Manager = 1, .Devision = 1, .Period = per.ID}
        Assert.That(fix.Save(), [Is].True, S.LastException?.Message)
        ' An advance of -1000 marked IsPreout, with a type 52 cash outflow tied to it through the
        ' correction's GUID.
        Dim c As New FinanceZPCorrect(0) With {.Fix = fix.ID, .Sum = -1000, .IsPreout = True, .Comment = "Аванс"}
        Assert.That(c.Save(Nothing), [Is].True, S.LastException?.Message)
        Assert.That(New soldaro.shop.CashOutputs(0) With {.Type = 52, .Summ = -1000, .Link = c.GUID}.Save(Nothing), [Is].True, S.LastException?.Message)
        ' Before any interface step, the sheet's balance minus advance must equal what
        ' finance_getfixedsumm gives for the same fixed accrual.
        Assert.That(S.QueryValue("select balance - avance from [dbo].[finance_ZPVedomost] where zfxID = @p0", fix.ID), [Is].EqualTo(S.QueryValue("select dbo.finance_getfixedsumm(@p0)", fix.ID)))
        ' Counts this correction's cash outflows that have outApply set.
        Dim applied = Function() S.QueryValue("select count(*) from [dbo].[CashOutputs] where outLink = @p0 and outApply is not null", c.GUID.ToString)
        ' Paid out "without a fund" and taken back through the payroll sheet's menu on the employee's row.
        Dim sheet As New frmZPVedomost
        Dim member = Function(n As String) GetType(frmZPVedomost).GetProperty(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sheet)
        sheet.Show()
        Try
            ' From the period row, one level down gives the first detail row. Its own details then
            ' give the row of this fixed accrual.
            Dim row = CType(member("grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag = per.ID)
            row.DetailGrids(0).Collapsed = False
            row = row.DetailGrids(0).DataRows(0)
            row.DetailGrids(0).Collapsed = False
            Dim ctx As ContextMenuStrip = member("ctxManager"), via As ToolStripMenuItem = member("mnuOutputVia")
            ' Putting the row in ctx.Tag stands for the right-click that would open the menu on
            ' it.
            ctx.Tag = row.DetailGrids(0).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag = fix.ID)
            Dim handle = Sub(h As String, a As Object()) GetType(frmZPVedomost).GetMethod(h, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sheet, a)
            ' The Opening handler has to run first so the menu fits the row. Then the payout item
            ' whose Tag is 0 is clicked.
            handle("ctxManager_Opening", {ctx, New ComponentModel.CancelEventArgs})
            handle("mnuOutputVia_DropDownItemClicked", {via, New ToolStripItemClickedEventArgs(via.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Tag = 0))})
            Assert.That(applied(), [Is].EqualTo(1))
            ' The menu is opened again before btnDropOutput is clicked, so the return works on the
            ' same row and clears outApply.
            handle("ctxManager_Opening", {ctx, New ComponentModel.CancelEventArgs})
            CType(member("btnDropOutput"), ToolStripMenuItem).PerformClick()
            Assert.That(applied(), [Is].EqualTo(0))
        Finally
            sheet.Close()
        End Try
    End Sub

    <Test>
    Public Sub PeriodWithUnpaidSalaryDoesNotClose()
        Dim per = Period()
        Assert.That(New soldaro.shop.FinanceZPFixed(per.ID, 1) With {.Manager = 1, .Devision = 1, .Period = per.ID}.Save(), [Is].True, S.LastException?.Message)
        ' The period has a fixed accrual that was never paid, so ClosePeriod(False) must leave it
        ' open.
        per.ClosePeriod(False)
        Assert.That(per.Closed, [Is].False)
    End Sub

    <Test>
    Public Sub NewDocumentMenuOnThePersonalPageOffersEachDocumentType()
        Dim ribbon = soldaro.pos.Program.PrimaryWindow.Ribbon, c As New connector
        ' Referring to the documents connector type loads that assembly, so DocumentType.Types
        ' below includes its types.
        Assert.That(GetType(soldaro.documents.connector).Assembly, [Is].Not.Null) ' 012 loaded, as the POS loads its modules
        c.GetRightsDefinition()
        c.OnConnect()
        ' OnConnect adds a ribbon page, and this test takes the last one. It is removed in Finally
        ' so the ribbon looks as it did before.
        Dim page = ribbon.Pages(ribbon.Pages.Count - 1)
        Try
            For Each m In {"RightsEx", "RefreshRights"} : GetType(connector).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, Nothing) : Next
            Dim grp = page.Groups.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPageGroup).Single(Function(g) g.Text = "Документы по персоналу")
            Dim menu As DevExpress.XtraBars.BarSubItem = grp.ItemLinks(0).Item
            Dim items = menu.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item).ToList
            ' The menu items must be the names of all document types, sorted by name, and there
            ' must be at least one.
            Assert.That(items.Select(Function(i) i.Caption), [Is].EqualTo(soldaro.documents.ext.DocumentType.Types.Cast(Of soldaro.documents.ext.DocumentType).OrderBy(Function(t) t.Name).Select(Function(t) t.Name)).And.Not.Empty)
            ' Each item's Tag holds its type. The enabled items must include at least these type
            ' IDs.
            Assert.That(items.Where(Function(i) i.Enabled).Select(Function(i) CInt(i.Tag.ID)), [Is].SupersetOf({0, 1, 20, 21, 22, 23, 24, 25}))
        Finally
            ribbon.Pages.Remove(page)
        End Try
    End Sub

    ''' <summary>
    ''' Both helpers look up non-public instance members by name, so misspelled names fail with a
    ''' null reference.
    ''' </summary>
    Private Shared Function Member(f As Object, n As String) As Object
        Return f.GetType().GetProperty(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function
    Private Shared Sub Handle(f As Object, n As String, ParamArray a As Object())
        f.GetType().GetMethod(n, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, a)
    End Sub

    <Test>
    Public Sub PaySettingsListTheWorkersSettingsUnderItsNode()
        Dim man = CInt(S.QueryValue("insert into [dbo].[Managers] ([mngUID], [mngName], [mngOtdel], [mngIsWorker]) values (@p0, @p0, 1, 1) select @@IDENTITY", "zs" & New Random().Next(1000000)))
        ' Found 32 with value 250 must appear in itmPercent as 250.
        Assert.That(New FinanceZP(0, Nothing) With {.ObjectID = man, .Found = 32, .Devision = 1, .Value = 250, .Begin = Today}.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim f As New frmZPShops
        f.Show()
        Try
            ' The tree is searched three levels deep, from the top nodes through their children to
            ' the grandchildren, for the node whose Tag.ID is the new employee.
            Dim node = CType(Member(f, "treeObject"), TreeView).Nodes.Cast(Of TreeNode).SelectMany(Function(w) w.Nodes.Cast(Of TreeNode)).SelectMany(Function(d) d.Nodes.Cast(Of TreeNode)).Single(Function(n) n.Tag.ID = man)
            Dim ctl = Member(f, "CtrlZPSettings1")
            ctl.SetObject(node.Tag)
            Dim row = CType(Member(ctl, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single()
            Assert.That(row.Cells("itmPercent").Value, [Is].EqualTo(250))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub CurrentDepartmentFilterKeepsASettingForAnyDepartment()
        Dim man = CInt(S.QueryValue("insert into [dbo].[Managers] ([mngUID], [mngName], [mngOtdel], [mngIsWorker]) values (@p0, @p0, 1, 1) select @@IDENTITY", "za" & New Random().Next(1000000)))
        ' Devision 0 stands for any department. The setting must stay listed after chkOnlyCurrent
        ' is clicked.
        Assert.That(New FinanceZP(0, Nothing) With {.ObjectID = man, .Found = 39, .Devision = 0, .Value = 25000, .Begin = Today}.Save(Nothing), [Is].True, S.LastException?.Message)
        Dim f As New frmZPShops
        f.Show()
        Try
            Dim ctl = Member(f, "CtrlZPSettings1")
            ctl.SetObject(New soldaro.pos.Manager(man, Nothing))
            Member(ctl, "chkOnlyCurrent").PerformClick()
            Assert.That(CType(Member(ctl, "grdItems"), Xceed.Grid.GridControl).DataRows.Count, [Is].EqualTo(1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AccrualJournalSumsTheFixedPayDownToTheEmployee()
        Dim per = Period()
        FixedAccrual(per)
        Dim f As New frmZPPeriods
        f.Show()
        Try
            Dim row = CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag = per.ID)
            ' The period row sums the 1500 entry from FixedAccrual.
            Assert.That(row.Cells("itmSummIn").Value, [Is].EqualTo(1500))
            ' Three expansions, each taking the first detail row, lead down to the row for
            ' employee 1.
            For i = 1 To 3
                row.DetailGrids(0).Collapsed = False
                row = row.DetailGrids(0).DataRows(0)
            Next
            Assert.That(row.Tag, [Is].EqualTo(1))
            Assert.That(row.Cells("itmMngIn").Value, [Is].EqualTo(1500))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub TransferIntoThePayrollFundShowsAsTheFundsBalance()
        Dim per = Period()
        ' A type 90 contract, assigned to the current department, serves as the payroll fund.
        Dim cont As New soldaro.shop.Contract(CInt(S.QueryValue("insert into [dbo].[Contract] (contTitle, contType, contAssign, contDate) values (@p0, 90, @p1, @p2) select @@IDENTITY", "Фонд " & per.ID, soldaro.shop.DevisionServices.CurrentDevision.ID, Today)), Nothing)
        Dim w As New frmCashExZPExport
        w.Show()
        Try
            Handle(w, "LoadPeriods")
            ' Tags hold an Integer in one grid and an object with an ID in the other, so both
            ' forms are matched.
            Dim pick = Sub(g As String, id As Integer) CType(Member(w, g), Xceed.Grid.GridControl).CurrentRow = CType(Member(w, g), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(If(TypeOf r.Tag Is Integer, r.Tag, r.Tag.ID)) = id)
            pick("grdPeriods", per.ID)
            Member(w, "WizardControl1").SetNextPage()
            pick("grdContracts", cont.ID)
            Member(w, "WizardControl1").SetNextPage()
            Member(w, "numSumm").Value = 250
            ' The Finish handler is called directly with a new CancelEventArgs.
            Handle(w, "WizardControl1_FinishClick", Member(w, "WizardControl1"), New ComponentModel.CancelEventArgs)
        Finally
            w.Close()
        End Try
        ' The transfer is stored as a type 53 outflow of -250 against the fund. frmZPContracts
        ' must then show it as a balance of 250.
        Assert.That(S.QueryValue("select sum(outSumm) from [dbo].[CashOutputs] where outType = 53 and outContract = @p0", cont.ID), [Is].EqualTo(-250))
        Dim funds As New frmZPContracts
        funds.Show()
        Try
            Dim row = CType(Member(funds, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag = cont.ID)
            Assert.That(row.Cells("itmBalance").Value, [Is].EqualTo(250))
        Finally
            funds.Close()
        End Try
    End Sub

    <Test>
    Public Sub CorrectionTypesListMarksAnUnusedType()
        Dim t As New FinanceZPCorrectType(0) With {.Title = "Штраф " & New Random().Next(1000000), .Active = False}
        Assert.That(t.Save(), [Is].True, S.LastException?.Message)
        Dim f As New frmCorrectTypes
        f.Show()
        Try
            Dim lst As ListBox = Member(f, "lstItems")
            ' An inactive type is listed with " (не используется)" appended to its title.
            Assert.That(lst.GetItemText(lst.Items.Cast(Of FinanceZPCorrectType).Single(Function(i) i.ID = t.ID)), [Is].EqualTo(t.Title & " (не используется)"))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub VacancyNoticeSettingsAreSavedAndReadBack()
        Dim keys = {"PrintInfoInWarehouses", "MsgBeforeQR", "QRcode", "MsgAfterQR"}
        ' The current values are kept and written back in Finally, so these settings are left as
        ' they were.
        Dim before = keys.Select(Function(k) soldaro.pos.Settings.GetValueString(k, "VacSettings")).ToArray
        Dim f As New frmVacSettings, again As New frmVacSettings
        Try
            f.Show()
            Member(f, "txtWarehouses").Text = "1, 2"
            Member(f, "txtQR").Text = "http://127.0.0.1/jobs"
            Member(f, "btnOK").PerformClick()
            ' "1, 2" is expected to be stored as "1,2", without spaces.
            Assert.That(S.QueryValue("select setsValue from [dbo].[Settings] where setSpace = 'VacSettings' and setName = 'PrintInfoInWarehouses'"), [Is].EqualTo("1,2"))
            again.Show()
            Assert.That(Member(again, "txtQR").Text, [Is].EqualTo("http://127.0.0.1/jobs"))
        Finally
            f.Close() : again.Close()
            For i = 0 To keys.Length - 1 : soldaro.pos.Settings.SetValueString(keys(i), before(i), "VacSettings") : Next
        End Try
    End Sub

    <Test>
    Public Sub TransferFinishedWithoutASumStaysOpen()
        Dim w As New frmCashExZPExport, a As New ComponentModel.CancelEventArgs
        w.Show()
        Try
            ' Any modal form, such as a message, is closed. Finish without a sum must cancel, so
            ' the wizard stays open.
            OnDialog(Of Form)(Sub(d) d.Close())
            Handle(w, "WizardControl1_FinishClick", Member(w, "WizardControl1"), a)
            Assert.That(a.Cancel, [Is].True)
        Finally
            w.Close()
        End Try
    End Sub

    <Test>
    Public Sub PayrollWizardForgetsEmployeesChosenBefore()
        Dim w As New frmZPWizard, a As New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Forward)
        Try
            ' Presets users as if employees had been chosen before. Validating forward must still
            ' be refused.
            GetType(frmZPWizard).GetField("users", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, "1")
            Handle(w, "wipManagers_PageValidating", Nothing, a)
            Assert.That(a.Valid, [Is].False)
        Finally
            w.Dispose()
        End Try
    End Sub

    ' The server refuses the new accrual (a check stands for its failure): the unpaid one before it stays.
    <Test>
    Public Sub PayrollWizardKeepsTheUnpaidAccrualWhenTheNewOneFailsToSave()
        Dim per = Period()
        Dim fix = FixedAccrual(per)
        ' A calculation result for this period is built through reflection. It has one entry for
        ' user 1 with a found result of 2000 on ZPS 1, inside a list typed for it.
        Dim calc = GetType(connector).Assembly.GetType("soldaro.personal.ZPCalculator").GetNestedType("CalculationResult")
        Dim cr As Object = Activator.CreateInstance(calc), ent As Object = Activator.CreateInstance(calc.GetNestedType("Entry"))
        Dim found As Object = Activator.CreateInstance(calc.GetNestedType("Entry").GetNestedType("FoundResult"))
        found.ZPS = 1 : found.SumIn = 2000 : ent.User = 1 : ent.Results.Add(found) : cr.Period = per.ID : cr.Results.Add(ent)
        Dim results As Object = Activator.CreateInstance(GetType(List(Of )).MakeGenericType(calc))
        results.Add(cr)
        Dim w As New frmZPWizard
        ' Writes the wizard's private results, periods and users fields.
        For Each v In {({"c_results", results}), ({"periods", CStr(per.ID)}), ({"users", "1"})}
            GetType(frmZPWizard).GetField(CStr(v(0)), BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w, v(1))
        Next
        ' The check constraint rejects any entry of 2000, so saving the new accrual fails. It is
        ' dropped in Finally.
        S.QueryExecute("alter table FinanceZPFixedEntry add constraint zpfRefused check (zpfSumIn <> 2000)")
        Try
            w.Show()
            OnDialog(Of Form)(Sub(d) d.Close())
            Handle(w, "wizPrimary_FinishClick", Nothing, New ComponentModel.CancelEventArgs)
            ' The failed save must leave the earlier 1500 entry in place.
            Assert.That(S.QueryValue("select sum(zpfSumIn) from [dbo].[FinanceZPFixedEntry] where [zpfFix] = @p0", fix.ID), [Is].EqualTo(1500))
        Finally
            S.QueryExecute("alter table FinanceZPFixedEntry drop constraint zpfRefused")
            w.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub CorrectionIsEditableOnlyByItsAuthorWhileUnlocked()
        Dim ex = soldaro.pos.ManagersService.CurrentManager.Ex
        If ex("data")("rights") Is Nothing Then ex("data").AppendChild(ex.CreateElement("rights"))
        ' zp_correctsecured is set to False in the current manager's rights. It is removed again
        ' in Finally.
        Dim r = ex("data")("rights").AppendChild(ex.CreateElement("zp_correctsecured"))
        r.InnerText = "False"
        Try
            Dim editable = Function(c As FinanceZPCorrect)
                               Using f As New frmZPCorrect
                                   ' The correction is put into the form's private field, then
                                   ' LoadInfo runs, and btnOK's Enabled state shows whether it is
                                   ' editable.
                                   GetType(frmZPCorrect).GetField("c_corr", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, c)
                                   Handle(f, "LoadInfo")
                                   Return CType(Member(f, "btnOK"), Button).Enabled
                               End Using
                           End Function
            ' A new correction is editable. A locked correction, or one by another author, is not.
            Assert.That({editable(New FinanceZPCorrect(0)), editable(New FinanceZPCorrect(0) With {.Locked = True}), editable(New FinanceZPCorrect(0) With {.Author = "other"})}, [Is].EqualTo({True, False, False}))
        Finally
            ex("data")("rights").RemoveChild(r)
        End Try
    End Sub
End Class
