Imports NUnit.Framework
Imports soldaro.documents
Imports soldaro.documents.ext
Imports Doc = soldaro.documents.ext.Documents

' 012's document types accepted along a one-step chain (signed by admin) against the stand-in.
<TestFixture>
Public Class DocumentsTests
    ''' <summary>
    ''' Session opened once in LogOn and shared by every test; the helpers and raw queries all run
    ''' through it, and its LastException message is shown when an assertion fails.
    ''' </summary>
    Private s As soldaro.services.Session
    Private ReadOnly rnd As New Random()
    ''' <summary>
    ''' Captured when the fixture is built, before LogOn switches the thread to ru-RU, so LogOff can
    ''' put the original culture back.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    <OneTimeSetUp>
    Public Sub LogOn()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        ' Confirms that the connector type comes from the soldaro.documents assembly before
        ' anything is registered from it.
        Assert.That(GetType(connector).Assembly.GetName().Name, [Is].EqualTo("soldaro.documents"))
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' The not-exists guard keeps reruns from adding the colleague twice. @p1 fills both the
        ' short and the full name, and several tests later look it up by the uid 'doccolleague'.
        s.QueryExecute("insert into [dbo].[Managers] ([mngUID], [mngName], [mngFullName], [mngOtdel], [mngIsWorker]) select @p0, @p1, @p1, 1, 1 from DUAL where not exists (select 1 from [dbo].[Managers] where [mngUID] = @p0)", "doccolleague", "Коллега")
        Dim c As New connector
        ' The module is registered before OnConnect is called on it, and the role is set only
        ' after both.
        soldaro.pos.Rights.RegisterModule(c)
        c.OnConnect()
        Assert.That(soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Calls a non-public static method through reflection, passing the logged-on session.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        ' The tasks module uses this session, which lets the signing test open a task found by the
        ' document's GUID.
        soldaro.tasks.ext.Connector.Session = s
    End Sub

    <OneTimeTearDown>
    Public Sub LogOff()
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>
    ''' Saves a document of the given type with its XML, then a flow for the same type and firm,
    ''' then starts it. AndAlso skips the flow when the document fails to save.
    ''' </summary>
    Private Function Started(type As Integer, data As String) As Doc
        ' The firm is 20000 plus 0..99999, so each document normally gets a firm with no other
        ' test's flows.
        Dim d As New Doc With {.Type = type, .Firm = 20000 + rnd.Next(100000), .Devisioin = 1}
        d.Ex.LoadXml(data)
        Assert.That(d.Save() AndAlso New DocumentsFlows With {.DocumentType = type, .Firm = d.Firm, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True, s.LastException?.Message)
        Assert.That(d.StartDocument(False), [Is].True, s.LastException?.Message)
        Return d
    End Function

    Private Function Accepted(type As Integer, data As String) As Doc
        Dim d = Started(type, data)
        ' Single() fails unless the chain has exactly one step. Status 2 is what the signing test
        ' also expects after acceptance.
        Assert.That(d.Accept(d.GetFirstChain().Single(), False) AndAlso d.Status = 2, [Is].True, s.LastException?.Message)
        Return d
    End Function

    Private Function Entries(d As Doc) As String
        ' Only active rows linked to the document's GUID are read, ordered by date and then post.
        Dim r = s.QueryReader("select [wrtPost], [wrtType], [wrtDate] from [dbo].[WorkTime] where [wrtLink] = @p0 and [wrtActive] = 1 order by [wrtDate], [wrtPost]", d.GUID)
        Dim l As New List(Of String)
        While r.Read()
            ' Each row becomes post:type:dd.MM. For example, post 1, type 3 on 7 July gives
            ' "1:3:07.07".
            l.Add(r("wrtPost") & ":" & r("wrtType") & ":" & CDate(r("wrtDate")).ToString("dd.MM"))
        End While
        r.Close()
        ' Entries are joined with spaces; a document with no rows gives "".
        Return String.Join(" ", l)
    End Function

    <Test>
    Public Sub ApplicationMakesTheEmployeeAndTheHiringOrder()
        Assert.That(soldaro.shop.DevisionServices.CurrentDevice, [Is].Not.Null)
        Dim fio = "Петров Иван " & rnd.Next(1000000)
        ' The department under the key the application's window writes (frmDocumentTypePersonalEnterWork).
        Dim d = Accepted(0, "<data fio='" & fio & "' phone='9001234567' lastname='Петров' firstname='Иван' secondname='Ильич' initials='Петров И.' dolgn='механик' devision='1' worker='True' />")
        ' The new manager, found by the random full name, must have a uid starting with "pii" and
        ' department 1, which matches devision='1' in the XML.
        Assert.That(CStr(s.QueryValue("select concat([mngUID], ' ', [mngOtdel]) from [dbo].[Managers] where [mngFullName] = @p0", fio)), Does.StartWith("pii").And.EndWith(" 1"))
        ' Exactly one type 1 document with status 1 must point back at the application through
        ' docLink.
        Assert.That(CInt(s.QueryValue("select count(*) from [dbo].[Documents] where [docType] = 1 and [docStatus] = 1 and [docLink] = @p0", d.GUID)), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub CallInOnADayAlreadyCalledIsFound()
        ' The started call-in holds 09.08 and 10.08. The two later documents are only saved, each
        ' with one date, and checked against it.
        Started(25, "<data manager='1' dates='09.08.2101 0:00:00,10.08.2101 0:00:00' />")
        For Each other In {"10.08.2101 0:00:00' />", "11.08.2101 0:00:00' />"}
            Dim d As New Doc With {.Type = 25}
            d.Ex.LoadXml("<data manager='1' dates='" & other)
            Assert.That(d.Save(), [Is].True)
            ' doc_25_checkdates must return true only for 10.08, which is already called, and
            ' false for 11.08.
            Assert.That(CBool(s.ExecuteScalar(String.Format("exec dbo.doc_25_checkdates {0}", d.ID), False, Nothing)), [Is].EqualTo(other.StartsWith("10")))
        Next
    End Sub

    <Test>
    Public Sub NewCallInSignedAtOnceGoesAlongItsChainThenToTheEmployee()
        Dim colleague = CInt(s.QueryValue("select [mngID] from [dbo].[Managers] where [mngUID] = 'doccolleague'"))
        Dim d As New Doc With {.Type = 25, .Firm = 20000 + rnd.Next(100000), .Devisioin = 1}
        Assert.That(New DocumentsFlows With {.DocumentType = 25, .Firm = d.Firm, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True)
        ' As frmDocumentTypeCallback: the chain is read as the new document opens; Подписать saves it,
        ' puts the called employee after the chain and starts it.
        d.FillChain()
        d.Ex.LoadXml("<data manager='" & colleague & "' dates='05.03.2102' />")
        ' AddChain puts the colleague at level Count+1. With one flow step that is level 2, giving
        ' the chain expected on the next line.
        Assert.That(d.Save() AndAlso d.AddChain(colleague, d.Chains.Count + 1) AndAlso d.StartDocument(False), [Is].True, s.LastException?.Message)
        Assert.That(d.Chains.Select(Function(c) c.Level & ":" & c.Manager), [Is].EqualTo({"1:1", "2:" & colleague}))
    End Sub

    <Test>
    Public Sub ScheduleChangeGivesTheDivisionADayOffAndAShortDay()
        Dim d = Accepted(24, "<data selected='1' selwh='Основной склад'><items><item date='07.07.2101' type='0' /><item date='08.07.2101' type='1' /></items></data>")
        ' Item type 0 on 07.07 becomes entry type 3 and item type 1 on 08.07 becomes entry type 0,
        ' both under post 1 from selected='1'.
        Assert.That(Entries(d), [Is].EqualTo("1:3:07.07 1:0:08.07"))
    End Sub

    <Test>
    Public Sub ScheduleChangeSignedWithNoDatesIsAccepted()
        ' Подписать checks the divisions only, so the list of days may be empty.
        Dim d = Accepted(24, "<data selected='1' selwh='Основной склад'><items /></data>")
        ' No items give no WorkTime rows, so Entries returns the empty string.
        Assert.That(Entries(d), [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub ScheduleChangesDayOffPickerStartsTheDayAfterTheDocumentsDateAndTime()
        ' As the schedule change's Выходной asks: from the day after the document, whose date carries its time.
        OnDialog(Of frmSelectDate)(Sub(f) CType(f.Controls.Find("btnOK", True).Single(), Button).PerformClick())
        ' The start is tomorrow with the current time, and the single returned date is tomorrow's
        ' date with no time part.
        Assert.That(New frmSelectDate().SelectDates(Now.AddDays(1)), [Is].EqualTo({Today.AddDays(1)}))
    End Sub

    <Test>
    Public Sub JournalFromTheRibbonListsTheDocumentUnderItsTypeName()
        ' The ribbon group must hold exactly two item links.
        Assert.That(soldaro.pos.Program.PrimaryWindow.ripDocuments.Groups.Single(Function(g) g.Text = "Внутренние документы").ItemLinks.Count, [Is].EqualTo(2))
        Dim d = Started(21, "<data mode='1' begin='02.05.2101' end='02.05.2101' />")
        Dim f As New frmDocuments
        f.Show()
        Dim grid = CType(f.Controls.Find("grdItems", True).Single(), Xceed.Grid.GridControl)
        ' Rows carry the document ID in Tag. The started type 21 document's itmType cell shows its
        ' type name.
        Assert.That(grid.DataRows.Cast(Of Xceed.Grid.DataRow)().Single(Function(r) CInt(r.Tag) = d.ID).Cells("itmType").Value, [Is].EqualTo("Заявление на отпуск/отгул"))
        f.Close()
    End Sub

    <Test>
    Public Sub NewLeaveApplicationTakesTheUsersDivisionAndItsFirmAndStartsItsChain()
        Dim firm = 20000 + rnd.Next(100000)
        ' SELECT @@IDENTITY returns the new division's ID for the random firm.
        Dim dev = CInt(s.QueryValue("insert into [dbo].[Devision] ([otdName], [otdFirm], [otdWarehouse]) values ('Кадры', @p0, 1) SELECT @@IDENTITY", firm))
        Dim last = s.QueryValue("select [mngLastPlace] from [dbo].[Managers] where [mngUID] = 'admin'")
        s.QueryExecute("update [dbo].[Managers] set [mngLastPlace] = @p0 where [mngUID] = 'admin'", dev)
        Dim d As New Doc With {.Type = 21}
        s.QueryExecute("update [dbo].[Managers] set [mngLastPlace] = @p0 where [mngUID] = 'admin'", last)
        d.Ex.LoadXml("<data mode='1' begin='03.05.2101' end='03.05.2101' />")
        ' The flow is tied to that firm and division, with Warehouse -1.
        Assert.That(d.Save() AndAlso New DocumentsFlows With {.DocumentType = 21, .Firm = firm, .Devision = dev, .Warehouse = -1, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True, s.LastException?.Message)
        Assert.That(d.StartDocument(False) AndAlso d.Firm = firm AndAlso d.Devisioin = dev, [Is].True)
    End Sub

    <Test>
    Public Sub FirmWideStepFromTheFlowEditorIsListedAndSignsTheDocument()
        Dim d As New Doc With {.Type = 23, .Firm = 20000 + rnd.Next(100000), .Devisioin = 1}
        ' The editor's "Общее" node: no division (0), no warehouse (-1).
        Assert.That(d.Save() AndAlso New DocumentsFlows With {.DocumentType = 23, .Firm = d.Firm, .Devision = 0, .Warehouse = -1, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True)
        Assert.That(CInt(s.QueryValue("select count(*) from dbo.documents_Flow where [dtmFirm] = @p0 and ([dtmDevision] is null and [dtmWarehouse] is null)", d.Firm)), [Is].EqualTo(1))
        Assert.That(d.StartDocument(False), [Is].True)
    End Sub

    <Test>
    Public Sub ADraftDeletedFromTheJournalTakesItsSigningChain()
        Dim d As New Doc With {.Type = 23, .Firm = 20000 + rnd.Next(100000), .Devisioin = 1}
        Assert.That(d.Save() AndAlso New DocumentsFlows With {.DocumentType = 23, .Firm = d.Firm, .LinkType = 2, .ObjectID = 1}.Save(), [Is].True)
        ' Opened again from the journal, the draft gets its chain; then frmDocuments.btnDelete_Click's statement.
        d.FillChain()
        Assert.That(d.Chains.Count, [Is].EqualTo(1))
        ' The delete only matches documents still at status 0.
        s.Execute(String.Format("delete from [dbo].[Documents] where [docID] in ({0}) and docStatus = 0", d.ID), False, Nothing)
        Assert.That(CInt(s.QueryValue("select count(*) from [dbo].[DocumentsChain] where [dchDocument] = @p0", d.ID)), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub FirmsHeadStepGoesToTheDirectorChosenOnTheFirmsCard()
        Dim director = CInt(s.QueryValue("select [mngID] from [dbo].[Managers] where [mngUID] = 'doccolleague'"))
        ' The card's "Руководитель" link keeps the director in the firm's data (Organisation.DirectorID).
        Dim firm = CInt(s.QueryValue("insert into [dbo].[Organisations] ([orgName], [orgEx]) values ('Фирма', @p0) select @@IDENTITY", "<data><direcotr>" & director & "</direcotr></data>"))
        Dim d As New Doc With {.Type = 23, .Firm = firm, .Devisioin = 1}
        ' LinkType 1 without an ObjectID, so the step's manager must come from the firm's data.
        Assert.That(d.Save() AndAlso New DocumentsFlows With {.DocumentType = 23, .Firm = firm, .LinkType = 1}.Save(), [Is].True, s.LastException?.Message)
        Assert.That(d.StartDocument(False), [Is].True)
        Assert.That(d.GetFirstChain().Single().Manager, [Is].EqualTo(director))
    End Sub

    <Test>
    Public Sub LeaveTakesThePaidDaysLeftThenUnpaidOnes()
        ' The random year from 2100 to 2899 keeps earlier leave entries out of the count.
        Dim y = 2100 + rnd.Next(800)
        Dim d = Accepted(21, "<data mode='0' begin='01.03." & y & "' end='30.03." & y & "' />")
        ' Keeps only the type field, index 1 of post:type:date.
        Dim types = Entries(d).Split(" "c).Select(Function(e) e.Split(":"c)(1)).ToArray()
        ' From 01.03 to 30.03 there are 30 day entries: 28 of type 2 and 2 of type 1.
        Assert.That({types.Where(Function(t) t = "2").Count(), types.Where(Function(t) t = "1").Count()}, [Is].EqualTo({28, 2}))
        ' After this leave, worktime_GetFreeOtpusk reports nothing left for admin in that year.
        Assert.That(CInt(s.ExecuteScalar("exec [dbo].[worktime_GetFreeOtpusk] 'admin', " & y, False, Nothing)), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub LeaveWindowTakesAStartMovedBackIntoThePreviousYear()
        Dim d As New Doc With {.Type = 21}
        d.Ex.LoadXml("<data mode='1' begin='10.01.2102' end='12.01.2102' />")
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        Dim errors As New List(Of Exception)
        ' When the leave window shows, its start picker is set to 28.12.2101 and the window
        ' closed; exceptions raised in the handler go into errors.
        OnDialog(Of frmDocumentPersonalRest)(Sub(f)
                                                 Field(Of DateTimePicker)(f, "calBegin").Value = New Date(2101, 12, 28)
                                                 f.Close()
                                             End Sub, errors)
        d.GetDefintion().Open(d)
        Assert.That(errors, [Is].Empty)
        ' The start moves from 10.01.2102 to 28.12.2101, and the end comes out as 31.12.2101
        ' rather than staying at 12.01.2102.
        Assert.That(d.GetEx("begin", "") & "-" & d.GetEx("end", ""), [Is].EqualTo("28.12.2101-31.12.2101"))
    End Sub

    <Test>
    Public Sub SigningTaskOpensTheSigningWindowWhoseSignAcceptsTheDocument()
        Dim d = Started(23, "<data begin='10.04.2101' end='11.04.2101' reason='выставка' />")
        ' The signing task is the newest one linked to the document's GUID.
        Dim task As New soldaro.tasks.ext.Tasks(CInt(s.QueryValue("select max([taskID]) from [dbo].[Tasks] where [taskLink] = @p0", d.GUID)), Nothing)
        task.Edit()
        Dim f = Application.OpenForms.OfType(Of frmTaskSignDocument)().Single()
        ' The sign button is looked up by name among all ToolStrip items on the window.
        Dim sign = f.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.OfType(Of ToolStripItem)()).Single(Function(i) i.Name = "btnSignIt")
        Assert.That(sign.Visible, [Is].True)
        sign.PerformClick()
        ' Reload picks up the status written by the sign action.
        d.Reload()
        ' Both values are compared as strings so one assertion covers them: status 2 and a
        ' disposed window.
        Assert.That({CStr(d.Status), CStr(f.IsDisposed)}, [Is].EqualTo({"2", "True"}))
        ' Both days of the document, 10.04 and 11.04, become type 4 entries under post 1.
        Assert.That(Entries(d), [Is].EqualTo("1:4:10.04 1:4:11.04"))
    End Sub

    <Test>
    Public Sub SwapBooksEachTheOthersDayOff()
        Dim colleague = soldaro.pos.ManagersService.Managers("doccolleague")
        Dim d = Accepted(22, "<data collega='doccolleague' ownwe='03.02.2101' mngwe='05.02.2101' />")
        ' The colleague's ID gets the ownwe date 03.02, and 1 gets the mngwe date 05.02, both as
        ' type 3.
        Assert.That(Entries(d), [Is].EqualTo(colleague.ID & ":3:03.02 1:3:05.02"))
    End Sub

    <Test>
    Public Sub StaffingScheduleReplacesTheMonthsDaysOff()
        Dim y = CStr(2100 + rnd.Next(800))
        ' ToList accepts the two June schedules in order: day 4 first, then day 9, for the same
        ' year and manager.
        Dim docs = {"4", "9"}.Select(Function(day) Accepted(20, "<data managers='1' year='" & y & "' month='6'><holydays><day day='" & day & "' manager='1' /></holydays></data>")).ToList()
        ' After the second acceptance the first schedule has no entries left, and only 09.06
        ' remains.
        Assert.That(Entries(docs(0)) & "|" & Entries(docs(1)), [Is].EqualTo("|1:3:09.06"))
    End Sub

    <Test>
    Public Sub StaffingScheduleWindowDrawsTheMonthsDaysAndMarksADayOff()
        ' The column key is "d" plus the ru-RU short date, for example d03.02 followed by the
        ' year.
        Dim feb3 As New Date(Today.Year, 2, 3), day = "d" & feb3.ToShortDateString
        Dim d As New Doc With {.Type = 20, .Firm = 20000 + rnd.Next(100000), .Devisioin = 1}
        d.Ex.LoadXml("<data managers='1' year='" & feb3.Year & "' month='2' />")
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        DocumentType.Types.Cast(Of DocumentType).Single(Function(t) t.ID = 20).Open(d)
        Dim f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmDocumentPersonalShatRasp).Single
        Try
            Dim grid = CType(f.Controls.Find("grdItems", True).Single(), Xceed.Grid.GridControl)
            ' Header row 1 shows the abbreviated weekday name of 3 February, using the system's
            ' first day of week.
            Assert.That(CType(grid.FixedHeaderRows(1), Xceed.Grid.ValueRow).Cells(day).Value, [Is].EqualTo(WeekdayName(Weekday(feb3, FirstDayOfWeek.System), True, FirstDayOfWeek.System)))
            ' To March and back: a click on a day then marks it off once.
            Dim month = CType(f.Controls.Find("cmbMonth", True).Single(), ComboBox)
            ' Index 2 is March and index 1 is February, so the grid is redrawn before the click.
            month.SelectedIndex = 2 : month.SelectedIndex = 1
            Dim row = grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single
            ' The non-public Cell.OnClick is invoked through reflection to act as a user's click.
            GetType(Xceed.Grid.Cell).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(row.Cells(day), {EventArgs.Empty})
            ' One click marks the day "В" and makes totalday 1.
            Assert.That({row.Cells(day).Value, row.Cells("totalday").Value}, [Is].EqualTo({"В", 1}))
        Finally
            ' Closes the window even when an assertion above fails.
            f.Close()
        End Try
    End Sub
End Class
