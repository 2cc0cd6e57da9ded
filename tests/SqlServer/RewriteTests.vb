Imports NUnit.Framework
Imports SqlServerStandIn

' The T-SQL -> MariaDB rules of the SQL Server stand-in.
<TestFixture>
Public Class RewriteTests
    Private Shared Function Rw(sql As String) As String
        Return TSql.Rewrite(sql, Function(p) If(p = "security_rightsrequest", {"right", "need", "dev", "man", "onwork"}, Nothing))
    End Function

    <Test>
    Public Sub StatementsWithoutSeparatorAreSplit()
        Assert.That(Rw("INSERT INTO [dbo].[Managers] ([mngName]) VALUES ('a') SELECT @@IDENTITY"),
                    [Is].EqualTo("INSERT INTO [Managers] ([mngName]) VALUES ('a'); SELECT LAST_INSERT_ID()"))
        Assert.That(Rw("insert into T (a) select b from U union all select 1"), [Is].EqualTo("insert into T (a) select b from U union all select 1"))
        Assert.That(Rw("update T set a = case when b = 1 then 2 else 3 end where c = 1 select 1"),
                    [Is].EqualTo("update T set a = case when b = 1 then 2 else 3 end where c = 1; select 1"))
    End Sub

    <Test>
    Public Sub ExecBecomesCallInDeclaredOrder()
        Assert.That(Rw("declare @devid int = dbo.shop_getdevbydevice('pc')" & vbCrLf & "exec dbo.security_rightsrequest @need='True', @right='x', @dev=@devid"),
                    [Is].EqualTo("SET @devid = shop_getdevbydevice('pc'); CALL security_rightsrequest('x', 'True', @devid, NULL, NULL)"))
        Assert.That(Rw("exec security_login 'PC'"), [Is].EqualTo("CALL security_login('PC')"))
    End Sub

    <Test>
    Public Sub TableVariableBecomesTemporaryTable()
        Assert.That(Rw("declare @ids [dbo].[intIDs]" & vbCrLf & "insert into @ids values (1),(2)" & vbCrLf & "exec dbo.wms_TransitCopy @ids"),
                    [Is].EqualTo("CREATE OR REPLACE TEMPORARY TABLE [@ids] LIKE [intIDs]; insert into [@ids] values (1),(2); CALL wms_TransitCopy('@ids')"))
    End Sub

    <Test>
    Public Sub RussianDateLiteralsBecomeIso()
        Assert.That(Rw("select 1 where '5.03.2024' between a and isnull(b, '01.01.2100') and c < '15.12.2026 4:05:06'"),
                    [Is].EqualTo("select 1 where '2024-03-05' between a and IFNULL(b, '2100-01-01') and c < '2026-12-15 4:05:06'"))
    End Sub

    <Test>
    Public Sub FunctionsAndTopAreMapped()
        Assert.That(Rw("select *, datediff(minute, monLastSeen, getdate()) [last] from T (nolock) where x = (select top 1 y from U order by y)"),
                    [Is].EqualTo("select *, TIMESTAMPDIFF(minute, monLastSeen, NOW()) [last] from T  where x = (SELECT y from U order by y LIMIT 1)"))
        Assert.That(Rw("select datediff(day, a, b)"), [Is].EqualTo("select DATEDIFF(b, a)"))
        Assert.That(Rw("select count(*) from Managers where mngEx.value('(data/disablepassword)[1]', 'varchar(10)') = 'True'"),
                    [Is].EqualTo("select count(*) from Managers where NULLIF(ExtractValue(mngEx, '/data/disablepassword[1]'), '') = 'True'"))
        Assert.That(Rw("select whName + ' / ' + otdName from Devision"), [Is].EqualTo("select whName || ' / ' || otdName from Devision"))
    End Sub

    <Test>
    Public Sub IfExistsBecomesCompound()
        Assert.That(Rw("if exists(select * from Orders where ordID in (1)) begin Throw 50000, 'Нельзя', 1 end delete Orders where ordID in (1)"),
                    [Is].EqualTo("BEGIN NOT ATOMIC IF exists(select * from Orders where ordID in (1)) THEN SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = 50000, MESSAGE_TEXT = 'Нельзя'; END IF; DELETE FROM Orders where ordID in (1); END"))
    End Sub

    <Test>
    Public Sub PivotOfANamedSourceGroupsItsOtherColumns()
        Assert.That(Rw("select A.* from [V] pivot (SUM(n) for [c] in ([3], [7])) as A"),
                    [Is].EqualTo("SELECT CONCAT('CREATE OR REPLACE TEMPORARY TABLE [pivot_A] AS SELECT ', GROUP_CONCAT(COLUMN_NAME), ', SUM(CASE WHEN c = ''3'' THEN n END) AS [3], SUM(CASE WHEN c = ''7'' THEN n END) AS [7] FROM V GROUP BY ', GROUP_CONCAT(COLUMN_NAME)) INTO @pivot " &
                                 "FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'V' AND COLUMN_NAME NOT IN ('n', 'c'); EXECUTE IMMEDIATE @pivot; select A.* FROM [pivot_A] AS A"))
    End Sub
End Class
