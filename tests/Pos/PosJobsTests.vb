Imports NUnit.Framework
Imports soldaro.pos

' The POS's jobs (§1-§3 of the job list) through its own classes and SQL against the stand-ins.
<TestFixture>
Public Class PosJobsTests
    Private s As soldaro.services.Session

    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True, CStr(s.LastException?.Message))
        GetType(GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    Private Function Rows(sql As String, ParamArray cols As String()) As List(Of String)
        Dim r As New List(Of String)
        Dim rd = s.ExecuteReader(sql, False, Nothing)
        Assert.That(s.LastException, [Is].Null, sql)
        While rd.Read
            r.Add(String.Join("|", cols.Select(Function(c) Convert.ToString(rd(c)))))
        End While
        rd.Close()
        Return r
    End Function

    <Test>
    Public Sub DdsTypeInGroupShowsItsMovementsOnTheMonitor()
        Dim t As New DDSTypes(0) With {.Title = "Аренда " & Now.Ticks, .Mode = 2}
        Assert.That(t.Save(), [Is].True)
        Dim g As New DDSTypeGroups(0) With {.Title = "Расходы " & Now.Ticks, .IsCalc = True}
        Assert.That(g.Save(), [Is].True)
        s.Execute(String.Format("insert into [dbo].[DDSTypeGroupEntry]([ddsgeGroup], [ddsgeEntry]) values({0}, {1})", g.ID, t.ID), False, Nothing)
        Assert.That(Rows(String.Format("exec dbo.dds_GroupEntryEdit {0}", g.ID), "ddstTitle", "ddsgeID").Single(Function(x) x.StartsWith(t.Title)), [Does].Not.EndWith("|"))
        Assert.That(New DDS(0) With {.Type = t.ID, .Sum = 700, .Direction = False, .[Date] = Now}.Save(), [Is].True)
        Dim p = String.Format("1, '{0}', '{0} 23:59:59', -1, -1", Today.ToShortDateString)
        Dim m = Rows("exec dbo.dds_MonitorEntrysIO " & p, "ddstID", "ddstTitle", "ddstMode", "ddsinSum", "ddsoutSum")
        Assert.That(m, Does.Contain($"{t.ID}|{t.Title}|1|0|700").And.Contain($"{g.ID}|{g.Title}|0|0|700"))
        Assert.That(Rows(String.Format("exec [dbo].[dds_MonitorEntryIODetailsGroup] {1}, {0}", p, g.ID), "ddsSum"), [Is].EqualTo({"700"}))
        Assert.That(Rows("select * from dbo.dds_Types where ddstID = " & t.ID, "ddsmTitle"), [Is].EqualTo({"Расход"}))
    End Sub

    <Test>
    Public Sub DayReportClosesTheDayOnce()
        s.Execute("delete from ReportDay where redDevision = 1", False, Nothing)
        Assert.That(Rows("exec dbo.closeday_status 1", "otdID"), Does.Contain("1"))
        Assert.That(CloseDay.DoDayClose(1), [Is].True)
        Assert.That(Rows("exec dbo.closeday_status 1", "otdID", "toclose").Single(Function(x) x.StartsWith("1|")), Does.Contain(Today.AddDays(1).ToShortDateString))
        Assert.That(Rows("exec dbo.closeday_preclosecheck 1", "prLevel"), [Is].EqualTo({"1"}))
    End Sub

    <Test>
    Public Sub WeeklyScheduleGivesTheDayEnd()
        Dim w As New WorkTime(0) With {.Scope = 0, .Post = 99, .WeekDay = Weekday(Today, FirstDayOfWeek.Monday), .Begin = New TimeSpan(9, 0, 0), .Ends = New TimeSpan(18, 30, 0)}
        Assert.That(w.Save(), [Is].True)
        Assert.That(s.ExecuteScalar("select dbo.worktime_dayend(99, getdate())", False, Nothing), [Is].EqualTo(New TimeSpan(18, 30, 0)))
        Assert.That(Rows("select * from dbo.worktime_List where wrtPost = 99 and wrtScope = 0", "wrtID", "mngName"), Does.Contain(w.ID & "|Администратор"))
    End Sub

    <Test>
    Public Sub RolesToggleInAndOutOfAGroup()
        Dim g As New ManagerRolesGroups(0) With {.Title = "Касса " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        Assert.That({s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing), s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing)}.Select(Function(x) CBool(x)), [Is].EqualTo({True, False}))
        s.ExecuteScalar($"exec dbo.roles_ToggleGroupEntry {g.ID}, 1", False, Nothing)
        Assert.That(Rows($"exec dbo.roles_GetGroupRoles {g.ID}", "dmrID", "mgeID").Single(Function(x) x.StartsWith("1|")), [Does].Not.EndWith("|"))
    End Sub

    <Test>
    Public Sub RightHoldersAreFoundForARequest()
        Assert.That(Rows("exec dbo.security_rightstate 'main_settings'", "mngFullName", "secTitle", "resValue"), Does.Contain("Администратор|Администраторы|True"))
        Dim a As New ManagersAccess(0) With {.Manager = 1, .Devision = 1, .Shop = 1, .Role = 1}
        Assert.That(a.Save(), [Is].True)
        Assert.That(Rows("select * from dbo.managers_access where macManager = 1", "otdName", "secTitle"), Does.Contain("Основное подразделение|Администраторы"))
        Dim req = "declare @devid int = dbo.shop_getdevbydevice('x')" & vbCrLf & "exec dbo.security_rightsrequest @right = 'main_settings', @need = 'True', @dev = @devid, @man = 0, @onwork = 1"
        Assert.That(Rows(req, "mngID"), [Is].EqualTo({"1"}))
        Assert.That(Rows(req.Replace("'True'", "'False'"), "mngID"), [Is].Empty)
        Assert.That(New SecurityRequestTemplates(0) With {.Right = "main_settings", .SourceDevision = 1, .DestManager = 1, .Priority = 1}.Save(), [Is].True)
        Assert.That(Rows("select * from dbo.security_RequestTemplates where stmpRight = 'main_settings' order by stmpPriority", "otdName", "destManager", "Author").First(), [Is].EqualTo("Основное подразделение|Администратор|Администратор"))
        Assert.That(s.ExecuteScalar("exec dbo.user_check 'admin'", False, Nothing), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub RadioPlaylistRepeatsAPieceOnItsSchedule()
        Dim g As New RadiosGroups(0) With {.Title = "Зал " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        Dim ad As New RadiosGroupAds(0) With {.Group = g.ID, .Title = "Акция", .Active = True}
        Assert.That(ad.Save(), [Is].True)
        Assert.That(New RadioTime(0) With {.GroupAds = g.ID, .Content = ad.ID, .Time = New TimeSpan(10, 0, 0), .Count = 2, .Interval = 30, .Active = True}.Save(), [Is].True)
        Assert.That(Rows(String.Format("exec dbo.web_radio_GetConfigPlaylistByGroup {0}, '{1}', 0", g.ID, Today.ToShortDateString), "begin", "title"),
                    [Is].EqualTo({"10:00:00|Акция", "10:30:00|Акция"}))
    End Sub

    <Test>
    Public Sub LogonWindowListsUsersFromThePortalAndMonitorContentIsListed()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-web-" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("mono", $"soldaro.contentserver.exe 9339 ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True,
                                   .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            server.StandardOutput.ReadLine()
            Dim u As New ctrlUsers
            GetType(ctrlUsers).GetMethod("LoadData", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(u, Nothing)
            Dim items = CType(GetType(ctrlUsers).GetField("c_items", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(u), Collection)
            Assert.That(items.Cast(Of ctrlUsers.UserData).Select(Function(x) x.login), [Is].EqualTo({"admin"}))
        Finally
            server.Kill()
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
        Dim g As New MonitorsGroups(0) With {.Title = "Витрина " & Now.Ticks}
        Assert.That(g.Save(), [Is].True)
        Assert.That(New MonitorsGroupAds(0) With {.Group = g.ID, .Title = "Скидки", .Position = 1}.Save(), [Is].True)
        Assert.That(Rows("select * from dbo.web_posmon_Content where [madsGroup] = " & g.ID & " order by [madsPosition], [madsID]", "madsTitle", "mngName"), [Is].EqualTo({"Скидки|Администратор"}))
    End Sub
End Class
