Imports NUnit.Framework
Imports soldaro.pos

' The POS's jobs (§1-§3 of the job list) through its own classes and SQL against the stand-ins.
<TestFixture>
Public Class PosJobsTests
    ''' <summary>
    ''' The one session every test shares: LogOn logs it in, Rows and the direct Execute and Query
    ''' calls run on it, and LockingTheSessionAsksForThePasswordAgain logs it out and back in, so it
    ''' has to end each test logged in.
    ''' </summary>
    Private s As soldaro.services.Session

    ''' <summary>
    ''' Runs once before any test, in a fixed order: log in, check entry and role, register every
    ''' connector module not yet known, then authorise the application with the session.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub LogOn()
        ' ApplicationEx is set in the initializer, so it is already on the session when Login
        ' runs.
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' LastException?.Message is the failure message, so a refused login shows its reason, or
        ' nothing when no exception was kept.
        Assert.That(s.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AndAlso short-circuits, so SetRole runs only when CanEnter has returned True.
        Assert.That(GlobalAutentification.CanEnter(s) AndAlso GlobalAutentification.SetRole(s), [Is].True)
        ' The rights the jobs read (calend_edit ...) are declared by the POS's and the shop's connectors, as the program joins them.
        For Each c In {GetType(classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                      Not Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            ' Modules are registered in ascending Priority because of the OrderBy. Only concrete
            ' subclasses of classEmptyJournal with a parameterless constructor are created. A type
            ' that already owns a rights definition is skipped, so a module the program registered
            ' before is not registered twice.
            Rights.RegisterModule(c)
            ' Each module connects right after its own registration, still in Priority order,
            ' before the next module is created.
            c.OnConnect()
        Next
        ' AuthoriseApplication is static and non-public, so it is reached by reflection. Nothing
        ' is the target, and the session is its one argument.
        GetType(GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    ''' <summary>
    ''' Gives every row of sql as one string: the named columns in the order given, joined by "|".
    ''' Convert.ToString turns DBNull into "", so a NULL column leaves an empty field; for example
    ''' cols ddstTitle, ddsgeID give "Rent 5|12", or "Rent 5|" when the id is NULL. The tests use
    ''' this with Does.Not.EndWith("|") to show that a last column holds a value.
    ''' </summary>
    Private Function Rows(sql As String, ParamArray cols As String()) As List(Of String)
        Dim r As New List(Of String)
        Dim rd = s.ExecuteReader(sql, False, Nothing)
        ' The check comes straight after the execute, with sql as the message, so a failing
        ' statement is named before any row is read.
        Assert.That(s.LastException, [Is].Null, sql)
        While rd.Read
            r.Add(String.Join("|", cols.Select(Function(c) Convert.ToString(rd(c)))))
        End While
        ' The reader is closed before returning, so the next query on the shared session does not
        ' meet an open reader.
        rd.Close()
        Return r
    End Function

    <Test>
    Public Sub DdsTypeInGroupShowsItsMovementsOnTheMonitor()
        ' Now.Ticks makes the title unique, so the Single and Contain checks below match only this
        ' run's type even though earlier runs leave rows behind.
        Dim t As New DDSTypes(0) With {.Title = "Аренда " & Now.Ticks, .Mode = 2}
        Assert.That(t.Save(), [Is].True)
        Dim g As New DDSTypeGroups(0) With {.Title = "Расходы " & Now.Ticks, .IsCalc = True}
        Assert.That(g.Save(), [Is].True)
        ' The type is linked into the group by a direct insert, with the group's and the type's
        ' fresh IDs.
        s.Execute(String.Format("insert into [dbo].[DDSTypeGroupEntry]([ddsgeGroup], [ddsgeEntry]) values({0}, {1})", g.ID, t.ID), False, Nothing)
        ' Single fails unless exactly one listed row starts with the type's title. A row not
        ' ending in "|" has a non-NULL ddsgeID, meaning the editor shows the type as an entry of
        ' the group.
        Assert.That(Rows(String.Format("exec dbo.dds_GroupEntryEdit {0}", g.ID), "ddstTitle", "ddsgeID").Single(Function(x) x.StartsWith(t.Title)), [Does].Not.EndWith("|"))
        ' Direction False and Sum 700 make an outgoing movement of this type dated now, so it
        ' falls inside today's window below.
        Assert.That(New DDS(0) With {.Type = t.ID, .Sum = 700, .Direction = False, .[Date] = Now}.Save(), [Is].True)
        ' The monitor's arguments are 1, today from midnight to 23:59:59, then -1, -1. The dates
        ' are written with ToShortDateString, so they follow the current culture's short date
        ' format.
        Dim p = String.Format("1, '{0}', '{0} 23:59:59', -1, -1", Today.ToShortDateString)
        Dim m = Rows("exec dbo.dds_MonitorEntrysIO " & p, "ddstID", "ddstTitle", "ddstMode", "ddsinSum", "ddsoutSum")
        ' Two rows are expected. The type row reads id|title|1|0|700, with ddstMode 1, nothing in
        ' and 700 out. The group row reads id|title|0|0|700, so the group totals its member's 700.
        Assert.That(m, Does.Contain($"{t.ID}|{t.Title}|1|0|700").And.Contain($"{g.ID}|{g.Title}|0|0|700"))
        ' The format swaps its placeholders, so the group id comes first and the period arguments
        ' after it. The group's details list only this test's single movement of 700.
        Assert.That(Rows(String.Format("exec [dbo].[dds_MonitorEntryIODetailsGroup] {1}, {0}", p, g.ID), "ddsSum"), [Is].EqualTo({"700"}))
        ' The dds_Types view names the kind of a type saved with Mode 2 in its ddsmTitle column.
        Assert.That(Rows("select * from dbo.dds_Types where ddstID = " & t.ID, "ddsmTitle"), [Is].EqualTo({"Расход"}))
    End Sub

    ' Виды движений: the list names a type's kind as its editor offered it (Балансовый, Приход, Расход).
    <Test>
    Public Sub DdsTypeListNamesTheKindItsEditorSaved()
        ' The kind names are read from the editor's cmbMode items, in order, so index 0, 1 and 2
        ' are the names the editor offers for modes 0, 1 and 2.
        Dim kinds = Field(Of ComboBox)(New frmDDS(), "cmbMode").Items.Cast(Of String)().ToList()
        ' Each of the three modes gets a type of its own. The view must return, for mode n, the
        ' same title as kinds(n).
        For mode = 0 To 2
            Dim t As New DDSTypes(0) With {.Title = "Вид " & Now.Ticks, .Mode = mode}
            Assert.That(t.Save(), [Is].True)
            ' One row for the new ID, with ddsmTitle equal to the editor's item at that mode's
            ' index.
            Assert.That(Rows("select * from dbo.dds_Types where ddstID = " & t.ID, "ddsmTitle"), [Is].EqualTo({kinds(mode)}))
        Next
    End Sub

    ' Брендирование → Печатные формы → Добавить шаблон: a report file of the reports folder saved for a brand and a document type is the template that document prints with for that brand.
    <Test>
    Public Sub BrandsTemplateFromTheReportsFolderIsWhatItsDocumentPrints()
        ' The title is made unique with Now.Ticks. Its saved ID keys the template below.
        Dim brand As New Brandings(0) With {.Title = "Бренд " & Now.Ticks}
        Assert.That(brand.Save(), [Is].True, s.LastException?.Message)
        ' The template picked must differ from the default passed to GetDocumentTemplate, so that
        ' getting it back proves the lookup chose the saved template.
        Dim file = "repWorksNaryadRequestsTO.rpt" ' a placeholder the build puts into the reports folder
        ' The action registered for the template dialog picks the file, types a title and presses
        ' OK. If the form is still visible, OK did not close it, so it is closed by hand and Edit
        ' returns instead of waiting.
        OnDialog(Of frmBrandingTemplate)(Sub(f)
                                             Field(Of ComboBox)(f, "cmbTemplate").SelectedItem = file
                                             Field(Of TextBox)(f, "txtTitle").Text = "Фирменный"
                                             Field(Of Button)(f, "btnOK").PerformClick()
                                             If f.Visible Then f.Close() ' not saved
                                         End Sub)
        ' A failed save shows its error in a message box: closed, so that the dialog closes unsaved.
        Dim box As New Timer With {.Interval = 200}
        ' Every 200 ms the tick closes every open form whose type is named MessageBoxForm. ToList
        ' takes a snapshot first, because closing changes Application.OpenForms while it is being
        ' read.
        AddHandler box.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(x) x.Close())
        box.Start()
        ' Document type 5 for this brand. The same pair is what GetDocumentTemplate is asked for
        ' below.
        Dim tpl As New BrandingDocumentTemplate(0, Nothing) With {.Document = 5, .Brand = brand.ID}
        ' Edit is a non-public instance method, so it is invoked by reflection. Its boxed Boolean
        ' result is kept to assert on.
        Dim saved = tpl.GetType.GetMethod("Edit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tpl, Nothing)
        ' The timer is disposed once Edit returns, so it cannot close message boxes that later
        ' tests expect to see.
        box.Dispose()
        Assert.That(saved, [Is].True, s.LastException?.Message)
        ' Asked for brand, today, document 5 and a different default file, the lookup must return
        ' the file saved in the dialog.
        Assert.That(Brandings.GetDocumentTemplate(brand.ID, Today, 5, "repWorksNaryadRequests.rpt"), [Is].EqualTo(file))
    End Sub

    <Test>
    Public Sub DayReportClosesTheDayOnce()
        ' Removes division 1's day reports, so its day starts out unclosed.
        s.Execute("delete from ReportDay where redDevision = 1", False, Nothing)
        ' Before closing, closeday_status lists division 1 (otdID "1") among the divisions to
        ' close.
        Assert.That(Rows("exec dbo.closeday_status 1", "otdID"), Does.Contain("1"))
        ' Closes division 1's day and must report success.
        Assert.That(CloseDay.DoDayClose(1), [Is].True)
        ' After closing, division 1's row (the one starting "1|") gives tomorrow's short date in
        ' toclose: the next day to close has moved one day on.
        Assert.That(Rows("exec dbo.closeday_status 1", "otdID", "toclose").Single(Function(x) x.StartsWith("1|")), Does.Contain(Today.AddDays(1).ToShortDateString))
        ' The pre-close check for division 1 then returns one row, at level 1.
        Assert.That(Rows("exec dbo.closeday_preclosecheck 1", "prLevel"), [Is].EqualTo({"1"}))
    End Sub

    <Test>
    Public Sub CardsJournalShowsItsListBelowTheSearchBar()
        Using f As New frmCards
            ' CreateControl and PerformLayout lay out docked controls without showing the form, so
            ' Top and Bottom hold their laid-out values.
            f.CreateControl() : f.PerformLayout()
            ' The list starts at or below the bottom edge of the search panel, so the two do not
            ' overlap.
            Assert.That(f.Controls("CardSelect1").Top, [Is].GreaterThanOrEqualTo(f.Controls("pnlSearch").Bottom))
        End Using
    End Sub

    <Test>
    Public Sub WeeklyScheduleGivesTheDayEnd()
        ' Weekday with FirstDayOfWeek.Monday gives 1 for Monday through 7 for Sunday. The entry
        ' therefore falls on today's weekday, for post 99, scope 0, from 09:00 to 18:30.
        Dim w As New WorkTime(0) With {.Scope = 0, .Post = 99, .WeekDay = Weekday(Today, FirstDayOfWeek.Monday), .Begin = New TimeSpan(9, 0, 0), .Ends = New TimeSpan(18, 30, 0)}
        Assert.That(w.Save(), [Is].True)
        ' worktime_dayend for post 99 today must return the entry's end, 18:30, compared as a
        ' TimeSpan.
        Assert.That(s.ExecuteScalar("select dbo.worktime_dayend(99, getdate())", False, Nothing), [Is].EqualTo(New TimeSpan(18, 30, 0)))
        ' worktime_List shows the entry under the manager name joined to it, as
        ' "id|Администратор".
        Assert.That(Rows("select * from dbo.worktime_List where wrtPost = 99 and wrtScope = 0", "wrtID", "mngName"), Does.Contain(w.ID & "|Администратор"))
    End Sub

    ' Четная/Нечетная неделя (wmEven 1, wmOdd 2) is the ISO week number's parity: today's weekly entry of the other parity ends no day.
    <Test>
    Public Sub EvenOrOddWeekScheduleGivesTheDayEndOnlyInItsWeeks()
        ' Moves to the Thursday of the current Monday-based week; on a Saturday (weekday 6) that
        ' is AddDays(4 - 6), two days back. The ISO week is the one that holds its Thursday.
        Dim thu = Today.AddDays(4 - Weekday(Today, FirstDayOfWeek.Monday))
        ' FirstFourDayWeek with Monday as first day gives the ISO week number. Its parity decides
        ' which of the two entries counts this week; week 14, for example, is even.
        Dim even = Globalization.CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(thu, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday) Mod 2 = 0
        ' Two entries are saved for today's weekday on post 98, one for even weeks and one for odd
        ' weeks.
        For Each m In {WorkTime.WeekModes.wmEven, WorkTime.WeekModes.wmOdd}
            ' The entry whose mode matches this week's parity ends at 20:15, the other at 22:00.
            ' In an even week wmEven ends at 20:15 and wmOdd at 22:00; in an odd week the other
            ' way round.
            Dim w As New WorkTime(0) With {.Scope = 0, .Post = 98, .WeekDay = Weekday(Today, FirstDayOfWeek.Monday), .WeekMode = m,
                                           .Begin = New TimeSpan(9, 0, 0), .Ends = If((m = WorkTime.WeekModes.wmEven) = even, New TimeSpan(20, 15, 0), New TimeSpan(22, 0, 0))}
            Assert.That(w.Save(), [Is].True)
        Next
        ' The day end must be 20:15, so the other-parity entry, which ends later, is ignored.
        Assert.That(s.ExecuteScalar("select dbo.worktime_dayend(98, getdate())", False, Nothing), [Is].EqualTo(New TimeSpan(20, 15, 0)))
    End Sub

    <Test>
    Public Sub RolesToggleInAndOutOfAGroup()
        ' A fresh group. The role toggles below start from a group that has no roles.
        Dim g As New ManagerRolesGroups(0) With {.Title = "Касса " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        ' The array runs its two toggles in order. The first adds role 1 and returns True, the
        ' second removes it and returns False; CBool turns each scalar into a Boolean.
        Assert.That({s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing), s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing)}.Select(Function(x) CBool(x)), [Is].EqualTo({True, False}))
        ' A third toggle puts role 1 back, so the group-roles listing below has an entry for it.
        s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing)
        ' Role 1's row (starting "1|") has a non-NULL mgeID, meaning the role is an entry of the
        ' group.
        Assert.That(Rows($"exec dbo.roles_GetGroupRoles {g.ID}", "dmrID", "mgeID").Single(Function(x) x.StartsWith("1|")), [Does].Not.EndWith("|"))
    End Sub

    <Test>
    Public Sub RightsSummaryShowsAnEmployeesOwnSettingAndOnlyGroupsThatSetTheRight()
        ' Manager 2's Ex XML is copied into a new document, so it can be edited and assigned back
        ' whole.
        Dim m As New Manager(2), ex As New Xml.XmlDocument
        ex.LoadXml(m.Ex.OuterXml)
        ' If with two operands gives the existing rights element, or otherwise appends a new one
        ' and gives that.
        Dim own = If(ex("data")("rights"), ex("data").AppendChild(ex.CreateElement("rights")))
        ' wrk_access is added as True only when the element is missing, so an own setting already
        ' stored is kept.
        If own("wrk_access") Is Nothing Then own.AppendChild(ex.CreateElement("wrk_access")).InnerText = "True"
        ' The edited document is put back on the manager before Save writes it.
        m.Ex = ex
        Assert.That(m.Save(), [Is].True)
        Dim g As New SecurityGroup(0) With {.Title = "Без прав " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        ' Manager 2 joins a new group that sets no rights at all.
        Assert.That(New ManagersAccess(0) With {.Manager = 2, .Role = g.ID}.Save(), [Is].True)
        ' Manager 2's rows in the summary come down to one: its own setting (source 1) with value
        ' True. The new group adds no row, because it does not set the right.
        Assert.That(Rows("exec dbo.security_rightstate 'wrk_access'", "mngFullName", "resSource", "resValue").Where(Function(x) x.StartsWith("Водитель|")), [Is].EqualTo({"Водитель|1|True"}))
    End Sub

    <Test>
    Public Sub RightHoldersAreFoundForARequest()
        ' Before any access entry is added, the seeded administrator already holds main_settings
        ' through the Администраторы group, with value True.
        Assert.That(Rows("exec dbo.security_rightstate 'main_settings'", "mngFullName", "secTitle", "resValue"), Does.Contain("Администратор|Администраторы|True"))
        ' Gives manager 1 role 1 in division 1 and shop 1.
        Dim a As New ManagersAccess(0) With {.Manager = 1, .Devision = 1, .Shop = 1, .Role = 1}
        Assert.That(a.Save(), [Is].True)
        ' The managers_access view resolves the saved IDs to the division's and the group's names.
        Assert.That(Rows("select * from dbo.managers_access where macManager = 1", "otdName", "secTitle"), Does.Contain("Основное подразделение|Администраторы"))
        ' A two-statement batch joined by vbCrLf: first the division of device 'x', then the
        ' request for holders of main_settings with value True in that division who are at work.
        Dim req = "declare @devid int = dbo.shop_getdevbydevice('x')" & vbCrLf & "exec dbo.security_rightsrequest @right = 'main_settings', @need = 'True', @dev = @devid, @man = 0, @onwork = 1"
        ' Only manager 1 holds the right there.
        Assert.That(Rows(req, "mngID"), [Is].EqualTo({"1"}))
        ' The same request asking for the value False finds nobody.
        Assert.That(Rows(req.Replace("'True'", "'False'"), "mngID"), [Is].Empty)
        ' Saves a request template that sends main_settings requests from division 1 to manager 1,
        ' at priority 1.
        Assert.That(New SecurityRequestTemplates(0) With {.Right = "main_settings", .SourceDevision = 1, .DestManager = 1, .Priority = 1}.Save(), [Is].True)
        ' Ordered by stmpPriority, the first template resolves to the division's name, the
        ' destination manager and the author. The author is the logged-in administrator.
        Assert.That(Rows("select * from dbo.security_RequestTemplates where stmpRight = 'main_settings' order by stmpPriority", "otdName", "destManager", "Author").First(), [Is].EqualTo("Основное подразделение|Администратор|Администратор"))
        ' user_check for the seeded login returns 1.
        Assert.That(s.ExecuteScalar("exec dbo.user_check 'admin'", False, Nothing), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub RadioPlaylistRepeatsAPieceOnItsSchedule()
        ' A fresh group and an active ad in it, for the playlist to be built from.
        Dim g As New RadiosGroups(0) With {.Title = "Зал " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        Dim ad As New RadiosGroupAds(0) With {.Group = g.ID, .Title = "Акция", .Active = True}
        Assert.That(ad.Save(), [Is].True)
        ' The ad is scheduled at 10:00, twice, 30 apart.
        Assert.That(New RadioTime(0) With {.GroupAds = g.ID, .Content = ad.ID, .Time = New TimeSpan(10, 0, 0), .Count = 2, .Interval = 30, .Active = True}.Save(), [Is].True)
        ' The playlist for today repeats the piece once after the interval: 10:00, then 10:00 + 30
        ' minutes = 10:30, two entries as Count says.
        Assert.That(Rows(String.Format("exec dbo.web_radio_GetConfigPlaylistByGroup {0}, '{1}', 0", g.ID, Today.ToShortDateString), "begin", "title"),
                    [Is].EqualTo({"10:00:00|Акция", "10:30:00|Акция"}))
    End Sub

    ' Runs act with the content server stand-in on 9339 (the tests' web hosts), keeping its files in dir.
    Private Shared Sub WithWeb(act As Action(Of String), Optional port As Integer = 9339)
        ' A folder unique to this run under the temp path; GUID format "N" gives 32 hex digits
        ' with no hyphens.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-web-" & Guid.NewGuid().ToString("N"))
        ' Starts the content server under mono with the port and the quoted folder, in the test
        ' binaries' folder. UseShellExecute must be False for RedirectStandardOutput to work.
        Dim server = Process.Start(New ProcessStartInfo("mono", $"soldaro.contentserver.exe {port} ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True,
                                   .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            ' Blocks until the server prints its first line, so act runs only after the server has
            ' written output.
            server.StandardOutput.ReadLine()
            act(dir)
        Finally
            ' Runs even when act throws: the server is killed and its folder deleted with
            ' everything in it, so no process or files outlive the test.
            server.Kill()
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
    End Sub

    ''' <summary>
    ''' Instance members, both public and non-public, so that Member, Click and the reflective calls
    ''' reach private fields and handlers.
    ''' </summary>
    Private Const Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    ' Runs act with the tests' web hosts up; the message boxes it shows are closed and their texts given back.
    Private Shared Function Said(act As Action) As String
        ' texts collects the messages in the order seen; boxes remembers the boxes already read.
        ' The timer polls every 100 ms.
        Dim texts As New List(Of String), boxes As New List(Of Form), t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Only message-box forms not yet in boxes are taken, so a box still
                               ' closing is not read twice. ToList takes a snapshot before Close
                               ' changes Application.OpenForms.
                               For Each b In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm" AndAlso Not boxes.Contains(x)).ToList()
                                   ' The message text is read from the box's private msgbox_text
                                   ' field.
                                   texts.Add(CStr(b.GetType.GetField("msgbox_text", Flags).GetValue(b)))
                                   ' The box is recorded before it is closed. It is disposed only
                                   ' in the Finally below.
                                   boxes.Add(b) : b.Close()
                               Next
                           End Sub
        t.Start()
        ' act runs inside WithWeb, which ignores the folder. The timer is disposed and the boxes
        ' freed even when act throws.
        Try : WithWeb(Sub(dir) act()) : Finally : t.Dispose() : boxes.ForEach(Sub(b) b.Dispose()) : End Try
        ' Messages are joined with " | ": two boxes give "a | b", and no box gives "", which the
        ' Is.Empty checks rely on.
        Return String.Join(" | ", texts)
    End Function

    ''' <summary>
    ''' Gives the named field's value, falling back to a property of that name. When neither exists,
    ''' GetProperty returns Nothing and the GetValue call throws.
    ''' </summary>
    Private Shared Function Member(o As Object, name As String) As Object
        Dim fi = o.GetType().GetField(name, Flags)
        Return If(fi IsNot Nothing, fi.GetValue(o), o.GetType().GetProperty(name, Flags).GetValue(o))
    End Function

    ''' <summary>
    ''' Calls a private event handler as if raised, with sender Nothing and EventArgs.Empty. Its
    ''' second parameter must accept EventArgs, or Invoke throws.
    ''' </summary>
    Private Shared Sub Click(o As Object, handler As String)
        o.GetType().GetMethod(handler, Flags).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    <Test>
    Public Sub LogonWindowListsUsersFromThePortalAndMonitorContentIsListed()
        ' With the web host up, LoadData fills the control's private c_items. The portal lists
        ' exactly one user, whose login is admin.
        WithWeb(Sub(dir)
                    Dim u As New ctrlUsers
                    ' LoadData is non-public, so it is invoked by reflection, with no arguments.
                    GetType(ctrlUsers).GetMethod("LoadData", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(u, Nothing)
                    Dim items = CType(GetType(ctrlUsers).GetField("c_items", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(u), Collection)
                    Assert.That(items.Cast(Of ctrlUsers.UserData).Select(Function(x) x.login), [Is].EqualTo({"admin"}))
                End Sub)
        ' A monitor group with a unique title, to which one content item is added.
        Dim g As New MonitorsGroups(0) With {.Title = "Витрина " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        Assert.That(New MonitorsGroupAds(0) With {.Group = g.ID, .Title = "Скидки", .Position = 1}.Save(), [Is].True)
        ' Read back in position order, the group's content is the one item, shown with its
        ' author's name.
        Assert.That(Rows("select * from dbo.web_posmon_Content where [madsGroup] = " & g.ID & " order by [madsPosition], [madsID]", "madsTitle", "mngName"), [Is].EqualTo({"Скидки|Администратор"}))
    End Sub

    <Test>
    Public Sub HolidayIsAddedToTheCalendarAndRemoved()
        ' A fixed date. The delete first means no holiday exists on it, so Add really adds it and
        ' Delete really removes it.
        Dim day = New Date(2031, 1, 7)
        s.QueryExecute("delete from [dbo].[CalendarHolidays] where [hldDate] = @p0", day)
        Using f As New frmWorkCalendar
            ' The list is taken before the clicks and read again after each one.
            Dim list = CType(Member(f, "lstItems"), ListBox)
            CType(Member(f, "calDate"), DateTimePicker).Value = day
            ' btnAdd_Click adds calDate's date. The list then shows it as a short date in the
            ' current culture.
            Click(f, "btnAdd_Click")
            Assert.That(list.Items, Does.Contain(day.ToShortDateString))
            ' The holiday is selected by the same short-date text, which is what btnDelete_Click
            ' removes.
            list.SelectedItem = day.ToShortDateString
            Click(f, "btnDelete_Click")
            Assert.That(list.Items, Does.Not.Contain(day.ToShortDateString))
        End Using
    End Sub

    <Test>
    Public Sub NewAccessGroupIsSavedAndJoinsTheGroups()
        ' An unsaved group (ID 0) is put into the form's private c_group, so OK saves this very
        ' instance and gives it its ID.
        Dim g As New SecurityGroup(0)
        Using f As New frmSecurityGroup
            f.GetType().GetField("c_group", Flags).SetValue(f, g)
            CType(Member(f, "txtName"), Control).Text = "Кассиры " & Now.Ticks
            ' OK saves the typed name and fills g.ID.
            Click(f, "btnOK_Click")
            ' Reloaded by its new ID, the stored title equals what was typed.
            Assert.That(New SecurityGroup(g.ID).Title, [Is].EqualTo(CType(Member(f, "txtName"), Control).Text))
        End Using
        ' The registry keyed by the ID's string holds the very instance the form saved, not a
        ' copy.
        Assert.That(Rights.SecurityGroups(CStr(g.ID)), [Is].SameAs(g))
        ' The test's group is taken out of the shared registry, so later tests see it as before.
        Rights.SecurityGroups.Remove(CStr(g.ID))
    End Sub

    <Test>
    Public Sub EmployeesListShowsTheSeededAdministratorAsActiveUnderItsTown()
        Dim f As New frmManagers
        ' Fills the list without showing the form.
        f.ShowManagers()
        Dim rows = CType(f.Controls.Find("grdItems", True)(0), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow)
        ' The active filter is on and the seeded login "admin" is among the rows, checked together
        ' with AndAlso.
        Assert.That(CType(f.Controls.Find("chkActive", True)(0), CheckBox).Checked AndAlso rows.Any(Function(r) CStr(r.Cells("manUID").Value) = "admin"), [Is].True)
        ' The division tree has at least one top-level node.
        Assert.That(CType(f.Controls.Find("treeObject", True)(0), TreeView).Nodes.Count, [Is].GreaterThan(0))
        f.Dispose()
    End Sub

    <Test>
    Public Sub NewEmployeeIsRegisteredAndGetsAMailbox()
        ' Mod binds tighter than &, so the login is "t" plus the last eight digits of the ticks,
        ' e.g. ...123456789 gives "t23456789".
        Dim login = "t" & Now.Ticks Mod 100000000
        ' Saves a new worker with that login, a full name, a short name and a phone number.
        Assert.That(New Manager(0) With {.UID = login, .FullName = "Петров Пётр Ильич", .Name = "Петров П.", .Phone = "9160000000", .IsWorker = True}.Save(), [Is].True)
        ' The createuser script is a non-public static property of the POS assembly's resources.
        ' It is read by reflection.
        Dim createuser = GetType(Program).Assembly.GetType("soldaro.pos.My.Resources.Resources").GetProperty("createuser", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        ' String.Format puts the login into {0} and the password into {1} of the script, which the
        ' shared session then runs.
        s.Execute(String.Format(CStr(createuser.GetValue(Nothing)), login, "Pw-12345"), False, Nothing)
        ' A separate session logs in with the new login and password, proving the account works.
        Assert.That(New soldaro.services.Session().Login(Program.DefaultServer, login, "Pw-12345", "de"), [Is].True)
        WithWeb(Sub(dir)
                    ' With the web host up, the mail client is built with fixed arguments and
                    ' talks to the host.
                    Dim pdd As New YandexPDD("token", "user", "app", "company.example")
                    pdd.CreateAccount(login, "Pw-12345")
                    ' A second account under the same login throws an Exception whose Source is
                    ' "occupied".
                    Assert.That(Assert.Throws(Of Exception)(Sub() pdd.CreateAccount(login, "x")).Source, [Is].EqualTo("occupied"))
                    pdd.ChangePassword(login, "Pw-2")
                    ' The password change lands in the host's file for that mailbox,
                    ' web/mail/<login>@<domain>.txt, holding the new password only.
                    Assert.That(IO.File.ReadAllText(IO.Path.Combine(dir, "web", "mail", login & "@company.example.txt")), [Is].EqualTo("Pw-2"))
                End Sub)
    End Sub

    <Test>
    Public Sub ThePositionSetInTheCardIsWhatTheDriverPickerReads()
        Using f As New frmManager
            ' An unsaved manager is put into the private c_m, so OK saves it and fills its ID.
            f.GetType().GetField("c_m", Flags).SetValue(f, New Manager(0))
            ' Each pair is a control name and its text. The position box gets the driver position
            ' name that the lookup below searches for.
            For Each v In {({"txtLogin", "d" & Now.Ticks Mod 100000000}), ({"txtName", "Шофёров Иван"}), ({"txtShot", "Шофёров И."}), ({"txtPhone", "9160000001"}), ({"cmbDolgn", "Водитель"})}
                CType(Member(f, v(0)), Control).Text = v(1)
            Next
            Click(f, "btnOK_Click")
            ' Exactly one interface row for the saved ID has a position matching 'водитель%'.
            ' isnull treats a missing position as "", so no match.
            Assert.That(s.QueryValue("select count(*) from interf_Managers where mngID = @p0 and isnull([mngDolgn], '') like 'водитель%'", CType(Member(f, "c_m"), Manager).ID), [Is].EqualTo(1))
        End Using
    End Sub

    ' Доступ → Синхронизировать with no web role picked warns and publishes nothing.
    <Test>
    Public Sub EmployeeIsNotPublishedToTheWebWithoutARole()
        Dim text = ""
        Using f As New frmManager
            ' A new, unsaved manager, as in the previous test. No web role is set before
            ' publishing.
            f.GetType().GetField("c_m", Flags).SetValue(f, New Manager(0))
            For Each v In {({"txtLogin", "p" & Now.Ticks Mod 100000000}), ({"txtName", "Публикуемый Пётр"}), ({"txtShot", "Публикуемый П."}), ({"txtPhone", "9160000002"}), ({"cmbDolgn", "Водитель"})}
                CType(Member(f, v(0)), Control).Text = v(1)
            Next
            ' Said gives every message box the publish click raised, joined, so the assertion sees
            ' that only the one warning was shown.
            text = Said(Sub() Click(f, "btnPublish_Click"))
        End Using
        Assert.That(text, [Is].EqualTo("Невозможно опубликовать пользователя без выбранной роли."))
    End Sub

    <Test>
    Public Sub BatteryPricesAreKeptFromTheSettingsWindow()
        Using w As New frmProgramSettings
            ' The load handler is called directly, with no sender, so the settings tree fills
            ' without showing the window.
            w.GetType().GetMethod("frmProgramSettings_Load", Flags).Invoke(w, {Nothing, EventArgs.Empty})
            ' Single fails unless exactly one top-level node carries that title.
            Dim node = CType(Member(w, "treeItems"), TreeView).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Прием и утилизация АКБ")
            ' Selecting the node the way the tree's event would puts that page's control into the
            ' window's c_control.
            w.GetType().GetMethod("treeItems_AfterSelect", Flags).Invoke(w, {Nothing, New TreeViewEventArgs(node)})
            ' Two steps of Member: first the page control, then its grd grid.
            Dim grid = CType(Member(Member(w, "c_control"), "grd"), Xceed.Grid.GridControl)
            Dim row = grid.DataRows.AddNew()
            ' Price and discount are Decimals (D suffix), so in the check below they print as
            ' "5000" and "10".
            row.Cells("itmModel").Value = "Varta 60" : row.Cells("itmLowPrice").Value = 5000D : row.Cells("itmDiscount").Value = 10D
            ' EndEdit commits the new row to the grid before the save reads it.
            row.EndEdit()
            ' The FormClosing handler saves the page, so the battery prices are kept through the
            ' window's closing path.
            w.GetType().GetMethod("frmProgramSettings_FormClosing", Flags).Invoke(w, {Nothing, New FormClosingEventArgs(CloseReason.UserClosing, False)})
            ' Read back from the shop assembly, the discounts include model|price|discount for the
            ' new row.
            Assert.That(soldaro.shop.GoodAKB.GetDiscounts().Select(Function(d) $"{d.Title}|{d.Price}|{d.Discount}"), Does.Contain("Varta 60|5000|10"))
            ' The row is removed and closing runs once more, so the list of prices is stored again
            ' without it.
            row.Remove()
            w.GetType().GetMethod("frmProgramSettings_FormClosing", Flags).Invoke(w, {Nothing, New FormClosingEventArgs(CloseReason.UserClosing, False)})
        End Using
    End Sub

    <Test>
    Public Sub ScanFindsItsGoodByEanAndACommandReachesItsHandler()
        ' Inserts the code for good 777 only when it is missing. On a second run the existing row
        ' stays, whichever good it names.
        s.QueryExecute("insert into [dbo].[Barcode] ([bcData], [bcGood]) select @p0, @p1 from dual where not exists (select 1 from [dbo].[Barcode] where [bcData] = @p0)", "4600000000015", 777)
        ' The stored good is read back rather than assumed to be 777, so the check below matches
        ' whatever row the code already had.
        Dim seen As New List(Of String), got As GlobalBarcode.BarcodeDataEventArgs = Nothing, good = CStr(s.QueryValue("select bcGood from [dbo].[Barcode] where [bcData] = @p0", "4600000000015"))
        Dim history As GlobalBarcode.OnBarcodeHistoryEventHandler = Sub(h) seen.Add(h.memo)
        Dim scan As GlobalBarcode.OnBarcodeEventHandler = Sub(e) got = e
        ' Both handlers are attached before the emulated scans and detached in the Finally, so
        ' they do not run during other tests.
        AddHandler GlobalBarcode.OnBarcodeHistory, history
        AddHandler GlobalBarcode.OnBarcode, scan
        ' A command name unique to this run. arg records what its handler receives.
        Dim cmd = "T" & Now.Ticks, arg As String = Nothing
        ' Registers the handler under the command name. A scan of "DE:<cmd>:<arg>" is expected to
        ' reach it with the whole scanned text.
        GlobalBarcode.AddBarcodeCommand(cmd, New Action(Of GlobalBarcode.BarcodeDataEventArgs)(Sub(e) arg = e.Barcode))
        Try
            ' An EAN scan ending in CRLF, as a scanner sends it.
            GlobalBarcode.OnBarcodeEmulation("4600000000015" & vbCrLf)
            ' A command scan whose middle part names the registered command.
            GlobalBarcode.OnBarcodeEmulation($"DE:{cmd}:42")
        Finally
            RemoveHandler GlobalBarcode.OnBarcodeHistory, history
            RemoveHandler GlobalBarcode.OnBarcode, scan
            ' Unregisters the command by taking it out of the private static c_commands
            ' collection, keyed by its name.
            CType(GetType(GlobalBarcode).GetField("c_commands", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), Collection).Remove(cmd)
        End Try
        ' The last OnBarcode event is an EAN, and its goods are exactly the stored good.
        Assert.That(got.IsEAN AndAlso got.Goods.SequenceEqual({good}), [Is].True)
        Assert.That(arg, [Is].EqualTo($"DE:{cmd}:42"))
        ' Each scan is logged in history, in order, with its raw text, the first one still ending
        ' in CRLF.
        Assert.That(seen, [Is].EqualTo({"Штрих-код: 4600000000015" & vbCrLf, $"Штрих-код: DE:{cmd}:42"}))
    End Sub

    <Test>
    Public Sub UnclosedDayWarningNamesTheDivisionBehind()
        ' Leaves division 1 with only the report below, whose day is two days back, so the last
        ' closed day lags behind today.
        s.QueryExecute("delete from [dbo].[ReportDay] where [redDevision] = 1")
        s.QueryExecute("insert into [dbo].[ReportDay] ([redDay], [redDevision]) values (@p0, 1)", Today.AddDays(-2))
        ' Its rights (rep_closedayunlim ...) come from the reports part, joined for this test only: its own fixture joins it again.
        Dim dumped = Rights.RightsDefinotionsDumped.Count, reports As New soldaro.posreports.connector
        Rights.RegisterModule(reports)
        Try
            Using w As New frmUnClosedDay
                ' After 300 ms the tick stops the timer, so it fires only once, and then closes
                ' the warning window.
                Dim t As New Timer With {.Interval = 300}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       w.Close()
                                   End Sub
                t.Start()
                ' The timer closes the warning window after 300 ms, so this call returns.
                w.ShowWarning()
                ' The warning text names the lagging division in bold as "warehouse - division".
                Assert.That(CType(Member(w, "lblText"), Control).Text, Does.Contain("<b>Основной склад - Основное подразделение</b>"))
            End Using
        Finally
            ' Drops every rights definition owned by this reports instance, leaving the ones the
            ' fixture registered.
            Rights.RightsDefinotions.RemoveAll(Function(d) d.Module Is reports)
            ' Each pass removes one entry until the count is back to dumped: with 10 before and 13
            ' after, the loop runs three times.
            While Rights.RightsDefinotionsDumped.Count > dumped : Rights.RightsDefinotionsDumped.Remove(dumped + 1) : End While
            s.QueryExecute("delete from [dbo].[ReportDay] where [redDevision] = 1")
        End Try
    End Sub

    <Test>
    Public Sub CustomerDisplayGetsTheViewCommands()
        ' A monitor row is added, and SELECT @@IDENTITY returns its new ID in the same batch.
        Dim id = s.QueryValue("insert into [dbo].[Monitors] ([monTitle], [monIP], [monActive]) values (@p0, @p1, 1) SELECT @@IDENTITY", "Касса 1", "127.0.0.1")
        ' The workstation's device row (its devID is CompName()) now points at that monitor, which
        ' InitMonitor finds.
        s.QueryExecute("update [dbo].[DevisionDevices] set [devMonitor] = @p0 where [devID] = @p1", id, GlobalAutentification.CompName())
        Dim flag = GetType(PosMonitor).GetField("c_nomon", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        ' c_nomon is cleared, so InitMonitor does not skip the monitor; the Finally sets it back
        ' to True.
        flag.SetValue(Nothing, False)
        Try
            ' The content server listens on port 8887 for this test, instead of the default 9339.
            WithWeb(Sub(dir)
                        PosMonitor.InitMonitor()
                        Dim log = IO.Path.Combine(dir, "web", "display.log")
                        ' One deadline of 10 s for both waits, so a monitor that never writes
                        ' fails the assertion instead of hanging.
                        Dim t = Now.AddSeconds(10)
                        ' Waits until the display log exists, i.e. the monitor's first request has
                        ' reached the host.
                        While Not IO.File.Exists(log) AndAlso Now < t : Threading.Thread.Sleep(100) : End While
                        ' The url holds a space. The log below has to show it as "a b.jpg".
                        PosMonitor.SetView("image", New Specialized.NameValueCollection From {{"url", "a b.jpg"}})
                        ' Waits until the log has at least two lines, the first request and the
                        ' view command, or until the deadline.
                        While (Not IO.File.Exists(log) OrElse IO.File.ReadAllLines(log).Length < 2) AndAlso Now < t : Threading.Thread.Sleep(100) : End While
                        ' The first logged line is empty; the second holds act=image and the url
                        ' parameter.
                        Assert.That(IO.File.ReadAllLines(log), [Is].EqualTo({"", "act=image&url=a b.jpg"}))
                    End Sub, 8887)
        Finally
            ' The workstation no longer points at a monitor (devMonitor 0), so later code on this
            ' device finds none.
            s.QueryExecute("update [dbo].[DevisionDevices] set [devMonitor] = 0 where [devID] = @p0", GlobalAutentification.CompName())
            ' The static timer PosMonitor started is stopped, so it makes no requests after the
            ' server is gone.
            CType(GetType(PosMonitor).GetField("_c_timer", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), Timers.Timer).Stop()
            ' Clears the static monitor field, so a later InitMonitor starts from nothing.
            GetType(PosMonitor).GetField("c_mon", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
            flag.SetValue(Nothing, True)
        End Try
    End Sub

    ''' <summary>
    ''' Static non-public members, for Program's and PosMonitor's private statics reached by
    ''' reflection.
    ''' </summary>
    Private Const StaticFlags = Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic

    <Test>
    Public Sub ADroppedConnectionIsRestoredBehindTheRecoveryWindow()
        Dim seen As New List(Of String)
        ' On connection loss, the program's own ConnectionLost runs first. The handler then
        ' records whether the recovery window is visible and what its attempt label says.
        Dim lost As soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFailEventHandler =
            Sub(x, a)
                GetType(Program).GetMethod("ConnectionLost", StaticFlags).Invoke(Nothing, {x, a})
                Dim w = CType(GetType(Program).GetField("c_failwindow", StaticFlags).GetValue(Nothing), Form)
                seen.Add(w.Visible & "|" & CType(Member(w, "lblAttempt"), Control).Text)
            End Sub
        Dim back As soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFailCompletedEventHandler =
            Sub(x) GetType(Program).GetMethod("ConnectionRecovered", StaticFlags).Invoke(Nothing, {x})
        AddHandler soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFail, lost
        AddHandler soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFailCompleted, back
        Try
            ' The server-side id of the shared session's connection.
            Dim id = s.QueryValue("select connection_id()")
            Dim k As New soldaro.services.Session
            Assert.That(k.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True)
            ' A second session kills the shared session's connection, so the next query on it
            ' finds the connection dropped.
            k.Execute("kill " & CStr(id), False, Nothing)
            k.Close()
            ' The query after the kill still returns the seeded manager, so the session restored
            ' the connection.
            Assert.That(s.QueryValue("select count(*) from [dbo].[Managers] where [mngID] = @p0", 1), [Is].EqualTo(1))
            ' The loss was reported once, with the window shown at attempt 1.
            Assert.That(seen, [Is].EqualTo({"True|Попытка восстановления соединения: 1"}))
            ' Recovery cleared the window field.
            Assert.That(GetType(Program).GetField("c_failwindow", StaticFlags).GetValue(Nothing), [Is].Null)
        Finally
            ' Handlers come off in the Finally, so a later dropped connection does not append to
            ' this test's list.
            RemoveHandler soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFail, lost
            RemoveHandler soldaro.services.PubliFailProtectorEvents.SessionTotalConnectionFailCompleted, back
        End Try
    End Sub

    <Test>
    Public Sub ASupervisorOnDutyApprovesARightRequestThroughTheGateway()
        ' A worker with phone +79990000002. The gateway message below carries it without "+7", as
        ' 9990000002.
        Dim m = s.QueryValue("insert into [dbo].[Managers] ([mngUID], [mngName], [mngFullName], [mngEx], [mngRights], [mngPhone], [mngDolgn]) values (@p0, @p0, @p1, '<data />', 1, '+79990000002', '') SELECT @@IDENTITY", "sid" & Now.Ticks, "Сидоров Иван")
        ' A duty entry for today in division 1, which puts the worker on duty for the on-work
        ' filter.
        s.QueryExecute("insert into [dbo].[TabelAttendant] ([wtaManager], [wtaDate], [wtaDevision]) values (@p0, @p1, 1)", m, Today)
        Try
            WithWeb(Sub(dir)
                        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "web", "telegram"))
                        ' The answer file holds "1", which both workers below return as their
                        ' Result.
                        IO.File.WriteAllText(IO.Path.Combine(dir, "web", "telegram", "answer"), "1")
                        Using f As New frmRightsRefresh
                            ' The request's right, needed value, description and comment go
                            ' straight into the form's private fields.
                            For Each v In New Dictionary(Of String, Object) From {{"c_right", "main_settings"}, {"c_need", New String() {"True"}}, {"c_desc", "открытие настроек"}, {"c_comment", "Нужно поправить настройки кассы"}}
                                GetType(frmRightsRefresh).GetField(v.Key, Flags).SetValue(f, v.Value)
                            Next
                            ' Member returns Object, so .Checked is a late-bound call on the check
                            ' box.
                            Member(f, "chkOnWork").Checked = True
                            ' LoadManagers fills the grid. Each row's Tag holds a manager object,
                            ' with the ID and Room read below.
                            GetType(frmRightsRefresh).GetMethod("LoadManagers", Flags).Invoke(f, Nothing)
                            Dim row = CType(Member(f, "grdManagers"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(Member(r.Tag, "ID")) = CInt(m))
                            ' The worker found on duty has Room "1". That is the number the first
                            ' request is sent to.
                            Assert.That(Member(row.Tag, "Room"), [Is].EqualTo("1"))
                            ' Choosing the worker is done by setting c_manager to the row's
                            ' manager.
                            GetType(frmRightsRefresh).GetField("c_manager", Flags).SetValue(f, row.Tag)
                            Dim e As New ComponentModel.DoWorkEventArgs(Nothing)
                            ' The DoWork handler runs on this thread with a fresh DoWorkEventArgs,
                            ' so its Result can be read as soon as it returns.
                            GetType(frmRightsRefresh).GetMethod("wrkRequest_DoWork", Flags).Invoke(f, {Nothing, e})
                            Assert.That(e.Result, [Is].EqualTo("1"))
                        End Using
                        Using a As New frmAcceptRequest
                            ' The approval's reason and the manager (the new worker, reloaded) are
                            ' set directly, and its DoWork runs the same way as above.
                            GetType(frmAcceptRequest).GetField("c_reason", Flags).SetValue(a, "удаление пакета проверки")
                            GetType(frmAcceptRequest).GetField("c_manager", Flags).SetValue(a, New Manager(CInt(m)))
                            Dim e As New ComponentModel.DoWorkEventArgs(Nothing)
                            GetType(frmAcceptRequest).GetMethod("wrkRequest_DoWork", Flags).Invoke(a, {Nothing, e})
                            Assert.That(e.Result, [Is].EqualTo("1"))
                        End Using
                        ' requests.log holds one line per request sent, in order: the right
                        ' request first, then the approval.
                        Dim sent = IO.File.ReadAllLines(IO.Path.Combine(dir, "web", "telegram", "requests.log"))
                        ' "+" stands for a space in form encoding, so it is replaced before
                        ' unescaping: "открытие+настроек" becomes "открытие настроек".
                        Assert.That(Uri.UnescapeDataString(sent(0).Replace("+", " ")), Does.Contain("&number=1&").And.Contain("&what=открытие настроек&"))
                        ' The approval goes to the worker's phone without its "+7", with the
                        ' approval's reason as what.
                        Assert.That(Uri.UnescapeDataString(sent(1).Replace("+", " ")), Does.Contain("&number=9990000002&").And.Contain("&what=удаление пакета проверки&"))
                    End Sub)
        Finally
            s.QueryExecute("delete from [dbo].[TabelAttendant] where [wtaManager] = @p0", m)
            s.QueryExecute("delete from [dbo].[Managers] where [mngID] = @p0", m)
        End Try
    End Sub

    <Test>
    Public Sub AFailedQueryIsLoggedAndItsDetailsOpen()
        ' The private error list of the primary window.
        Dim lst = CType(Member(Program.PrimaryWindow, "lstError"), ListView)
        ' A query on a missing column fails, and ExecuteScalar gives Nothing.
        Assert.That(s.ExecuteScalar("select [nosuchcolumn] from [dbo].[Managers]", False, Nothing), [Is].Null)
        ' The failure's item is read from index 0, the first row of the list.
        Dim itm = lst.Items(0)
        ' The item's second column shows the session's last exception message.
        Assert.That(itm.SubItems(1).Text, [Is].EqualTo(s.LastException.Message))
        ' The Tag's exception reads "Ошибка SQL: " followed by the failing statement.
        Assert.That(CType(itm.Tag, Exception).Message, [Is].EqualTo("Ошибка SQL: select [nosuchcolumn] from [dbo].[Managers]"))
        Dim log = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "POS", "error.log")
        ' The log's length before the test, 0 when there is no log yet, so only text written after
        ' it is checked.
        Dim size = If(IO.File.Exists(log), IO.File.ReadAllText(log).Length, 0)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Every 300 ms, any window titled "Ошибка" is closed, and the timer
                               ' stops at the first such window.
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Ошибка").ToList() : t.Stop() : f.Close() : Next
                           End Sub
        Dim h = lst.Handle ' SelectedItems needs the list's handle
        ' Clears the selection first, so ShowError sees only the failure's item.
        lst.SelectedItems.Clear()
        itm.Selected = True
        t.Start()
        ' ShowError is called through Click, with sender Nothing and EventArgs.Empty, and opens
        ' the details window that the timer closes.
        Click(Program.PrimaryWindow, "ShowError")
        ' The text appended to error.log since the test began contains the failing statement.
        Assert.That(IO.File.ReadAllText(log).Substring(size), Does.Contain("Ошибка SQL: select [nosuchcolumn]"))
    End Sub

    <Test>
    Public Sub LockingTheSessionAsksForThePasswordAgain()
        ' The logout handler is called with a null sender and null arguments, as Invoke passes
        ' them.
        Program.PrimaryWindow.GetType().GetMethod("LogoutButton", Flags).Invoke(Program.PrimaryWindow, {Nothing, Nothing})
        Try
            ' After logging out, the program holds no session.
            Assert.That(Program.Session, [Is].Null)
            ' The session refuses a wrong password.
            Assert.That(s.Login(Program.DefaultServer, "admin", "wrong", "de"), [Is].False)
        Finally
            ' In the Finally, the shared session logs in again and is re-authorised, so every
            ' later test has a session even if the checks above failed.
            Assert.That(s.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True)
            GetType(GlobalAutentification).GetMethod("AuthoriseApplication", StaticFlags).Invoke(Nothing, {s})
        End Try
        ' The program's session is the same instance as the shared one, re-attached by
        ' AuthoriseApplication.
        Assert.That(Program.Session, [Is].SameAs(s))
    End Sub

    ' Runs DevisionServices.SwitchDevision, choosing the division named name in the selection window.
    Private Shared Sub SwitchTo(name As String)
        ' The tick polls every 300 ms. till is 15 s away; after it, any selection window still
        ' open is closed.
        Dim t As New Timer With {.Interval = 300}, till = Now.AddSeconds(15)
        AddHandler t.Tick, Sub()
                               ' For every division-selection window open, the named division is
                               ' double-clicked.
                               For Each f In Application.OpenForms.OfType(Of soldaro.shop.frmDevisionSelect)().ToList()
                                   Dim tree = CType(Member(f, "treeDevs"), TreeView)
                                   tree.ExpandAll()
                                   ' Divisions sit on the tree's second level, under their top
                                   ' nodes. First throws when no node has the name.
                                   Dim node = tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = name)
                                   ' EnsureVisible scrolls the node into view before its Bounds
                                   ' are read for the click point.
                                   node.EnsureVisible()
                                   ' A left double-click 2 pixels inside the node's top-left
                                   ' corner, given to the tree's own handler.
                                   f.GetType().GetMethod("treeDevs_MouseDoubleClick", Flags).Invoke(f, {tree, New MouseEventArgs(MouseButtons.Left, 2, node.Bounds.X + 2, node.Bounds.Y + 2, 0)})
                                   ' The window is closed only once the 15 s have passed.
                                   If Now > till Then f.Close()
                               Next
                           End Sub
        t.Start()
        ' Runs the division switch. The polling tick picks the division in the selection window it
        ' shows.
        soldaro.shop.DevisionServices.SwitchDevision()
        ' Disposed once the switch returns, so the tick stops clicking.
        t.Dispose()
    End Sub

    <Test>
    Public Sub SwitchingDivisionBindsTheWorkstationToIt()
        ' The current division's name is kept, to switch back to it afterwards.
        Dim name = "Отдел " & Now.Ticks, was = soldaro.shop.DevisionServices.CurrentDevision.Name
        ' An active division on warehouse 1, with an empty data element, so it is offered in the
        ' selection tree.
        Dim d = s.QueryValue("insert into [dbo].[Devision] ([otdName], [otdActive], [otdEx], [otdWarehouse]) values (@p0, 1, '<data />', 1) SELECT @@IDENTITY", name)
        Try
            SwitchTo(name)
            ' The workstation's device record now points at the new division.
            Assert.That(New soldaro.shop.DevisionDevice(GlobalAutentification.CompName()).Devision, [Is].EqualTo(CInt(d)))
            ' The user-name caption ends with " / " and the new division's name.
            Assert.That(Program.PrimaryWindow.lblUserName.Caption, Does.EndWith(" / " & name))
        Finally
            ' In the Finally the workstation switches back and the new division is deleted, even
            ' when a check failed.
            SwitchTo(was)
            s.QueryExecute("delete from [dbo].[Devision] where [otdID] = @p0", d)
        End Try
        ' After cleanup, the current division is the one from before the test.
        Assert.That(soldaro.shop.DevisionServices.CurrentDevision.Name, [Is].EqualTo(was))
    End Sub

    ' Runs a wizard page's PageValidating handler forward as Next does; gives its error text, "" when it lets the page go.
    Private Shared Function Forward(f As Form, handler As String) As String
        ' Event arguments for moving forward. The handler sets Valid, or an ErrorText when it
        ' refuses.
        Dim a As New DevExpress.XtraWizard.WizardPageValidatingEventArgs(DevExpress.XtraWizard.Direction.Forward)
        f.GetType().GetMethod(handler, Flags).Invoke(f, {Nothing, a})
        ' Gives "" when the page lets go, else the error followed by "!". "Не указана дата выпуска
        ' автомобиля" therefore comes back with a "!", and concatenated results stay apart.
        Return If(a.Valid, "", a.ErrorText & "!")
    End Function

    <Test>
    Public Sub CarPickedFromTheWebCatalogueIsRegisteredAndTakesARepairOrder()
        ' A new private client (type 1), who becomes the car's owner.
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clRegDate) values (1, 'Владелец авто', now()) SELECT @@IDENTITY"))
        Dim car As Cars = Nothing, errors As New List(Of Exception), failed = ""
        ' A make the picker saved before (its models still come from the catalogue), a model it has not.
        Assert.That(New ModelSelect.Mark With {.ID = 1002, .Title = "KIA"}.SaveLocal(), [Is].True)
        ' Model 2003 is deleted, so the picker has to take it from the catalogue and save it.
        s.QueryExecute("delete from CarModels where cmdID = 2003")
        WithWeb(Sub(dir)
                    ' The action registered for the wizard fills the VIN, passes the first page
                    ' and picks make, model, version and modification. A page that refuses closes
                    ' the wizard.
                    OnDialog(Of frmCreateAutomobile)(Sub(f)
                                                         ' "XTA" plus 14 digits: ticks mod 10^14 with D14
                                                         ' padding, e.g. 42 becomes 00000000000042, for 17
                                                         ' characters in all.
                                                         CType(Member(f, "txtVIN"), TextBox).Text = "XTA" & (Now.Ticks Mod 100000000000000L).ToString("D14")
                                                         failed = Forward(f, "WelcomeWizardPage1_PageValidating")
                                                         Dim ms = Member(f, "ctrlModel")
                                                         For Each c In {"cmbMark", "cmbModel", "cmbVariaion", "cmbMod"}
                                                             Dim cmb = CType(Member(ms, c), ComboBox)
                                                             ' Takes each box's first non-string item. For the
                                                             ' make box it must also be the one named like the
                                                             ' make saved above.
                                                             cmb.SelectedItem = cmb.Items.Cast(Of Object).First(Function(x) Not TypeOf x Is String AndAlso (c <> "cmbMark" OrElse x.ToString() = "KIA"))
                                                         Next
                                                         CType(Member(f, "txtDocName"), Control).Text = "KIA RIO"
                                                         ' Errors from both pages are kept in failed, which
                                                         ' becomes the message of the check on car.
                                                         failed &= Forward(f, "wip_PageValidating")
                                                         If failed <> "" Then f.Close()
                                                     End Sub, errors)
                    ' CreateCar runs the wizard for the client and gives the new car, or Nothing.
                    Using f As New frmCreateAutomobile With {.ClientAssign = cl}
                        car = f.CreateCar()
                    End Using
                End Sub)
        ' The dialog action's exceptions are collected, so a failure inside it shows here and not
        ' only as a Nothing car.
        Assert.That(errors, [Is].Empty)
        Assert.That(car, [Is].Not.Null, failed)
        ' The car holds the picked make, model, version and modification IDs and the client. Fuel
        ' and gearbox are 0, since this wizard set neither.
        Assert.That(Rows("select * from Cars where carID = " & car.ID, "carMark", "carModel", "carVariation", "carModification", "carClient", "carFuel", "carKPP"), [Is].EqualTo({$"1002|2003|3003|4004|{cl}|0|0"}))
        ' An order of type 0 in division 1, with the client as both client and payer, on the new
        ' car.
        Dim n As New soldaro.autoservice.WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1, .Client = cl, .Payer = cl, .Car = car.ID}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' Reloaded by ID, the order keeps the car.
        Assert.That(New soldaro.autoservice.WorkNaryad(n.ID).Car, [Is].EqualTo(car.ID))
    End Sub

    ' Каталог автомобилей → Конвертировать: the fuel and gearbox chosen are stored; the lists' first row ("не указано") is refused.
    <Test>
    Public Sub ConvertedCarKeepsTheChosenFuelAndGearboxAndRefusesTheFirstRow()
        ' Make, model, version and modification are inserted as a chain. Each insert gets the ID
        ' of the one before it from @@IDENTITY.
        Dim mark = s.QueryValue("insert into CarMarks (cmkTitle) values ('KIA') SELECT @@IDENTITY")
        Dim model = s.QueryValue("insert into CarModels (cmdMark, cmdTitle) values (@p0, 'Rio') SELECT @@IDENTITY", mark)
        Dim vr = s.QueryValue("insert into CarVariation (cvrModel, cvrTitle) values (@p0, 'IV') SELECT @@IDENTITY", model)
        Dim modif = CInt(s.QueryValue("insert into CarModification (ccmVariation, ccmTitle) values (@p0, '1.6') SELECT @@IDENTITY", vr))
        Dim car As Cars = Nothing
        Dim warned = Said(Sub()
                              ' The first convert, with no fuel chosen, is refused with a message.
                              ' Index 2 of both boxes is then chosen, and the second convert goes
                              ' through.
                              OnDialog(Of frmConvertToCar)(Sub(f)
                                                               CType(Member(f, "txtDocName"), Control).Text = "KIA RIO"
                                                               Click(f, "btnConvert_Click")
                                                               CType(Member(f, "cmbFuel"), ComboBox).SelectedIndex = 2
                                                               CType(Member(f, "cmbKPP"), ComboBox).SelectedIndex = 2
                                                               Click(f, "btnConvert_Click")
                                                           End Sub)
                              ' A new form's CreateCar converts to the modification, with a
                              ' 17-character VIN and year 2026.
                              car = New frmConvertToCar().CreateCar("Z94" & (Now.Ticks Mod 100000000000000L).ToString("D14"), 2026, 0, modif)
                          End Sub)
        ' Only the first convert warned, once.
        Assert.That(warned, [Is].EqualTo("Укажите вид топлива"))
        ' Joined to the fuel and gearbox tables, the car's stored values resolve to the titles at
        ' index 2 of the boxes.
        Assert.That(Rows("select * from Cars c join CarFuel f on f.cafID = c.carFuel join CarKPP k on k.cakID = c.carKPP where carID = " & car.ID, "cafTitle", "cakTitle"), [Is].EqualTo({"Дизель|Автоматическая"}))
    End Sub

    ' Бонусная система → Операции → Добавить → the card picker: Баланс is all the card's active points, Доступно those already in force.
    <Test>
    Public Sub CardPickerShowsTheBalanceAndThePointsInForce()
        ' The number is ticks mod 10^8 plus 2·10^8, so it lies between 200000000 and 299999999 and
        ' still fits an Integer.
        Dim c As New Cards(0) With {.Number = CInt(Now.Ticks Mod 100000000) + 200000000, .Client = 1}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' Two movements: 500 in force from today, 300 in force only in four days.
        For Each m In {New CardsIO With {.Card = c.ID, .Sum = 500, .Activate = Today}, New CardsIO With {.Card = c.ID, .Sum = 300, .Activate = Today.AddDays(4)}}
            ' Each movement is written with its own SaveSQL statement on the shared session.
            s.Execute(m.SaveSQL(), False, Nothing)
        Next
        Dim p As New CardSelect
        ' Searching by the card number must find exactly this card's row.
        p.DoSearch(CStr(c.Number))
        Dim row = Field(Of Xceed.Grid.GridControl)(p, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single()
        ' Free counts all active points, 500 + 300 = 800. The current balance counts only those
        ' already in force, 500.
        Assert.That({row.Cells("itmFree").Value, row.Cells("itmBalanceCur").Value}, [Is].EqualTo({800.0, 500.0}))
    End Sub

    ' Реализация → Без бонусной карты: a client's card is found by the 11-digit phone (the client card keeps it without its first digit),
    ' a client with none is issued one, an unknown phone is warned of.
    <Test>
    Public Sub BonusCardIsFoundOrIssuedByTheClientsPhone()
        ' A 10-digit number starting 916, with the last seven digits from the ticks.
        Dim phone = "916" & (Now.Ticks Mod 10000000).ToString("D7")
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clPhone, clRegDate) values (1, 'Без карты', @p0, now()) SELECT @@IDENTITY", phone))
        Dim got As New List(Of Cards)
        Dim warned = Said(Sub()
                              ' Three lookups: a seeded phone that has a card, "7" plus the new
                              ' client's phone, and a number that matches no one.
                              For Each p In {"79160000101", "7" & phone, "70000000000"}
                                  Using f As New frmCardAssign
                                      CType(Member(f, "txtPhone"), Control).Text = p
                                      Click(f, "btnOK_Click")
                                      ' After OK, the form's private c_card holds the card found
                                      ' or issued, or Nothing.
                                      got.Add(CType(Member(f, "c_card"), Cards))
                                  End Using
                              Next
                          End Sub)
        ' The seeded phone finds card 100001. The new client gets a card issued with a real ID.
        ' The unknown number leaves no card.
        Assert.That({got(0).Number, got(1).Client, got(1).ID > 0, got(2) Is Nothing}, [Is].EqualTo({100001, cl, True, True}))
        ' The only message shown names the unknown phone.
        Assert.That(warned, [Is].EqualTo("Клиент с телефоном 70000000000 не найден"))
    End Sub

    <Test>
    Public Sub CarSchemePictureIsUploadedAndShownOnTheOrdersDamageScheme()
        ' A blank 1140 × 605 PNG in a temp file. Its size is what the damage scheme must show.
        Dim png = IO.Path.GetTempFileName(), shown As Size
        Using b As New Bitmap(1140, 605)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        ' A new scheme. Its Edit opens the scheme dialog below.
        Dim sch As New CarSchemes(0, Nothing)
        WithWeb(Sub(dir)
                    OnDialog(Of frmCarScheme)(Sub(f)
                                                  ' The picture's path goes straight into the dialog's
                                                  ' private c_selected, as if it had been chosen.
                                                  f.GetType().GetField("c_selected", Flags).SetValue(f, png)
                                                  CType(Member(f, "txtTitle"), TextBox).Text = "Седан " & Now.Ticks
                                                  Click(f, "btnOK_Click")
                                              End Sub)
                    ' Edit returns True once the dialog saved the scheme with its picture
                    ' uploaded.
                    Assert.That(sch.Edit(), [Is].True)
                    OnDialog(Of soldaro.autoservice.frmNaryadInvoiceDamages)(Sub(f)
                                                                                 ' The template image the damage dialog loaded is
                                                                                 ' measured, then the dialog is closed.
                                                                                 shown = CType(f.GetType().GetField("c_template", Flags).GetValue(f), Image).Size
                                                                                 f.Close()
                                                                             End Sub)
                    Using f As New soldaro.autoservice.frmNaryadInvoiceDamages
                        ' An unsaved order on the new scheme opens the damage dialog.
                        f.EditDamages(New soldaro.autoservice.WorkNaryad(0) With {.CarScheme = sch.ID})
                    End Using
                End Sub)
        ' The temp picture is deleted before the check, so a failing check leaves no file behind.
        IO.File.Delete(png)
        ' The picture shown has the uploaded picture's size.
        Assert.That(shown, [Is].EqualTo(New Size(1140, 605)))
    End Sub

    <Test>
    Public Sub OrderOnACatalogueModelShowsTheDefaultSchemesPictureOnItsDamageScheme()
        ' The picker keeps a catalogue model with no scheme of its own: the model and its order are on the default scheme.
        Dim m As New ModelSelect.Model With {.ID = 2900000 + CInt(Now.Ticks Mod 100000), .Mark = 1, .Title = "Granta"}
        Assert.That(m.SaveLocal(), [Is].True, s.LastException?.Message)
        Dim shown As Size
        WithWeb(Sub(dir)
                    OnDialog(Of soldaro.autoservice.frmNaryadInvoiceDamages)(Sub(f)
                                                                                 shown = CType(f.GetType().GetField("c_template", Flags).GetValue(f), Image).Size
                                                                                 f.Close()
                                                                             End Sub)
                    Using f As New soldaro.autoservice.frmNaryadInvoiceDamages
                        ' The order's scheme is whatever scheme the saved model carries.
                        f.EditDamages(New soldaro.autoservice.WorkNaryad(0) With {.CarScheme = New CarModels(m.ID, Nothing).CarScheme})
                    End Using
                End Sub)
        ' The default scheme's picture shows at 1140 × 605.
        Assert.That(shown, [Is].EqualTo(New Size(1140, 605)))
    End Sub

    ' Продажи → Каталог моделей: a catalogue model the picker saved with no class matched (class 0) is listed under its make.
    <Test>
    Public Sub CatalogueModelWithNoClassMatchedIsListedUnderItsMake()
        ' The make with ID 1001 is saved locally. It is the parent row checked below.
        Assert.That(New ModelSelect.Mark With {.ID = 1001, .Title = "LADA"}.SaveLocal(), [Is].True)
        Dim m As New ModelSelect.Model With {.ID = 2800000, .Mark = 1001, .Title = "Vesta"}
        ' The model saved with no class.
        Assert.That(m.SaveLocal(), [Is].True, s.LastException?.Message)
        Using f As New frmCarMarks
            ' Show builds the grid, so its rows and detail grids exist.
            f.Show()
            ' Single fails unless exactly one row has Tag 1001. Its first detail grid holds that
            ' make's models.
            Dim dg = CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = 1001).DetailGrids(0)
            ' The detail grid is expanded before its rows are read.
            dg.Collapsed = False
            Assert.That(dg.DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)), Does.Contain(m.ID))
        End Using
    End Sub

    ' Продажи → Автомобили → two cars → Сменить модель: the version picked and confirmed with OK is given to both cars.
    <Test>
    Public Sub ModelPickedWithOkIsGivenToTheSelectedCars()
        ' Two cars with no model yet. Their IDs are listed for the action and for the check.
        Dim ids = Enumerable.Range(0, 2).Select(Function(i) CInt(s.QueryValue("insert into Cars (carAuthor, carTitle, carGosNumber) values ('admin', 'Лада Веста', '') SELECT @@IDENTITY"))).ToList()
        Dim errors As New List(Of Exception)
        WithWeb(Sub(dir)
                    OnDialog(Of frmModelSelect)(Sub(f)
                                                    ' The model dialog's picker control, whose four
                                                    ' boxes are filled in order.
                                                    Dim ms = Member(f, "ctrlModel")
                                                    For Each c In {"cmbMark", "cmbModel", "cmbVariaion", "cmbMod"}
                                                        Dim cmb = CType(Member(ms, c), ComboBox)
                                                        cmb.SelectedItem = cmb.Items.Cast(Of Object).First(Function(x) Not TypeOf x Is String AndAlso (c <> "cmbMark" OrElse x.ToString() = "KIA"))
                                                    Next
                                                    ' OK is pressed through the button. If the form is
                                                    ' still visible afterwards, it is closed so that the
                                                    ' action returns.
                                                    CType(Member(f, "btnOK"), Button).PerformClick()
                                                    If f.Visible Then f.Close() ' OK did nothing
                                                End Sub, errors)
                    ' The action is given both cars, as a list, and opens the model dialog once
                    ' for them.
                    Call New CarContextActionSwitchModel().DoAction(ids.Select(Function(i) New Cars(i)).ToList())
                End Sub)
        Assert.That(errors, [Is].Empty)
        ' Both cars get the same make, model, version and modification IDs: the ones picked once
        ' in the dialog.
        Assert.That(Rows($"select * from Cars where carID in ({ids(0)}, {ids(1)})", "carMark", "carModel", "carVariation", "carModification"), [Is].EqualTo({"1002|2003|3003|4004", "1002|2003|3003|4004"}))
        s.QueryExecute($"delete from Cars where carID in ({ids(0)}, {ids(1)})") ' the car list other tests click in stays short
    End Sub

    ' Продажи → Автомобили → one car → Сменить модель (the journal hands one car to the single-car action): the model dialog opens.
    <Test>
    Public Sub SwitchModelOfOneCarAsksForTheModel()
        Dim shown = False
        ' The action only notes that the dialog opened, then closes it.
        OnDialog(Of frmModelSelect)(Sub(f)
                                        shown = True
                                        f.Close()
                                    End Sub)
        ' One unsaved car, given directly rather than as a list.
        Call New CarContextActionSwitchModel().DoAction(New Cars(0))
        Assert.That(shown, [Is].True)
    End Sub

    ' The car card → its model link: the dialog opens on the car's version; another version picked there and the card's OK store it.
    <Test>
    Public Sub CarCardStoresTheVersionPickedInTheModelDialog()
        ' A make of its own, so that its versions are no other test's picks.
        Dim n = 4900000, other = n + 1, errors As New List(Of Exception)
        ' Make, model and version all get ID n, through three SaveLocal calls joined with AndAlso.
        Assert.That(New ModelSelect.Mark With {.ID = n, .Title = "ZAZ"}.SaveLocal() AndAlso New ModelSelect.Model With {.ID = n, .Mark = n, .Title = "VIDA"}.SaveLocal() AndAlso
                    New ModelSelect.Variation With {.ID = n, .Model = n, .Title = "I", .Years = "2012 - 2018"}.SaveLocal(), [Is].True)
        ' Two modifications of version n, with IDs n and n + 1, named "1.5 MT 1" and "1.5 MT 2".
        For Each v In {n, other}
            Assert.That(New ModelSelect.Modification With {.ID = v, .Variation = n, .Title = "1.5 MT " & (v - n + 1), .Years = "2012 - 2018", .Carcass = "седан", .Power = "109", .Volume = "1498"}.SaveLocal(), [Is].True)
        Next
        ' The car is stored on ID n for make, model, version and modification, so the model dialog
        ' opens on modification n.
        Dim id = CInt(s.QueryValue("insert into Cars (carAuthor, carTitle, carGosNumber, carVIN, carDocName, carYear, carMark, carModel, carVariation, carModification) values ('admin', 'ZAZ VIDA', '', @p0, 'ZAZ VIDA', 2014, @p1, @p1, @p1, @p1) SELECT @@IDENTITY",
                                   "Y6D" & (Now.Ticks Mod 100000000000000L).ToString("D14"), n))
        ' The car card's action registers the model dialog's action, opens the dialog through the
        ' model link, then confirms the card with OK.
        OnDialog(Of frmAutomobile)(Sub(f)
                                       OnDialog(Of frmModelSelect)(Sub(m)
                                                                       Dim cmb = CType(Member(Member(m, "ctrlModel"), "cmbMod"), ComboBox)
                                                                       ' The modification with ID other is picked; x.ID is
                                                                       ' read late-bound on each non-string item.
                                                                       cmb.SelectedItem = cmb.Items.Cast(Of Object).First(Function(x) Not TypeOf x Is String AndAlso x.ID = other)
                                                                       CType(Member(m, "btnOK"), Button).PerformClick()
                                                                       If m.Visible Then m.Close()
                                                                   End Sub, errors)
                                       f.GetType().GetMethod("lnkModel_LinkClicked", Flags).Invoke(f, {Nothing, Nothing})
                                       Click(f, "btnOK_Click")
                                       If f.Visible Then f.Close()
                                   End Sub, errors)
        ' Edit opens the car card, which runs both registered actions.
        Call New Cars(id).Edit()
        Assert.That(errors, [Is].Empty)
        ' After the card's OK, the stored modification is other, not n.
        Assert.That(CInt(s.QueryValue("select carModification from Cars where carID = @p0", id)), [Is].EqualTo(other))
        ' The car is deleted, so other tests' car lists stay as they were.
        s.QueryExecute("delete from Cars where carID = @p0", id)
    End Sub

    <Test>
    Public Sub CarClassIsAddedFromTheClassesList()
        ' The title is unique with Now.Ticks, so the count below is 1 only for this run's class.
        Dim title = "Класс " & Now.Ticks, errors As New List(Of Exception), listed = False
        ' The class dialog's action types the title and presses OK.
        OnDialog(Of frmCarClass)(Sub(f)
                                     CType(Member(f, "txtName"), TextBox).Text = title
                                     Click(f, "btnOK_Click")
                                 End Sub, errors)
        Using f As New frmCarClasses
            ' Add opens the class dialog and, after OK, the class list shows the new class.
            Click(f, "btnAdd_Click")
            listed = CType(Member(f, "lstItems"), ListBox).Items.Cast(Of CarClass).Any(Function(c) c.Title = title)
        End Using
        Assert.That(errors, [Is].Empty)
        ' Exactly one stored class has the title.
        Assert.That(CInt(s.QueryValue("select count(*) from CarClass where cclTitle = @p0", title)), [Is].EqualTo(1))
        Assert.That(listed, [Is].True)
    End Sub

    ' Каталог моделей → Классы автомобилей → Добавить → Закрыть: the added class is offered at once under a model's Изменить класс.
    <Test>
    Public Sub ClassAddedFromTheCatalogueIsOfferedUnderChangeClass()
        Dim title = "Класс " & Now.Ticks
        ' The class list's action adds a class through the nested class dialog, then closes the
        ' list.
        OnDialog(Of frmCarClasses)(Sub(f)
                                       OnDialog(Of frmCarClass)(Sub(d)
                                                                    CType(Member(d, "txtName"), TextBox).Text = title
                                                                    Click(d, "btnOK_Click")
                                                                End Sub)
                                       Click(f, "btnAdd_Click")
                                       f.Close()
                                   End Sub)
        Using m As New frmCarMarks
            ' The classes button opens the class list; after it closes, the model menu is rebuilt.
            Click(m, "btnClasses_Click")
            ' Change class offers the new title as one of its items.
            Assert.That(CType(Member(m, "mnuChangeClass"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text), Does.Contain(title))
        End Using
    End Sub

    <Test>
    Public Sub EmployeeWiFiAccessSetInTheCardIsReadBackByTheNextCard()
        ' The manager is unsaved; its login comes from the ticks, as in the earlier tests.
        Dim m As New Manager(0) With {.UID = "w" & Now.Ticks Mod 100000000}
        ' A hash of the password, made with the login, is set in the manager's data.
        m.SetEx("hash", soldaro.services.Protect.Crypt("Pw-12345", m.UID, m.UID))
        Dim read = False
        WithWeb(Sub(dir)
                    Using f As New frmManager
                        f.GetType().GetField("c_m", Flags).SetValue(f, m)
                        ' c_loading is False, so checking the box is taken as a user's change and
                        ' saved.
                        f.GetType().GetField("c_loading", Flags).SetValue(f, False)
                        ' Checking access with the web host up stores the employee's Wi-Fi access.
                        CType(Member(f, "chkAccess"), CheckBox).Checked = True
                    End Using
                    Using f As New frmManager
                        f.GetType().GetField("c_m", Flags).SetValue(f, m)
                        ' A second card with the same manager reads the setting back through
                        ' LoadWiFi.
                        f.GetType().GetMethod("LoadWiFi", Flags).Invoke(f, Nothing)
                        read = CType(Member(f, "chkAccess"), CheckBox).Checked
                    End Using
                End Sub)
        ' The second card shows access on.
        Assert.That(read, [Is].True)
    End Sub

    <Test>
    Public Sub PrivateClientIsRegisteredThroughTheWizardWithItsPhoneChecked()
        ' A 10-digit number starting 916. pinFocused records whether the PIN box had focus.
        Dim phone = "916" & (Now.Ticks Mod 10000000L).ToString("D7"), errors As New List(Of Exception), failed = "", pinFocused As Boolean
        OnDialog(Of soldaro.shop.frmClientCreateFL)(Sub(f)
                                                       CType(Member(f, "txtPhone"), Control).Text = phone
                                                       ' The phone page is validated first. Its error, if
                                                       ' any, becomes the message of the ok check.
                                                       failed = Forward(f, "WipPhone_PageValidating")
                                                       For Each t In {({"txtLastName", "Петров"}), ({"txtFirstName", "Пётр"}), ({"txtSecondName", "Ильич"})}
                                                           CType(Member(f, t(0)), Control).Text = t(1)
                                                       Next
                                                       CType(Member(f, "rbtM"), RadioButton).Checked = True
                                                       CType(Member(f, "calBirth"), DateTimePicker).Value = New Date(1985, 5, 15)
                                                       ' The address is set straight into c_address, as a
                                                       ' City, Street and House address.
                                                       f.GetType().GetField("c_address", Flags).SetValue(f, New lordetra.kladrapi.FiasAddress With {.City = "г. Москва", .Street = "ул. Тверская", .House = "д. 7"})
                                                       ' pic1 runs on picAddress, the way the address
                                                       ' picker's event would.
                                                       f.GetType().GetMethod("pic1", Flags).Invoke(f, {Member(f, "picAddress")})
                                                       ' Next, as the button does, to the PIN page, whose box has the keys typed next.
                                                       CType(Member(f, "wizPrimary"), DevExpress.XtraWizard.WizardControl).SetNextPage()
                                                       ' The phone-check control and its PIN box, inside
                                                       ' the wizard.
                                                       Dim pc = Member(f, "PhoneCheck1"), pin = CType(Member(pc, "txtPin"), Control)
                                                       pinFocused = pin.Focused
                                                       ' Application.DoEvents pumps messages while the SMS
                                                       ' worker runs, so its completion runs on this thread
                                                       ' before the PIN is read.
                                                       While CType(Member(pc, "wrkSendSms"), ComponentModel.BackgroundWorker).IsBusy
                                                           Application.DoEvents()
                                                       End While
                                                       ' The PIN the control generated (c_pin) is typed,
                                                       ' which completes the check.
                                                       pin.Text = CStr(Member(pc, "c_pin"))
                                                   End Sub, errors)
        Dim c As New soldaro.shop.Client(0, Nothing) With {.Type = 1}, ok As Boolean, id As Integer
        Using f As New soldaro.shop.frmClientCreateFL
            ok = f.CreateClient(c)
            ' Result?.ID gives 0 when no client was created.
            id = If(f.Result?.ID, 0)
        End Using
        Assert.That(errors, [Is].Empty)
        ' The PIN box already had focus on arrival at the page, before anything was typed.
        Assert.That(pinFocused, [Is].True)
        Assert.That(ok, [Is].True, failed)
        ' The client's name is the last, first and second names joined, and the phone is stored as
        ' typed.
        Assert.That(Rows("select * from Clients where clID = " & id, "clName", "clPhone"), [Is].EqualTo({"Петров Пётр Ильич|" & phone}))
        ' The phone-confirmed stamp is set, neither NULL nor DBNull.
        Assert.That(s.QueryValue("select clPhoneChecked from Clients where clID = @p0", id), [Is].Not.Null.And.Not.EqualTo(DBNull.Value))
    End Sub

    <Test>
    Public Sub RightClickOnACarRowOpensTheCarsActionsMenu()
        ' The next free carID, which the insert below uses.
        Dim id = CInt(s.QueryValue("select isnull(max(carID), 0) + 1 from Cars"))
        ' A car inserted with an explicit ID.
        s.QueryExecute("insert into Cars (carID, carAuthor, carTitle, carGosNumber) values (@p0, 'admin', 'Лада Веста', '')", id)
        Using f As New frmCars
            ' Show lays out the grid, so the row's cell Bounds are real.
            f.Show()
            Dim grid = CType(Member(f, "grdItems"), Xceed.Grid.GridControl)
            Dim cell = grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = id).Cells("itmModel")
            ' A refresh before reading the bounds.
            grid.Refresh()
            ' Right mouse button, 5 pixels from the cell's left edge, half way down.
            Dim b = cell.Bounds, at As New MouseEventArgs(MouseButtons.Right, 1, b.X + 5, b.Y + b.Height \ 2, 0)
            For Each m In {"OnMouseDown", "OnMouseUp"}
                ' OnMouseDown and OnMouseUp are protected on Control, so they are invoked by
                ' reflection on the grid: a full right click.
                GetType(Control).GetMethod(m, Flags).Invoke(grid, {at})
            Next
            Dim menu = CType(Member(f, "ctxActions"), ContextMenuStrip)
            ' The actions menu is visible, and its Tag is the clicked cell.
            Assert.That(menu.Visible AndAlso menu.Tag Is cell, [Is].True)
            ' The menu is closed, so it does not stay open after the test.
            menu.Close()
        End Using
    End Sub

    <Test>
    Public Sub CommunicationsWindowListsTheNumbersCallsAndSms()
        ' An 11-digit number: 7, then 916, then seven digits from the ticks.
        Dim phone = "7916" & (Now.Ticks Mod 10000000L).ToString("D7")
        ' A recorded call from that number, lasting 2 min 35 s.
        s.QueryExecute("insert into phonebase.dbo.Records (recFrom, recTo, recStart, recDuration, recOutside) values (@p0, '74950000000', now(), '00:02:35', 1)", phone)
        ' A delivered SMS to that number.
        s.QueryExecute("insert into phonebase.dbo.SMS (smsSource, smsDestination, smsMessage, smsStatus, smsOK) values ('Soldaro', @p0, 'Автомобиль готов', 'Доставлено', 1)", phone)
        Using f As New frmCommunications
            f.ShowByPhone(phone)
            Dim rows = CType(Member(f, "grdHistory"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow)
            ' EquivalentTo ignores order. The call is listed as incoming with an empty message;
            ' the SMS as outgoing, with its text.
            Assert.That(rows.Select(Function(r) $"{r.Cells("itmType").Value}|{r.Cells("itmDirection").Value}|{r.Cells("itmMessage").Value}"),
                        [Is].EquivalentTo({"Звонок|Входящий|", "SMS|Исходящий|Автомобиль готов"}))
        End Using
    End Sub

    ' Контрагенты → Создать → Юридическое лицо → ИНН → Заполнить: the card takes the organisation register's entry; an INN it lacks is warned of.
    <Test>
    Public Sub LegalEntityCardIsFilledFromTheRegisterByItsINN()
        Using f As New soldaro.shop.frmClientUL
            Dim warned = Said(Sub()
                                  ' The first INN is not in the register and warns. The second
                                  ' fills the card.
                                  For Each inn In {"7701000019", "7707083893"}
                                      ' The fill link is clicked once per INN, on the same card.
                                      CType(Member(f, "txtINN"), Control).Text = inn
                                      Click(f, "HyperlinkLabelControl1_Click")
                                  Next
                              End Sub)
            ' Only one message was shown: the one for the missing INN.
            Assert.That(warned, [Is].EqualTo("Не удалось найти информацию о предприятии в публичных источниках"))
            ' Name, OGRN, KPP and OKPO come from the second INN's register entry.
            Assert.That({"txtName", "txtOGRN", "txtKPP", "txtOKPO"}.Select(Function(n) CType(Member(f, n), Control).Text), [Is].EqualTo({"ПАО СБЕРБАНК", "1027700132195", "773601001", "00032537"}))
            ' The registration date comes from the same register entry.
            Assert.That(CType(Member(f, "calRegDate"), DateTimePicker).Value, [Is].EqualTo(New Date(2002, 8, 16)))
        End Using
    End Sub

    ' Контрагенты → Создать → Индивидуальный предприниматель → ИНН → its button: the name, OGRN and address come from the register, and OK saves a sole trader.
    <Test>
    Public Sub SoleTraderCardIsFilledFromTheRegisterByItsINN()
        ' Clients with this INN are deleted first, so exactly one is counted afterwards.
        s.QueryExecute("delete from [dbo].[Clients] where [clINN] = @p0", "770123456703")
        Dim c As New soldaro.shop.Client(0) With {.Type = 5}
        OnDialog(Of soldaro.shop.frmClientIP)(Sub(f)
                                                  CType(Member(f, "txtINN"), Control).Text = "770123456703"
                                                  ' The INN button raises no message. The OGRN date
                                                  ' comes from the register.
                                                  Assert.That(Said(Sub() Click(f, "txtINN_ButtonClick")), [Is].Empty)
                                                  Assert.That(CType(Member(f, "calOGRN"), DateTimePicker).Value, [Is].EqualTo(New Date(2014, 4, 15)))
                                                  ' An account number is typed before OK saves the
                                                  ' trader.
                                                  CType(Member(f, "txtNumber"), Control).Text = "40802810400000000001"
                                                  Click(f, "btnOK_Click")
                                              End Sub)
        ' Client type "5" edits the client through the registered dialog and returns True.
        Assert.That(CType(soldaro.shop.Program.ClientTypes("5"), soldaro.shop.ClientType).EditClient(c), [Is].True)
        ' The stored name and OGRN, joined with "|", are the register's values for this INN.
        Assert.That(s.QueryValue("select concat(clName, '|', clOGRN) from [dbo].[Clients] where [clINN] = @p0 and [clType] = 5", "770123456703"), [Is].EqualTo("ИП Смирнов Андрей Петрович|314774600123456"))
    End Sub

    ' Банки → Добавить → БИК, and the legal entity card's БИК: their button fills the bank from the bank directory; a code it lacks is warned of.
    <Test>
    Public Sub BankIsFilledByItsBIKOnTheBankCardAndTheClientCard()
        ' A bank with an empty code, which the bank card fills in.
        Dim bank As New soldaro.shop.OrganisationBank("", Nothing)
        Using ul As New soldaro.shop.frmClientUL
            Dim warned = Said(Sub()
                                  OnDialog(Of soldaro.shop.frmBank)(Sub(f)
                                                                        ' On the bank card, the first code is missing from
                                                                        ' the directory and warns; the second fills the
                                                                        ' bank.
                                                                        For Each bik In {"044525999", "044525225"}
                                                                            CType(Member(f, "txtBIK"), Control).Text = bik
                                                                            Click(f, "txtBIK_ButtonClick")
                                                                        Next
                                                                        f.Close()
                                                                    End Sub)
                                  ' EditBank runs the bank card on the bank object.
                                  Call New soldaro.shop.frmBank().EditBank(bank)
                                  ' On the legal entity card, the first code warns again and the
                                  ' second fills name and correspondent account.
                                  For Each bik In {"044525999", "044525187"}
                                      CType(Member(ul, "txtBIK"), Control).Text = bik
                                      ' Invoked with a null sender and null arguments, unlike the
                                      ' EventArgs.Empty that Click passes.
                                      ul.GetType().GetMethod("txtBIK_ButtonClick", Flags).Invoke(ul, {Nothing, Nothing})
                                  Next
                              End Sub)
            ' Two messages, in order: the bank card's wording, then the client card's.
            Assert.That(warned, [Is].EqualTo("Нет данных о банке с таким БИК. Проверьте корректность данных и повторите попытку. | Информация по данному БИК не найдена"))
            ' The bank object holds code, name, correspondent account and town from the directory.
            Assert.That({bank.ID, bank.Name, bank.KS, bank.Town}, [Is].EqualTo({"044525225", "ПАО СБЕРБАНК", "30101810400000000225", "Москва"}))
            ' The client card shows the second code's bank name and correspondent account.
            Assert.That({CType(Member(ul, "txtBankName"), Control).Text, CType(Member(ul, "txtCorr"), Control).Text}, [Is].EqualTo({"БАНК ВТБ (ПАО)", "30101810700000000187"}))
        End Using
    End Sub

    ' Контрагенты → Создать → Физическое лицо on the number of a saved client not yet confirmed: a call the PBX recorded from it confirms it without a PIN.
    <Test>
    Public Sub SavedClientWhoseNumberThePbxRecordedIsConfirmedWithoutAPin()
        ' A saved client with phone 9161110001 and no confirmation stamp.
        Dim c As New soldaro.shop.Client(0, Nothing) With {.Type = 1, .Name = "Звонков Иван Петрович", .FullName = "Звонков Иван Петрович", .Birth = New Date(1980, 3, 1), .Sex = 1, .Phone = "9161110001"}
        ' Name parts and an empty address are set in the client's data, next to the FIAS address
        ' below.
        For Each kv In {({"lastname", "Звонков"}), ({"firstname", "Иван"}), ({"secondname", "Петрович"}), ({"address", ""})}
            c.SetEx(kv(0), kv(1))
        Next
        ' The address is written into the client's data element.
        Call New lordetra.kladrapi.FiasAddress With {.City = "г. Москва", .Street = "ул. Тверская", .House = "д. 7"}.ToElement(c.Ex("data"))
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception), ok As Boolean
        OnDialog(Of soldaro.shop.frmClientCreateFL)(Sub(f)
                                                       CType(Member(f, "txtPhone"), Control).Text = "9161110001"
                                                       ' The wizard is filled with the saved client's
                                                       ' number. The phone page is then validated.
                                                       Forward(f, "WipPhone_PageValidating")
                                                   End Sub, errors)
        ' CreateClient runs with the web host up and returns True without a PIN being typed.
        WithWeb(Sub(dir) ok = New soldaro.shop.frmClientCreateFL().CreateClient(New soldaro.shop.Client(0, Nothing) With {.Type = 1}))
        Assert.That(errors, [Is].Empty)
        Assert.That(ok, [Is].True)
        ' The saved client now has its confirmation stamp.
        Assert.That(s.QueryValue("select clPhoneChecked from Clients where clID = @p0", c.ID), [Is].Not.Null.And.Not.EqualTo(DBNull.Value))
    End Sub

    ' Проводки of a document: its entries with the account (a sub-account 0 is none), the amount, contract, client, firm and author.
    <Test>
    Public Sub DocumentsEntriesListWithTheirAccountClientFirmAndAuthor()
        ' A random document GUID that links the entry.
        Dim doc = Guid.NewGuid()
        Dim firm = CInt(s.QueryValue("insert into Organisations (orgName) values ('ООО Проводки') SELECT @@IDENTITY"))
        Dim cl = CInt(s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Покупатель', 1, now()) SELECT @@IDENTITY"))
        ' Account 62, sub-account 1, sub-account 0, amount 500. The 0 adds no third part, so the
        ' account shows as "62.1".
        Assert.That(New Register(62, 1, 0, 500) With {.Link = doc, .Firm = firm, .Client = cl, .Contract = 7}.Save(), [Is].True)
        Dim got As New List(Of String)
        OnDialog(Of frmRegistersByObject)(Sub(f)
                                              ' For each row, the six columns are joined with "|".
                                              got.AddRange(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).
                                                  Select(Function(r) String.Join("|", {"itmSchet", "itmDeb", "itmCont", "itmClient", "itmFirm", "itmAuthor"}.Select(Function(c) r.Cells(c).Value))))
                                              f.Close()
                                          End Sub)
        ' Opens the dialog, whose action reads and closes it.
        frmRegistersByObject.ShowRegisterByObject(doc)
        ' One entry with the account, amount, contract, client, firm and the logged-in author.
        Assert.That(got, [Is].EqualTo({"62.1|500|7|Покупатель|ООО Проводки|Администратор"}))
    End Sub

    ' VIN box: a Cyrillic look-alike typed in the Russian layout becomes its Latin twin; a comma is no VIN character.
    <Test>
    Public Sub VinTakesCyrillicLookAlikesAsLatinAndRefusesAComma()
        Dim tb As New TextBox
        ' Attaches the VIN handling to a bare text box.
        AutomobileServices.VinTextbox(tb)
        Dim typed = "ХТАс".Select(Function(c)
                                     Dim e As New KeyPressEventArgs(c)
                                     ' OnKeyPress is protected, so it is invoked by reflection.
                                     ' The handler can change e.KeyChar.
                                     GetType(TextBox).GetMethod("OnKeyPress", Flags).Invoke(tb, {e})
                                     Return e.KeyChar
                                 End Function).ToArray()
        ' Four Cyrillic look-alikes, the last in lower case, come out as "XTAC": Latin and upper
        ' case.
        Assert.That(New String(typed), [Is].EqualTo("XTAC"))
        ' The comma makes the string fail as a VIN.
        Assert.That(AutomobileServices.ValidateVIN("XTAAB,CDEFGH12345"), [Is].False)
    End Sub

    ' A marking code's group 8005 (a four-digit identifier) holds the whole price.
    <Test>
    Public Sub MarkingCodeKeepsTheWholePriceOfGroup8005()
        ' Chr(&H1D) is the GS separator, which ends the serial (group 21). 8005 then has six
        ' digits of price.
        Dim md = GlobalBarcode.ParseDataMatrix("0104600000000015" & "21abc123" & Chr(&H1D) & "8005000150")
        ' All six digits are kept, leading zeros included.
        Assert.That(md.Rip8005, [Is].EqualTo("000150"))
    End Sub

    ' A movement type opened by an id that has no row is edited and saved as a new row.
    <Test>
    Public Sub DdsTypeOpenedByAnIdWithNoRowIsSavedAsANewOne()
        ' An ID 1000 above the largest stored one, so no row has it yet.
        Dim t As New DDSTypes(CInt(s.QueryValue("select ifnull(max(ddstID), 0) + 1000 from DDSTypes"))) With {.Title = "Вид " & Now.Ticks, .Mode = 1}
        ' Changed is read before Save, which then succeeds.
        Assert.That({t.Changed, t.Save()}, [Is].EqualTo({True, True}))
        ' Exactly one row has the title, stored under the ID the type was opened with.
        Assert.That(Rows("select * from DDSTypes where ddstTitle = '" & t.Title & "'", "ddstID"), [Is].EqualTo({CStr(t.ID)}))
    End Sub

    ' A new entry with no direct link stores none (NULL), not an empty GUID.
    <Test>
    Public Sub EntryWithoutADirectLinkStoresNone()
        Dim doc = Guid.NewGuid()
        ' The entry is saved with a Link and no DirectLink.
        Assert.That(New Register(62, 1, 0, 100) With {.Link = doc}.Save(), [Is].True, s.LastException?.Message)
        ' regDirectLink is NULL for the one entry with this Link.
        Assert.That(s.QueryValue("select count(*) from Register where regLink = @p0 and regDirectLink is null", doc.ToString), [Is].EqualTo(1))
    End Sub

    ' Брендирование picked from a form (SelectBranding): the stored brands are listed to pick from.
    <Test>
    Public Sub BrandPickerListsTheStoredBrands()
        ' Name, not Title, is set here. It is what the picker lists.
        Dim brand As New Brandings(0) With {.Name = "Бренд " & Now.Ticks}
        Assert.That(brand.Save(), [Is].True, s.LastException?.Message)
        Dim names As New List(Of String)
        ' The picker's action collects the listed names, then closes without picking.
        OnDialog(Of frmBrandings)(Sub(f)
                                      names.AddRange(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmName").Value)))
                                      f.Close()
                                  End Sub)
        ' Closing with no pick returns Nothing.
        Assert.That(Brandings.SelectBranding(), [Is].Null)
        Assert.That(names, Does.Contain(brand.Name))
    End Sub

    ' Новый автомобиль: a year of make left at 1900 (the box's floor, "not given") sends the user back to the page; no car is registered.
    <Test>
    Public Sub NewCarWithTheYearNotGivenIsSentBackAndNotRegistered()
        ' Make, model, version and modification as a chain, as in the convert test.
        Dim mark = s.QueryValue("insert into CarMarks (cmkTitle) values ('KIA') SELECT @@IDENTITY")
        Dim model = s.QueryValue("insert into CarModels (cmdMark, cmdTitle) values (@p0, 'Rio') SELECT @@IDENTITY", mark)
        Dim vr = s.QueryValue("insert into CarVariation (cvrModel, cvrTitle) values (@p0, 'IV') SELECT @@IDENTITY", model)
        Dim modif = CInt(s.QueryValue("insert into CarModification (ccmVariation, ccmTitle) values (@p0, '1.6') SELECT @@IDENTITY", vr))
        Dim vin = "XTA" & (Now.Ticks Mod 100000000000000L).ToString("D14")
        Using f As New frmCreateAutomobile
            ' The load handler is called directly, without showing the form.
            Click(f, "frmCreateAutomobile_Load")
            ' The modification is fixed, so only VIN, name and year are left for the page.
            f.SetFiexedModification(New CarModification(modif))
            CType(Member(f, "txtVIN"), TextBox).Text = vin
            CType(Member(f, "txtDocName"), Control).Text = "KIA RIO"
            ' 1900 is the box's floor, meaning the year is not given.
            CType(Member(f, "numYear"), NumericUpDown).Value = 1900
            ' The page refuses, and Forward adds "!" after the error.
            Assert.That(Forward(f, "wip_PageValidating"), [Is].EqualTo("Не указана дата выпуска автомобиля!"))
        End Using
        ' No car has this VIN.
        Assert.That(Rows("select * from Cars where carVIN = '" & vin & "'", "carID"), [Is].Empty)
    End Sub

    ' Роли сотрудника → Добавить on a workstation with another date format: the roles are stored for the days chosen.
    <Test>
    Public Sub RolesAddedOnAWorkstationOfAnotherCultureKeepTheirDays()
        ' The culture is saved, then restored in the Finally.
        Dim man = "роли" & Now.Ticks, was = Threading.Thread.CurrentThread.CurrentCulture
        Dim told = ""
        Try
            ' en-US writes dates month first, unlike the ones the program is set up with.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            told = Said(Sub()
                            Using f As New frmManagerAddRoles
                                ' Manager, role 1 and division 1 go straight into the form's
                                ' private fields, as strings.
                                For Each v In {({"c_manager", man}), ({"c_roles", "1"}), ({"c_devs", "1"})}
                                    f.GetType().GetField(v(0), Flags).SetValue(f, v(1))
                                Next
                                CType(Member(f, "calBegin"), DateTimePicker).Value = New Date(2026, 3, 2)
                                CType(Member(f, "calEnd"), DateTimePicker).Value = New Date(2026, 11, 30)
                                ' The finish handler runs with a fresh CancelEventArgs.
                                f.GetType().GetMethod("wizPrimary_FinishClick", Flags).Invoke(f, {Nothing, New ComponentModel.CancelEventArgs()})
                            End Using
                        End Sub)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = was
        End Try
        ' No message was shown.
        Assert.That(told, [Is].Empty)
        ' Begin is 2 March. End is 30 November at 23:59:59. Convert.ToString runs here in the
        ' restored culture, like the Rows formatting, so both texts match.
        Assert.That(Rows("select * from DevisionManagers where devmManager = '" & man & "'", "devmDeivision", "devmRole", "devmBegins", "devmEnds"),
                    [Is].EqualTo({"1|1|" & Convert.ToString(New Date(2026, 3, 2)) & "|" & Convert.ToString(New Date(2026, 11, 30, 23, 59, 59))}))
    End Sub

    ' Сотрудники: the division tree shows each town once with all its stores, though towns share their order (0 unless set) and stores come by short name.
    <Test>
    Public Sub ManagersTreeShowsEachTownOnceWithAllItsStores()
        ' All names end in the ticks, so only this run's towns are picked out of the tree.
        Dim t = Now.Ticks, towns As New List(Of Object), whs As New List(Of Object), devs As New List(Of Object)
        Try
            For Each town In {"Юг " & t, "Север " & t}
                ' Two towns. Both keep the default order of 0.
                towns.Add(s.QueryValue("insert into Towns (townTitle) values (@p0) SELECT @@IDENTITY", town))
            Next
            ' By short name the stores run: the first town's, the second town's, the first town's again.
            For Each w In {0, 1, 0}
                ' Short names end 0, 1, 2, so in name order the stores go south, north, south.
                whs.Add(s.QueryValue("insert into [dbo].[Warehouse] ([whName], [whShotName], [whTown]) values (@p0, @p0, @p1) SELECT @@IDENTITY", "Склад " & t & " " & whs.Count, towns(w)))
                ' Each store gets an active division, which the tree lists.
                devs.Add(s.QueryValue("insert into [dbo].[Devision] ([otdName], [otdActive], [otdEx], [otdWarehouse]) values ('Зал', 1, '<data />', @p0) SELECT @@IDENTITY", whs.Last()))
            Next
            Using f As New frmManagers
                ' BuildTree is private and invoked by reflection, without showing the form.
                f.GetType().GetMethod("BuildTree", Flags).Invoke(f, Nothing)
                Dim mine = CType(Member(f, "treeObject"), TreeView).Nodes.Cast(Of TreeNode).Where(Function(n) n.Text.EndsWith(" " & t))
                ' Each town appears once: south with two stores, north with one.
                Assert.That(mine.Select(Function(n) n.Text & ":" & n.Nodes.Count), [Is].EqualTo({"Юг " & t & ":2", "Север " & t & ":1"}))
            End Using
        Finally
            ' Divisions first, then stores, then towns, so each row's referrers are gone before it
            ' is deleted.
            devs.ForEach(Sub(d) s.QueryExecute("delete from [dbo].[Devision] where [otdID] = @p0", d))
            whs.ForEach(Sub(w) s.QueryExecute("delete from [dbo].[Warehouse] where [whID] = @p0", w))
            towns.ForEach(Sub(x) s.QueryExecute("delete from Towns where townID = @p0", x))
        End Try
    End Sub
End Class
