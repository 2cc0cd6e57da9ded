Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports NUnit.Framework
Imports soldaro.barcodeclient
Imports soldaro.revision
Imports soldaro.services

' The stocktake counter (010) as its start form joins it: a login, the division of this machine, an
' open stocktake, a Counter on a shown form with its scanner on the barcode server stand-in (scans
' typed on its input) and labels on the device server stand-in (printed to files).
<TestFixture>
Public Class RevisionTests
    ''' <summary>
    ''' Each code has a correct EAN-13 check digit. Open gives Barcode rows only to Ean1 and Ean2,
    ''' and deletes any row for EanNew so it starts unassigned.
    ''' </summary>
    Private Const Ean1 = "4609990000012", Ean2 = "4609990000029", EanUnknown = "4609990000036", EanNew = "4609990000043"
    ''' <summary>
    ''' A fresh folder for each fixture run. The device server writes its printed labels here, and
    ''' CloseCounter deletes the folder.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "soldaro-rev-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' locked is a second stocktake whose changes are locked. placeA and placeB are two child
    ''' places under one parent.
    ''' </summary>
    Private s As Session, rev As soldaro.revision.Revision, locked, placeA, placeB As Integer
    Private counter As Counter, host As Form, scanner, devices As Process

    Private Shared Function Login() As Session
        Dim x As New Session
        Assert.That(x.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), x.LastException?.Message)
        Return x
    End Function

    ''' <summary>
    ''' Runs the server under mono with stdin redirected, so the scanner's codes can be typed into
    ''' it. The function returns only once the port accepts a TCP connection.
    ''' </summary>
    Private Shared Function Start(exe As String, args As String, port As Integer) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & " " & args) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Assert.That(WaitFor(Function()
                                Try
                                    ' Each probe connects and closes straight away. A
                                    ' SocketException only means the server is not listening yet.
                                    Using c As New Net.Sockets.TcpClient("127.0.0.1", port) : Return True : End Using
                                Catch ex As Net.Sockets.SocketException
                                    Return False
                                End Try
                            End Function), exe & " did not start")
        Return p
    End Function

    ''' <summary>
    ''' Polls every 20 ms and pumps the message queue meanwhile, so the counter's UI-thread handlers
    ''' can set the status. It gives up with False after 8000 ms and leaves the assertion to the
    ''' caller.
    ''' </summary>
    Private Shared Function WaitFor(cond As Func(Of Boolean)) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do Until cond()
            If sw.ElapsedMilliseconds > 8000 Then Return False
            Application.DoEvents() : Thread.Sleep(20)
        Loop
        Return True
    End Function

    Private Function Id(sql As String) As Integer
        ' Appending SELECT @@IDENTITY makes the scalar the identity of the row the insert has just
        ' added.
        Return CInt(s.ExecuteScalar(sql & " SELECT @@IDENTITY"))
    End Function

    Private Shared Function Member(o As Object, name As String) As Object
        ' Finds public or non-public instance properties, so private designer members such as
        ' grdFlow can be reached. A name that does not exist ends in a NullReferenceException.
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(o)
    End Function

    Private ReadOnly Property Status As Control
        Get
            ' Every test reads the counter's answer from the first lblLastBK control found
            ' anywhere in the counter.
            Return counter.Controls.Find("lblLastBK", True)(0)
        End Get
    End Property

    Private ReadOnly Property Rows As Xceed.Grid.Collections.DataRowList
        Get
            Return CType(Member(counter, "grdFlow"), Xceed.Grid.GridControl).DataRows
        End Get
    End Property

    ''' <summary>A scan typed on the barcode server; returns the counter's status line after it.</summary>
    Private Function Scan(code As String) As String
        ' A visible lnkTurnOn means the scanner was switched off, for example by an unknown code.
        ' It is turned back on, and the scan waits until a status appears and the link is hidden
        ' again.
        If counter.Controls.Find("lnkTurnOn", True)(0).Visible Then
            Status.Text = "" : counter.InitBarcode()
            Assert.That(WaitFor(Function() Status.Text <> "" AndAlso Not counter.Controls.Find("lnkTurnOn", True)(0).Visible))
        End If
        ' Clearing the status first lets the wait below notice only the answer to this code.
        Status.Text = ""
        ' Flush pushes the line to the barcode server at once, instead of leaving it in the stream
        ' buffer.
        scanner.StandardInput.WriteLine(code) : scanner.StandardInput.Flush()
        Assert.That(WaitFor(Function() Status.Text <> ""), "no answer to " & code)
        Return Status.Text
    End Function

    Private Function Counted(good As Integer) As Object()
        ' Ordering by recID descending puts this stocktake's most recent count row for the good
        ' first. The result is returned as (count as Double, place ID).
        Dim r = s.ExecuteReader("select recCount, recPlaceID from RevisionCount inner join RevisionItems on reiID = recEntry where reiRevision = " & rev.ID & " and reiCode = " & good & " order by recID desc")
        Assert.That(r.Read(), "nothing counted of " & good)
        Return {CDbl(r("recCount")), CInt(r("recPlaceID"))}
    End Function

    <OneTimeSetUp>
    Public Sub OpenCounter()
        Try
            Open()
        Catch
            ' Tears down whatever Open managed to start, such as processes or the folder, then
            ' rethrows so the fixture fails with the original error.
            CloseCounter() : Throw
        End Try
    End Sub

    Private Sub Open()
        ' The scanner listens on 19312. The device server listens on 19310 and prints into dir.
        scanner = Start("BarcodeServer.exe", "19312", 19312)
        devices = Start("DeviceServer.exe", "19310 " & dir, 19310)
        s = Login()
        ' insert ignore keeps goods left from earlier runs. Their barcodes are deleted and then
        ' re-added, so Ean1 maps to 9101, Ean2 to 9102, and 9103 has none, ready for the
        ' registration test.
        s.Execute("insert ignore into Goods (tvCode, tvArt, tvName, tvSalePrice) values (9101, 'T-1', 'Тестовый фильтр', 100), (9102, 'T-2', 'Тестовая свеча', 50), (9103, 'T-3', 'Тестовый датчик', 10)")
        s.Execute("delete from Barcode where bcGood in (9101, 9102, 9103) or bcData = '" & EanNew & "'")
        s.Execute("insert into Barcode (bcData, bcGood) values ('" & Ean1 & "', 9101), ('" & Ean2 & "', 9102)")
        ' Places are created under division 1. Scanning "WH" followed by placeA or placeB switches
        ' the counter to that place.
        Dim parent = Id("insert into Places (plcDevision, plcTitle) values (1, 901)")
        placeA = Id("insert into Places (plcDevision, plcParent, plcTitle) values (1, " & parent & ", 1)")
        placeB = Id("insert into Places (plcDevision, plcParent, plcTitle) values (1, " & parent & ", 2)")
        ' DevisionServices is found by name in Counter's assembly. DetectDevision must run before
        ' CurrentDevision is read for its warehouse.
        Dim services = GetType(Counter).Assembly.GetType("soldaro.revision.DevisionServices")
        services.GetMethod("DetectDevision").Invoke(Nothing, {s})
        Barcodes.EAN_init(s)
        Place.Init(s)
        Dim wh As Integer = services.GetProperty("CurrentDevision").GetValue(Nothing).Warehouse
        ' rev is open. locked gets revLockChanges set to now, so GetOpenRevisions is expected to
        ' leave it out.
        rev = New soldaro.revision.Revision(s, Id("insert into Revision (revTitle, revWarehouse, revDevision) values ('Тест', " & wh & ", 1)"))
        locked = Id("insert into Revision (revTitle, revWarehouse, revDevision, revLockChanges) values ('Тест закрыт', " & wh & ", 1, getdate())")
        ' Only 9101 is listed in the stocktake, with an expected count of 1. Goods 9102 and 9104
        ' are counted later without being listed.
        s.Execute("insert into RevisionItems (reiRevision, reiCode, reiCount) values (" & rev.ID & ", 9101, 1)")

        ' The scanner this login chose for the stocktake, as the counter stores it.
        Dim m As New Manager("admin", s)
        ' Any earlier revision node is removed so that exactly one remains. Its barcode child
        ' holds base64 port settings for scanner1 on the local barcode server, tied to this
        ' stocktake's ID.
        Dim old = m.Ex.SelectSingleNode("/data/revision")
        If old IsNot Nothing Then m.Ex.DocumentElement.RemoveChild(old)
        Dim b = m.Ex.DocumentElement.AppendChild(m.Ex.CreateElement("revision")).AppendChild(m.Ex.CreateElement("barcode"))
        CType(b, Xml.XmlElement).SetAttribute("revisionid", rev.ID)
        b.InnerText = New PublicData.PortSettings With {.Host = "127.0.0.1:19312", .DeviceID = "scanner1"}.GetXMLBase64()
        Assert.That(m.Save(s))

        ' The counter sits docked in a shown form, so its controls get handles and its UI events
        ' run while WaitFor pumps messages.
        host = New Form With {.Size = New Size(1000, 400)}
        counter = New Counter With {.Dock = DockStyle.Fill}
        host.Controls.Add(counter)
        host.Show()
        ' The counter gets a login of its own. The fixture's session s is kept for setup and for
        ' checking queries.
        counter.Session = Login()
        counter.Revision = rev
        counter.LoadHistory()
        counter.InitBarcode()
        ' Setup fails unless the scanner reports "Сканер активен" within the wait limit.
        Assert.That(WaitFor(Function() Status.Text = "Сканер активен"))
    End Sub

    <OneTimeTearDown>
    Public Sub CloseCounter()
        ' Closing the stocktake keeps it from showing up as open in later runs. Every member is
        ' null-checked because this teardown also runs after a partial Open.
        If rev IsNot Nothing Then s.Execute("update Revision set revClosed = getdate() where revID = " & rev.ID)
        counter?.Close()
        host?.Dispose()
        For Each p In {scanner, devices}
            ' Only processes that are still running are killed.
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    <Test>
    Public Sub OpenStocktakesLeaveLockedOnesOut()
        Dim ids = soldaro.revision.Revision.GetOpenRevisions(s).Select(Function(r) r.ID).ToList()
        Assert.That(ids, Does.Contain(rev.ID))
        Assert.That(ids, Does.Not.Contain(locked))
    End Sub

    <Test>
    Public Sub SavedScannerReconnectsForItsStocktake()
        Assert.That(WaitFor(Function() counter.Controls.Find("lnkScanner", True)(0).Text = "Подключен"))
    End Sub

    <Test>
    Public Sub ScansCountAtTheScannedPlace()
        ' Tests share one counter and database, so each starts by scanning a place to fix where
        ' its counts go.
        Assert.That(Scan("WH" & placeB), Does.StartWith("Смена размещения"))
        Scan(Ean1) : Scan(Ean1)
        ' The status for a known code reads "EAN, " followed by the good's code.
        Assert.That(Scan(Ean2), [Is].EqualTo("EAN, 9102"))
        ' Two scans of Ean1 add up to a count of 2 in the latest row, at placeB.
        Assert.That(Counted(9101), [Is].EqualTo({2.0, placeB}))
        Assert.That(Counted(9102), [Is].EqualTo({1.0, placeB}))
        ' The last grid row belongs to Ean2, so the one before it is the row for Ean1.
        Assert.That(Rows(Rows.Count - 2).Cells("itmAdd").Value, [Is].EqualTo(2.0))
    End Sub

    <Test>
    Public Sub UnknownEanStopsTheScanner()
        Scan("WH" & placeA)
        ' An unregistered code is shown as "Неизв. EAN, " plus the code, and the scanner is
        ' switched off. The next Scan turns it back on through the check in Scan.
        Assert.That(Scan(EanUnknown), [Is].EqualTo("Неизв. EAN, " & EanUnknown))
        Assert.That(WaitFor(Function() counter.Controls.Find("lnkTurnOn", True)(0).Visible), "the scanner stays on")
    End Sub

    ' A five-character scan that is no short code (a price read off a tag) warns as an unknown code does.
    <Test>
    Public Sub UnreadableShortCodeStopsTheScanner()
        Scan("WH" & placeA)
        ' The status only repeats the raw text.
        Assert.That(Scan("12.50"), [Is].EqualTo("12.50"))
        Assert.That(WaitFor(Function() counter.Controls.Find("lnkTurnOn", True)(0).Visible), "the scanner stays on")
    End Sub

    <Test>
    Public Sub EditedCountIsStored()
        Scan("WH" & placeA) : Scan(Ean2)
        Dim cell = Rows(Rows.Count - 1).Cells("itmAdd")
        cell.Value = 5.0
        ' LeaveEdit(True) commits the value set just before it, and that commit is what writes 5
        ' into RevisionCount.
        cell.EnterEdit() : cell.LeaveEdit(True)
        Assert.That(Counted(9102)(0), [Is].EqualTo(5.0))
        Assert.That(Rows(Rows.Count - 1).Cells("itmResult").Value, [Is].EqualTo(5.0))
    End Sub

    <Test>
    Public Sub SelectedRowsMoveToTheCurrentPlace()
        Scan("WH" & placeA) : Scan(Ean1)
        Dim grid = CType(Member(counter, "grdFlow"), Xceed.Grid.GridControl)
        ' Only the newest row, the Ean1 count at placeA, is selected before the place changes.
        grid.SelectedRows.Clear() : grid.SelectedRows.Add(Rows(Rows.Count - 1))
        Scan("WH" & placeB)
        ' The move takes the current place, which is placeB after the scan above, so the latest
        ' count of 9101 ends up at placeB.
        CType(Member(counter, "btnMoveCurrentPlace"), ToolStripMenuItem).PerformClick()
        Assert.That(Counted(9101)(1), [Is].EqualTo(placeB))
    End Sub

    <Test>
    Public Sub ShelfLabelPrints()
        Scan("WH" & placeA) : Scan(Ean1)
        ' btnLabel's handler takes its row from the menu's Tag, here the name cell of the last
        ' row.
        CType(Member(counter, "ctxItem"), ContextMenuStrip).Tag = Rows(Rows.Count - 1).Cells("itmName")
        CType(Member(counter, "btnLabel"), ToolStripMenuItem).PerformClick()
        ' Single requires exactly one file named label-*.txt in the folder. Its text must show the
        ' good's code and name.
        Assert.That(File.ReadAllText(Directory.GetFiles(dir, "label-*.txt").Single()), Does.Contain("code: 9101").And.Contain("Тестовый фильтр"))
    End Sub

    <Test>
    Public Sub LabelPrinterChosenInTheSettingsPrintsTheNextLabel()
        ' The configuration file's text is saved first and written back in Finally, after "label"
        ' is chosen again, so the printer choice does not carry over to other tests.
        Dim cfg = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, text = File.ReadAllText(cfg)
        Try
            ChooseLabelPrinter("printer1")
            Scan("WH" & placeA) : Scan(Ean1)
            CType(Member(counter, "ctxItem"), ContextMenuStrip).Tag = Rows(Rows.Count - 1).Cells("itmName")
            CType(Member(counter, "btnLabel"), ToolStripMenuItem).PerformClick()
            Assert.That(Directory.GetFiles(dir, "printer1-*.txt"), [Is].Not.Empty)
        Finally
            ChooseLabelPrinter("label")
            File.WriteAllText(cfg, text)
        End Try
    End Sub

    ' Настройка's "Выбрать..." with the named device picked in the device list.
    Private Sub ChooseLabelPrinter(device As String)
        Using f As New frmSettings
            f.Show()
            ' The handler runs once the device list opens. Among second-level nodes it picks the
            ' first whose text starts with the device name plus a space, so "printer1" cannot
            ' match "printer10", and then closes the list with OK.
            OnDialog(Of soldaro.device.client.DeviceSelect)(Sub(d)
                                                                 Dim tree = d.Controls.OfType(Of TreeView)().Single()
                                                                 tree.SelectedNode = tree.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text.StartsWith(device & " "))
                                                                 d.DialogResult = DialogResult.OK
                                                             End Sub)
            Dim lnk = CType(Member(f, "lnkPrinter"), LinkLabel)
            ' OnLinkClicked is protected, so it is invoked through reflection on the first link to
            ' act like a user's click.
            lnk.GetType().GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lnk, {New LinkLabelLinkClickedEventArgs(lnk.Links(0))})
        End Using
    End Sub

    <Test>
    Public Sub ManualSearchFindsAndCounts()
        Scan("WH" & placeA)
        Dim sql = "select sum(recCount) from RevisionCount inner join RevisionItems on reiID = recEntry where reiCode = 9101 and reiRevision = " & rev.ID
        ' The sum is DBNull before anything of 9101 has been counted, and then 0 is used instead.
        Dim before = CDbl(If(TypeOf s.ExecuteScalar(sql) Is DBNull, 0, s.ExecuteScalar(sql)))
        Dim f As New frmManualSearch, found As Object = Nothing
        ' The handler runs while the search form is up. It types the article, presses Enter
        ' through OnKeyPress to search, enters 2 on the first result and closes the form.
        AddHandler f.Shown, Sub()
                                Dim txt = f.Controls.Find("txtSearch", True)(0)
                                txt.Text = "T-1"
                                txt.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(txt, {New KeyPressEventArgs(ChrW(13))})
                                Dim row = CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows(0)
                                found = row.Cells("itmCode").Value
                                row.Cells("itmAdd").Value = 2.0
                                row.Cells("itmAdd").EnterEdit() : row.Cells("itmAdd").LeaveEdit(True)
                                f.Close()
                            End Sub
        ' The assertions below rely on DoSearch returning only after the handler has closed the
        ' form.
        f.DoSearch(counter)
        Assert.That(found, [Is].EqualTo(9101))
        Assert.That(CDbl(s.ExecuteScalar(sql)), [Is].EqualTo(before + 2))
    End Sub

    <Test>
    Public Sub ScannedBarcodeRegistersToTheGood()
        Scan("WH" & placeA)
        Dim f As New frmRegisterBarcode
        AddHandler f.Shown, Sub()
                                ' The new code reaches the registration form through the scanner
                                ' only once the form is shown.
                                scanner.StandardInput.WriteLine(EanNew) : scanner.StandardInput.Flush()
                            End Sub
        Assert.That(f.RegisterBarcode(9103, counter))
        Assert.That(Barcodes.EAN_Get(EanNew), [Is].EqualTo(9103))
    End Sub
    <Test>
    Public Sub CommentIsThereOnReopening()
        Scan("WH" & placeA) : Scan(Ean2)
        Dim cell = Rows(Rows.Count - 1).Cells("itmComment")
        cell.Value = "Упаковка вскрыта"
        cell.EnterEdit() : cell.LeaveEdit(True)
        ' A second Counter on the same session and stocktake rebuilds its rows from the database.
        ' Finding the comment there proves it was stored, not just held in the grid.
        Using again As New Counter With {.Session = s, .Revision = rev}
            again.LoadHistory()
            Dim back = CType(Member(again, "grdFlow"), Xceed.Grid.GridControl).DataRows
            Assert.That(back(back.Count - 1).Cells("itmComment").Value, [Is].EqualTo("Упаковка вскрыта"))
        End Using
    End Sub

    ' A second thread refused for the same login (Новый поток, admin again) leaves the scans of the open counter finding their goods.
    <Test>
    Public Sub RefusedSecondThreadLeavesBarcodesFound()
        Dim root As New frmRoot
        root.Counters.Add(counter)
        ' The timer drives the dialogs that btnNewThread_ItemClick opens. It signs in as admin
        ' again in frmNewThread, and when the "Внимание" message appears it stops and clicks its
        ' first button.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                    If TypeOf f Is frmNewThread Then
                                        f.GetType().GetMethod("LoginInteractive", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {"admin", "admin"})
                                    ElseIf f.Text = "Внимание" Then
                                        tm.Stop()
                                        f.Controls.OfType(Of Button).First().PerformClick()
                                    End If
                                Next
                            End Sub
        tm.Start()
        ' The handler is private and is called with no sender or arguments. It returns only after
        ' the timer has dismissed its dialogs.
        root.GetType().GetMethod("btnNewThread_ItemClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(root, {Nothing, Nothing})
        tm.Stop() : root.Counters.Clear() : root.Dispose()
        Scan("WH" & placeA)
        ' After the refused second thread, the open counter must still resolve Ean1 to 9101.
        Assert.That(Scan(Ean1), [Is].EqualTo("EAN, 9101"))
    End Sub

    ' A good counted that the stocktake did not list joins it expecting its book stock: as many counted as held is no difference.
    <Test>
    Public Sub UnlistedGoodCountedExpectsItsBookStock()
        s.Execute("insert ignore into Goods (tvCode, tvArt, tvName) values (9104, 'T-4', 'Тестовая лампа')")
        ' Old stock rows are removed so that book stock is exactly the 2 inserted below, at
        ' division 1.
        s.Execute("delete from WareIO where wioGood = 9104")
        s.Execute("insert into WareIO (wioGood, wioCount, wioDevision) values (9104, 2, 1)")
        Scan("WH" & placeA)
        counter.AddByCode(9104, 2)
        ' Two counted against a book stock of 2 gives a result of 0.
        Assert.That(Rows(Rows.Count - 1).Cells("itmResult").Value, [Is].EqualTo(0.0))
    End Sub
End Class
