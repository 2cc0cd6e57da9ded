Imports NUnit.Framework
Imports soldaro.services
Imports soldaro.services.SQL

' soldaro.services: the statement text the parts concatenate, and Protect's round trip.
<TestFixture>
Public Class SqlTextTests
    <Test>
    Public Sub CollectionWritesInsertUpdateAndExecText()
        Dim c As New classSQLCollection
        ' Column names are bracketed unless they already are, so "[wtaDiscardDescription]" is not
        ' bracketed twice.
        c.Add("wtaManager", 5)
        c.Add("[wtaDiscardDescription]", "O'Neil")
        ' With False the date becomes a quoted ISO 8601 literal with milliseconds.
        c.Add("wtaDate", #12/15/2026 8:30:00 AM#, False)
        c.Add("wtaDiscarded", True)
        c.Add("wtaDevision", Nothing)
        ' With True the value is written verbatim, which is how getdate() stays a function call.
        c.Add("wtaDateIn", "getdate()", True)
        ' Set replaces the value and keeps the column's place, so the first slot holds 2.5 instead
        ' of 5.
        c.Set("wtaManager", 2.5)
        Assert.That("INSERT INTO [T]" & c.InsertData() & " SELECT @@IDENTITY", [Is].EqualTo(
            "INSERT INTO [T] ([wtaManager], [wtaDiscardDescription], [wtaDate], [wtaDiscarded], [wtaDevision], [wtaDateIn]) VALUES (2.5, N'O''Neil', '2026-12-15T08:30:00.000', 1, NULL, getdate()) SELECT @@IDENTITY"))
        ' Passing True to InsertData yields just the parenthesised list of values.
        Assert.That(c.InsertData(True), [Is].EqualTo("(2.5, N'O''Neil', '2026-12-15T08:30:00.000', 1, NULL, getdate())"))
        Assert.That("UPDATE [T]" & c.UpdateData(), [Is].EqualTo(
            "UPDATE [T] SET [wtaManager] = 2.5, [wtaDiscardDescription] = N'O''Neil', [wtaDate] = '2026-12-15T08:30:00.000', [wtaDiscarded] = 1, [wtaDevision] = NULL, [wtaDateIn] = getdate()"))
        c.Clear()
        c.Add("link", New Guid("0f8fad5b-d9cb-469f-a165-70867728950e"))
        c.Add("@dev", "@devid", True)
        ' GetSPParameters adds @ to names that lack it. A Guid is quoted without N, and the raw
        ' "@devid" is passed through as a variable.
        Assert.That("exec dbo.p " & c.GetSPParameters(), [Is].EqualTo("exec dbo.p @link = '0f8fad5b-d9cb-469f-a165-70867728950e', @dev = @devid"))
    End Sub

    <Test>
    Public Sub FiltersJoinOnlyFilledSlots()
        ' Empty and Nothing slots are dropped. Each filled slot is put in parentheses, the slots
        ' are joined with " and " after " where ", and a trailing space is left, so "order by" can
        ' follow directly.
        Assert.That("select * from T" & GetFilter({"", "a = 1", Nothing, "b = 2 or c = 3"}) & "order by a", [Is].EqualTo("select * from T where (a = 1) and (b = 2 or c = 3) order by a"))
        ' With no filled slot only a single space remains, so the query still reads correctly.
        Assert.That(GetFilter({"", Nothing}), [Is].EqualTo(" "))
        ' The search text is split on spaces, and the double space yields no empty term. Each word
        ' is OR-ed across the comma-separated fields, the words are AND-ed, and the apostrophe is
        ' doubled.
        Assert.That(GetSearchConditionByMultyField("ab  c'd", "x,[y]"), [Is].EqualTo("(x like N'%ab%' or [y] like N'%ab%') and (x like N'%c''d%' or [y] like N'%c''d%')"))
    End Sub

    <Test>
    Public Sub EanCheckDigitIsVerified()
        ' EAN-13, EAN-8 and 12-digit codes are all accepted. For the first, the digits weighted
        ' 1,3,1,3… sum to 89, and (10 − 9) mod 10 gives its last digit, 1.
        Assert.That(Barcodes.EAN_Check("4006381333931") AndAlso Barcodes.EAN_Check("96385074") AndAlso Barcodes.EAN_Check("036000291452"), [Is].True)
        ' The cases fail on a wrong check digit, an 11-digit length and a non-digit character, in
        ' that order.
        Assert.That(Barcodes.EAN_Check("4006381333932") OrElse Barcodes.EAN_Check("40063813339") OrElse Barcodes.EAN_Check("D021678"), [Is].False)
    End Sub

    <Test>
    Public Sub ProtectRoundTripsOnlyWithItsKey()
        Dim enc = Protect.Crypt("admin:пароль", "PC1", "user")
        Assert.That(enc, [Is].Not.Contains("admin"))
        ' Trailing spaces added to the ciphertext must not change what decrypts.
        Assert.That(Protect.Decrypt(enc.PadRight(50, " "c), "PC1", "user"), [Is].EqualTo("admin:пароль"))
        ' Decrypting with a different first key part must not give back the plain text.
        Assert.That(Protect.Decrypt(enc, "PC2", "user"), [Is].Not.EqualTo("admin:пароль"))
        Assert.That(Protect.Decrypt("", "PC1", "user"), [Is].EqualTo(""))
    End Sub
End Class

' Session against the SQL Server stand-in (stubs/SqlServer/start-db.sh) through the provider that
' tests/app.config names, logged in as the seeded administrator.
<TestFixture>
Public Class SessionTests
    Private s As Session
    ''' <summary>
    ''' Collects what SessionError raises, so FailuresAreStoredNotThrown can count the events from
    ''' one failing call.
    ''' </summary>
    Private ReadOnly errors As New List(Of Exception)

    <OneTimeSetUp>
    Public Sub LogIn()
        s = New Session With {.ApplicationEx = "tests"}
        AddHandler s.SessionError, Sub(ex) errors.Add(ex)
        Dim server = New FailProtector("primary").Servers(0).IP
        Assert.That(s.Login(server, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
    End Sub
    <OneTimeTearDown>
    Public Sub LogOut()
        s.Close()
    End Sub

    <Test>
    Public Sub LoginRunsAsTheSqlLogin()
        ' suser_sname() returns the server-side login, which proves the session connects as admin
        ' itself.
        Assert.That(s.ExecuteScalar("select suser_sname()", False, Nothing), [Is].EqualTo("admin"))
        Assert.That(s.CurrentLogin.Login, [Is].EqualTo("admin"))
        Assert.That(s.CheckConnection(), [Is].True)
        Dim bad As New Session
        ' A wrong password returns False and leaves the cause in LastException; nothing is thrown.
        Assert.That(bad.Login(s.CurrentLogin.Server, "admin", "wrong", "de"), [Is].False)
        Assert.That(bad.LastException, [Is].Not.Null)
    End Sub

    <Test>
    Public Sub RowIsSavedAndReloaded()
        Dim c As New classSQLCollection
        c.Add("wtaManager", 1, False)
        c.Add("wtaDate", #12/15/2026#, False)
        c.Add("wtaTimeIn", New TimeSpan(8, 30, 0), False)
        c.Add("wtaDiscardDescription", "проверка 'x'", False)
        ' Declares no extra statement timeout, but reads back the identity of the inserted row so
        ' the update and select can target it.
        Dim id = CInt(s.ExecuteScalar("insert into [dbo].[TabelAttendant]" & c.InsertData() & " SELECT @@IDENTITY", False, Nothing))
        Assert.That(s.LastException, [Is].Null)
        Dim u As New classSQLCollection
        u.Add("wtaDiscarded", True, False)
        u.Add("wtaDateOut", "getdate()", True)
        Dim cmds As New Specialized.StringCollection From {"update [dbo].[TabelAttendant] " & u.UpdateData() & " where [wtaID] = " & id}
        Assert.That(s.ExecuteCollection(cmds, False), [Is].True)
        Dim r = s.ExecuteReader("select * from [dbo].[TabelAttendant] where wtaID = " & id, False, Nothing)
        Assert.That(r.Read(), [Is].True)
        Assert.That(CDate(r("wtaDate")), [Is].EqualTo(#12/15/2026#))
        ' The time column comes back as a TimeSpan equal to the one added.
        Assert.That(CType(r!wtaTimeIn, TimeSpan), [Is].EqualTo(New TimeSpan(8, 30, 0)))
        Assert.That(r("wtaDiscardDescription"), [Is].EqualTo("проверка 'x'"))
        Assert.That(CBool(r("wtaDiscarded")), [Is].True)
        ' wtaDateOut was set by the raw getdate(), so it must not be null.
        Assert.That(IsDBNull(r("wtaDateOut")), [Is].False)
        Assert.That(r.Read(), [Is].False)
        r.Close()
        s.Execute("delete from [dbo].[TabelAttendant] where wtaID = " & id, False, Nothing)
    End Sub

    <Test>
    Public Sub FailuresAreStoredNotThrown()
        ' Clearing the list makes the count below reflect this test's single failure.
        errors.Clear()
        ' A failed query returns Nothing, stores the exception, raises SessionError once and keeps
        ' its text in PreviusQuery.
        Assert.That(s.ExecuteReader("select * from NoSuchTable", False, Nothing), [Is].Null)
        Assert.That(s.LastException, [Is].Not.Null)
        Assert.That(errors.Count, [Is].EqualTo(1))
        Assert.That(s.PreviusQuery, [Is].EqualTo("select * from NoSuchTable"))
        Dim args As Session.ReaderArgs = Nothing
        ' This overload hands its result to the callback as ReaderArgs. A successful call also
        ' clears the LastException left by the failure above.
        s.ExecuteReader("select 1 as a", Sub(e) args = e, 60)
        Assert.That(s.LastException, [Is].Null)
        Assert.That(args.IsOk AndAlso args.Read(), [Is].True)
        Assert.That(CInt(args.Values("a")), [Is].EqualTo(1))
        s.ExecuteReader("select * from NoSuchTable", Sub(e) args = e, 60)
        ' On failure the callback still receives ReaderArgs, with IsOk False and Read returning
        ' False.
        Assert.That(args.IsOk OrElse args.Read(), [Is].False)
    End Sub

    <Test>
    Public Sub LostConnectionIsReopenedAndTheCallRepeated()
        Dim events As New List(Of String)
        Dim fail As PubliFailProtectorEvents.SessionTotalConnectionFailEventHandler = Sub(x, n) events.Add("fail " & n)
        Dim back As PubliFailProtectorEvents.SessionTotalConnectionFailCompletedEventHandler = Sub(x) events.Add("back")
        AddHandler PubliFailProtectorEvents.SessionTotalConnectionFail, fail
        AddHandler PubliFailProtectorEvents.SessionTotalConnectionFailCompleted, back
        Dim other = s.Clone("", False)
        ' A cloned session kills this session's server connection, so the next call on s meets a
        ' dead link.
        other.Execute("kill connection " & CLng(s.ExecuteScalar("select connection_id()")))
        Assert.That(other.LastException, [Is].Null)
        Assert.That(CInt(s.ExecuteScalar("select 7")), [Is].EqualTo(7))
        Assert.That(s.LastException, [Is].Null)
        ' The one lost connection raises a single failure event with count 1, then the completed
        ' event once it is reopened and the call is repeated.
        Assert.That(events, [Is].EqualTo({"fail 1", "back"}))
        ' The events are shared, so the handlers are removed before other tests run.
        RemoveHandler PubliFailProtectorEvents.SessionTotalConnectionFail, fail
        RemoveHandler PubliFailProtectorEvents.SessionTotalConnectionFailCompleted, back
        other.Close()
    End Sub

    <Test>
    Public Sub CollectionRollsBackAsAWhole()
        Dim cmds As New Specialized.StringCollection From {
            "insert into [dbo].[TabelAttendant] ([wtaManager], [wtaDate], [wtaDiscardDescription]) values (1, '2026-12-15', N'rollback')",
            "insert into NoSuchTable (a) values (1)"}
        ' The second statement fails, so the whole collection reports False and stores the error.
        Assert.That(s.ExecuteCollection(cmds, False), [Is].False)
        Assert.That(s.LastException, [Is].Not.Null)
        ' No "rollback" row remains, which shows the first insert was undone together with the
        ' failed statement.
        Assert.That(CInt(s.ExecuteScalar("select count(*) from [dbo].[TabelAttendant] where wtaDiscardDescription = 'rollback'")), [Is].EqualTo(0))
    End Sub
End Class
