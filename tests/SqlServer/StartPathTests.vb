Imports NUnit.Framework
Imports soldaro.services

' The start path's SQL, as the POS sends it, through Session and the SQL Server stand-in
' (stubs/SqlServer/start-db.sh, tests/app.config), logged in as the seeded administrator.
<TestFixture>
Public Class StartPathTests
    Private s As Session
    ''' <summary>
    ''' The computer name is kept lower-case; AuthorisationBindsTheWorkstation sends it upper-case
    ''' to security_login and lower-case to the lookups, so those lookups must find the workstation
    ''' whatever case it was bound in.
    ''' </summary>
    Private ReadOnly comp As String = SystemInformation.ComputerName.ToLower()

    <OneTimeSetUp>
    Public Sub LogIn()
        s = New Session With {.ApplicationEx = "tests"}
        ' The server address is the first entry of FailProtector("primary"). On a failed login the
        ' assertion message carries the session's last error, and every test in the fixture shares
        ' this one session.
        Assert.That(s.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
    End Sub
    <OneTimeTearDown>
    Public Sub LogOut()
        s.Close()
    End Sub

    ''' <summary>
    ''' Runs one statement for a single value and fails the test at once if the session recorded an
    ''' error, with the statement as the message, so no test goes on with a value from a failed
    ''' query.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Dim v = s.ExecuteScalar(sql, False, Nothing)
        Assert.That(s.LastException, [Is].Null, sql)
        Return v
    End Function

    <Test>
    Public Sub LogonChecksPassForTheAdministrator()
        Assert.That(CBool(Scalar("select dbo.tabel_canenter(suser_sname())")), [Is].True)
        ' The role found for this workstation must exist exactly once among the security groups.
        Dim role = CInt(Scalar("select dbo.manager_getrole('" & comp & "')"))
        Assert.That(CInt(Scalar("select count(*) from [dbo].[SecurityGroups] where secID = " & role)), [Is].EqualTo(1))
        ' An unknown workstation name yields -1 rather than a null or an error.
        Assert.That(CInt(Scalar("select dbo.manager_getrole('no-such-pc')")), [Is].EqualTo(-1))
        ' The administrator must have no disablepassword flag set to 'True' in the XML of mngEx.
        Assert.That(CInt(Scalar("select count(*) from Managers where mngUID like suser_sname() and mngEx.value('(data/disablepassword)[1]', 'varchar(10)') = 'True'")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AuthorisationBindsTheWorkstation()
        ' The name goes in upper-case here while shop_getdevbydevice below gets it lower-case, and
        ' the device it finds must be the one recorded as the administrator's last place.
        s.Execute("exec security_login '" & comp.ToUpper() & "'", False, Nothing)
        Assert.That(s.LastException, [Is].Null)
        Dim dev = CInt(Scalar(String.Format("select dbo.shop_getdevbydevice('{0}')", comp)))
        Assert.That(dev, [Is].GreaterThan(0))
        Assert.That(Scalar("select mngLastPlace from Managers where mngUID like suser_sname()"), [Is].EqualTo(dev))
        Assert.That(Scalar("select whName + ' / ' + otdName from Devision" & vbCrLf & "inner join Warehouse on whID = otdWarehouse" & vbCrLf & $"where otdID = dbo.shop_getdevbydevice('{comp}')"), Does.Contain(" / "))
        ' Neither the monitor procedure nor closeday_warning may return a row for this freshly
        ' bound workstation.
        Dim r = s.ExecuteReader($"exec dbo.web_posmonitor_getmonitor '{comp}'", False, Nothing)
        Assert.That(r.Read(), [Is].False)
        r = s.ExecuteReader("exec [dbo].[closeday_warning]", False, Nothing)
        Assert.That(r.Read(), [Is].False)
    End Sub

    <Test>
    Public Sub AuthorityCheckReadsRussianDates()
        ' The date is written in the current culture's short date form and compared with
        ' '01.01.2100' as the open end, so the server must read the dotted day.month.year form
        ' without error.
        Assert.That(CInt(Scalar("select count(*) from [dbo].[ManagerAuthority]  inner join [dbo].[Organisations] on [mauFirm] = [orgID] where ([mauManager] = 'admin' or [orgOwner] = 'x') and [mauFirm] = 1 and '" &
                                Today.ToShortDateString & "' between [mauDate] and isnull([mauEndDate], '01.01.2100')")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ThrowInsideIfExistsFails()
        s.Execute("if exists(select * from Managers where mngUID = 'admin') begin Throw 50000, 'запрещено', 1 end", False, Nothing)
        ' The message is compared exactly, so the thrown text must arrive as the session's error
        ' message without any wrapping.
        Assert.That(s.LastException?.Message, [Is].EqualTo("запрещено"))
    End Sub

    <Test>
    Public Sub XmlValueOfAnEmptyElementIsEmptyAndOfAMissingOneNull()
        Assert.That(Scalar("select x.value('(data/dolgn)[1]', 'varchar(250)') from (select '<data><dolgn></dolgn></data>' x) t"), [Is].EqualTo(""))
        Assert.That(Scalar("select x.value('(data/dolgn)[1]', 'varchar(250)') from (select '<data />' x) t"), [Is].EqualTo(DBNull.Value))
    End Sub

    <Test>
    Public Sub ReturnEndsTheBatch()
        ' The return inside the begin block ends the whole batch, so the Throw after it must not
        ' run and no error may be recorded.
        s.Execute("if exists(select * from Managers where mngUID = 'admin') " & vbCrLf & "begin" & vbCrLf & "return" & vbCrLf & "end" & vbCrLf & "Throw 50000, 'после return', 1;", False, Nothing)
        Assert.That(s.LastException, [Is].Null)
    End Sub

    <Test>
    Public Sub CompoundAssignmentTakesTheWholeRightSide()
        Dim link = Guid.NewGuid.ToString
        ' A fresh GUID as the direct link keeps this row apart from rows left by earlier runs.
        s.QueryExecute("insert into WareReserve (wresSource, wresDirectLink, wresCount) values (2, @p0, 3)", link)
        ' With wresCount 3, "-= 2 - 1" must mean 3 - (2 - 1) = 2; taking only the first operand,
        ' (3 - 2) - 1, would leave 0.
        s.Execute("update [dbo].[WareReserve] set [wresCount] -= 2 - 1 where [wresSource] = 2 and [wresDirectLink] = '" & link & "'", False, Nothing)
        Assert.That(CInt(Scalar("select wresCount from WareReserve where wresDirectLink = '" & link & "'")), [Is].EqualTo(2))
    End Sub
End Class
