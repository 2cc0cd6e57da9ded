Imports NUnit.Framework
Imports soldaro.pos

' The POS (006) against the SQL Server stand-in: the logon path, bonus cards, finance periods.
<TestFixture>
Public Class PosTests
    ''' <summary>
    ''' Session shared by every test in the fixture; it is opened once by LogOn and then reused, so
    ''' tests run against the same connection and user.
    ''' </summary>
    Private s As soldaro.services.Session

    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' If the login fails, the session's last exception message becomes the failure text, so
        ' the reason for a refused logon shows in the test output.
        Assert.That(s.Login(Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
    End Sub

    <Test>
    Public Sub SeededAdministratorLogsOn()
        Dim userIn = False
        AddHandler GlobalAutentification.UserIn, Sub(x) userIn = True
        Assert.That(GlobalAutentification.CanEnter(s), [Is].True)
        Assert.That(GlobalAutentification.SetRole(s), [Is].True)
        ' AuthoriseApplication is not public, so it is invoked through reflection as a static
        ' method with the session as its only argument; the asserts after it expect it to have set
        ' Program.Session and the current security group.
        GetType(GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        Assert.That(Program.Session, [Is].SameAs(s))
        Assert.That(userIn AndAlso Rights.CurrentSecurityGroup IsNot Nothing, [Is].True)
    End Sub

    <Test>
    Public Sub CardPointsCountOnlyActiveMovementsInForce()
        ' The other tests call this test as their setup, so each runs the full logon handshake
        ' first.
        SeededAdministratorLogsOn()
        ' The card number is one above the highest existing number, or 900001 when the table has
        ' no cards, so the new card does not clash with an existing one.
        Dim c As New Cards(0) With {.Number = CInt(s.ExecuteScalar("select isnull(max(cardNumber), 900000) + 1 from [dbo].[Cards]", False, Nothing)), .Client = 1}
        Assert.That(c.Save(), [Is].True)
        Dim sqls As New Specialized.StringCollection
        ' Only the first two movements are active and already in force, so the free balance is 100
        ' - 30 = 70; the inactive 50 and the 40 that starts in five days must both be left out.
        For Each m In {New CardsIO(0) With {.Card = c.ID, .Sum = 100, .Active = True, .Activate = Now.AddDays(-1)},
                       New CardsIO(0) With {.Card = c.ID, .Sum = -30, .Active = True, .Activate = Now.AddDays(-1)},
                       New CardsIO(0) With {.Card = c.ID, .Sum = 50, .Active = False, .Activate = Now.AddDays(-1)},
                       New CardsIO(0) With {.Card = c.ID, .Sum = 40, .Active = True, .Activate = Now.AddDays(5)}}
            sqls.Add(m.SaveSQL())
        Next
        ' The statements from SaveSQL are run together in one ExecuteCollection call.
        Assert.That(s.ExecuteCollection(sqls, False), [Is].True)
        Assert.That(c.GetBalanceFree(), [Is].EqualTo(70))
        Assert.That(Cards.GetStatus(c.Number), [Is].EqualTo(Cards.NumberStatus.onhands))
        c.Active = False : c.Save()
        Assert.That(Cards.GetStatus(c.Number), [Is].EqualTo(Cards.NumberStatus.Blocked))
        Assert.That(Cards.GetStatus(-1), [Is].EqualTo(Cards.NumberStatus.NotIssued))
        ' Bals picks the word form that fits the count: 1 and 21 take the singular, 3 the form
        ' used after two to four, and 11 the plural; BalsRod gives the genitive forms.
        Assert.That({Cards.Bals(1), Cards.Bals(3), Cards.Bals(11), Cards.Bals(21), Cards.BalsRod(1), Cards.BalsRod(25)},
                    [Is].EqualTo({"1 балл", "3 балла", "11 баллов", "21 балл", "1 балла", "25 баллов"}))
    End Sub

    ' The holder of a division role is found though nothing has listed the managers yet, as on a fresh start.
    <Test>
    Public Sub DivisionRoleHolderIsFoundBeforeTheManagersAreListed()
        SeededAdministratorLogsOn()
        Dim role = CInt(s.QueryValue("select ifnull(max(devmRole), 0) + 1 from DevisionManagers"))
        s.QueryExecute("insert into DevisionManagers (devmDeivision, devmManager, devmRole, devmBegins, devmEnds) values (1, 'admin', @p0, '2000-01-01', '2100-01-01')", role)
        Dim cache = Function(name As String) GetType(ManagersService).GetField(name, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        ' Both static caches are emptied through reflection, c_managers to Nothing and c_devroles
        ' to a fresh empty instance, so GetManagerAppRole has to read the new role row from the
        ' database.
        cache("c_managers").SetValue(Nothing, Nothing)
        cache("c_devroles").SetValue(Nothing, Activator.CreateInstance(cache("c_devroles").FieldType))
        Assert.That(ManagersService.GetManagerAppRole(1, role, Today)?.UID, [Is].EqualTo("admin"))
    End Sub

    <Test>
    Public Sub ManualCardPostingDialogAnswersCancelAndOk()
        Using f As New frmCardIOManual
            f.Show()
            f.CancelButton.PerformClick()
            ' DialogResult follows the last button clicked, so Cancel is seen first and then OK.
            Assert.That(f.DialogResult, [Is].EqualTo(DialogResult.Cancel))
            f.AcceptButton.PerformClick()
            Assert.That(f.DialogResult, [Is].EqualTo(DialogResult.OK))
        End Using
    End Sub

    <Test>
    Public Sub PeriodLockCanBeRefusedAndCloseRunsAcceptedSql()
        SeededAdministratorLogsOn()
        s.Execute("exec dbo.period_create", False, Nothing)
        Dim fp = FinancePeriod.CreateByDate(Today)
        ' If no stored period covers today, the first day of the same month next year is tried.
        If fp.IsNew Then fp = FinancePeriod.CreateByDate(New Date(Today.Year + 1, Today.Month, 1))
        Assert.That(fp, [Is].Not.Null)
        Dim refused As List(Of Exception) = Nothing
        AddHandler fp.PeriodCloseCanceled, Sub(e) refused = e
        Dim refuse As FinancePeriod.PeriodLockingEventHandler = Sub(e)
                                                                     e.cancel = True
                                                                     e.exceptions.Add(New Exception("open documents"))
                                                                 End Sub
        AddHandler FinancePeriod.PeriodLocking, refuse
        fp.PeriodLock(True)
        RemoveHandler FinancePeriod.PeriodLocking, refuse
        ' This passes only when the period stayed unlocked and the cancel event delivered the
        ' handler's "open documents" exception first.
        Assert.That(fp.Locked OrElse refused Is Nothing OrElse refused(0).Message <> "open documents", [Is].False)
        fp.PeriodLock(True)
        Assert.That(fp.Locked, [Is].True)
        ' The accepted SQL writes an XML value with t = 1 into perEx, which GetEx("t") reads back
        ' after closing.
        Dim accept As FinancePeriodEvents.FinancePerdiodAcceptEventHandler = Sub(ByRef e) e.SQL.Add("update [dbo].[FinancePeriod] set perEx = '<data><t>1</t></data>' where perID = " & e.Period.ID)
        AddHandler FinancePeriodEvents.FinancePerdiodAccept, accept
        fp.ClosePeriod(True)
        RemoveHandler FinancePeriodEvents.FinancePerdiodAccept, accept
        Assert.That(fp.Closed AndAlso fp.GetEx("t") = "1", [Is].True)
        ' The period is reopened and unlocked so a later run starts from the same state.
        fp.UnClosePeriod() : fp.PeriodUnLock(True)
        Assert.That(fp.Closed OrElse fp.Locked, [Is].False)
    End Sub
End Class
