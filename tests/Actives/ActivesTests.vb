Imports NUnit.Framework
Imports soldaro.actives
Imports Asset = soldaro.actives.Actives
Imports DevExpress.XtraBars.Ribbon

' 001's jobs after logon: the register and its journal, the asset card, receipt and write-off,
' the asset documents and the shop's "write off into an asset" document, against the stand-in.
<TestFixture>
Public Class ActivesTests
    ''' <summary>
    ''' Session opened once in LogOn and shared by every test: the helpers query and write the
    ''' database through it, and its LastException supplies the failure message when a save returns
    ''' False.
    ''' </summary>
    Private s As soldaro.services.Session

    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' The session's LastException message is the assertion's failure text, so a failed login
        ' reports the server's reason rather than just False.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AndAlso means SetRole runs only if CanEnter succeeds, so the role is never set for a
        ' user who may not enter.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' As the logon window does: the POS's, the shop's and this part's connectors, in their order, so
        ' that the shop makes its good types before the document types hook in after them.
        For Each c In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
                Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                      Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
                Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(x) x.Priority).ToList()
            ' Registration comes before OnConnect for each module in turn; the Where above skips
            ' types already in RightsDefinotions, so another fixture in the same process does not
            ' register a module twice.
            soldaro.pos.Rights.RegisterModule(c)
            c.OnConnect()
        Next
        ' The private static AuthoriseApplication is reached by reflection because it is not
        ' public; it runs after every module has connected.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    ' The managers and divisions read here are cached for the process; later fixtures add their own.
    ' The workstation's device is detected once, announcing itself to the connectors then subscribed
    ' (002 dumps its order types then): forgotten, the next fixture detects it anew.
    <OneTimeTearDown>
    Public Sub ForgetCaches()
        ' Both private static fields of DevisionServices are set to Nothing so that the next read
        ' detects the device again.
        For Each n In {"devdevice", "dev"}
            GetType(soldaro.shop.DevisionServices).GetField(n, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Next
        ' Clearing c_managers and c_devisions makes the next access reload the managers and
        ' divisions, including rows this fixture inserted.
        GetType(soldaro.pos.ManagersService).GetField("c_managers", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        GetType(soldaro.shop.DevisionModule).GetField("c_devisions", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
    End Sub

    Private Function Ctl(Of T As Control)(f As Form, name As String) As T
        ' Find searches nested containers too, and Single throws if the name matches no control or
        ' more than one, so a renamed control fails loudly.
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    Private Function Item(Of T)(f As Form, name As String) As T
        ' Reads a non-public instance property of the form by name; menu items and other
        ' components that are not in Controls are reached this way.
        Return CType(f.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), T)
    End Function

    ' The journal with the asset's row selected, as a click leaves it (a remainder keeps it listed).
    Private Function JournalOn(a As Asset) As frmJournal
        ' The movement of 1 unit at 10 gives the asset a remainder; without it the journal would
        ' not list the row and the Single below would throw.
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 1, .Price = 10}.Save(), [Is].True)
        Dim f As New frmJournal
        f.Show()
        Dim g = Ctl(Of Xceed.Grid.GridControl)(f, "grdItems")
        ' The row is matched by its Tag, which holds the asset ID; Single fails if the asset is
        ' missing or listed twice.
        g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = a.ID))
        Return f
    End Function

    ' Answers the next message box with the given button.
    Private Sub Answer(button As String)
        ' The & is stripped before comparing, so a mnemonic caption such as "&Yes" matches "Yes";
        ' the handler must be set up before the click that raises the box.
        OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Sub

    Private Function NewActive(title As String) As Asset
        ' ID 0 makes a new record that Save inserts; warehouse 1 and division 1 are the defaults
        ' every test relies on.
        Dim a As New Asset(0) With {.Type = 13, .Title = title, .Warehouse = 1, .Devision = 1}
        Assert.That(a.Save(), [Is].True, s.LastException?.Message)
        Return a
    End Function

    Private Function Ends(a As Asset) As String
        ' concat yields "remainder/total value", e.g. 3 units worth 150 give "3/150". When the
        ' asset has no row, the query returns nothing, and & "" turns that into an empty string
        ' for the Is.Empty check.
        Return CStr(s.QueryValue("select concat(aioEnds, '/', aioPrice) from [dbo].[active_ActivesEnds] where [aioEntry] = @p0", a.ID)) & ""
    End Function

    <Test>
    Public Sub TheJournalListsAnAssetUnderItsDeviceType()
        ' Collects every ribbon group captioned Активы across all pages of the main window.
        Dim groups = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).SelectMany(Function(p) p.Groups.Cast(Of RibbonPageGroup)).Where(Function(g) g.Text = "Активы")
        ' Only enabled items count, and EqualTo checks both captions and their order.
        Assert.That(groups.SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)).Where(Function(l) l.Item.Enabled).Select(Function(l) l.Item.Caption), [Is].EqualTo({"Оборудование и материалы", "Документы"}))
        ' Ticks make the title unique, so Contains finds this run's asset and not an older one of
        ' the same name.
        Dim a = NewActive("Стенд " & Now.Ticks)
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 1, .Price = 10}.Save(), [Is].True)
        ' The asset's type name is read back from the active_Actives view.
        Assert.That(s.QueryValue("select [dscName] from [dbo].[active_Actives] where [actID] = @p0", a.ID), [Is].EqualTo("Прочее"))
        Using f As New frmJournal
            f.Show()
            Dim titles = Ctl(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmTitle").Value))
            Assert.That(titles, Does.Contain(a.Title))
        End Using
    End Sub

    <Test>
    Public Sub ANestedAssetSelectedInTheJournalIsTakenOutOfItsContainer()
        Dim a = NewActive("Стойка")
        ' Parent ties the shelf to the rack, so it shows in the rack's detail grid and not as its
        ' own journal row.
        Dim child As New Asset(0) With {.Type = 13, .Title = "Полка", .Parent = a.ID, .Warehouse = 1, .Devision = 1}
        Assert.That(child.Save(), [Is].True)
        Using f = JournalOn(a)
            Dim g = Ctl(Of Xceed.Grid.GridControl)(f, "grdItems")
            Dim detail = g.SelectedRows.OfType(Of Xceed.Grid.DataRow).Single().DetailGrids(0)
            ' The detail grid is expanded first so its data row exists before it is selected.
            detail.Collapsed = False
            Dim row = detail.DataRows.Cast(Of Xceed.Grid.DataRow).Single()
            g.SelectedRows.Add(row)
            ' The footer sums only the journal's own rows; a nested row has none of their fields.
            g.FixedFooterRows.OfType(Of soldaro.services.ExceedEx.SelectedSummaryRow).Single().Recalculate()
            ' The menu's Tag marks the cell that was right-clicked; btnExclude reads it to find
            ' the nested row, as a real right-click would.
            Item(Of ContextMenuStrip)(f, "ctxEntry").Tag = row.Cells("subTitle")
            ' The confirmation answer is set up before the click, which raises the message box.
            Answer("OK")
            Item(Of ToolStripItem)(f, "btnExclude").PerformClick()
        End Using
        ' Parent 0 after reloading shows the shelf was taken out of the rack in the database.
        Assert.That(New Asset(child.ID).Parent, [Is].EqualTo(0))
    End Sub

    ' The selection footer sums the journal's own selected rows (of its master grid), not a nested asset's row.
    <Test>
    Public Sub TheFooterSumsTheSelectedAssetsButNotANestedOne()
        ' Two top-level assets; the box saved next is nested under a.
        Dim a = NewActive("Верстак"), b = NewActive("Тиски")
        Assert.That(New Asset(0) With {.Type = 13, .Title = "Ящик", .Parent = a.ID, .Warehouse = 1, .Devision = 1}.Save() AndAlso
                    New ActivesIO(0) With {.Entry = b.ID, .Count = 1, .Price = 150}.Save(), [Is].True)
        Using f = JournalOn(a)
            Dim g = Ctl(Of Xceed.Grid.GridControl)(f, "grdItems"), detail = g.SelectedRows.OfType(Of Xceed.Grid.DataRow).Single().DetailGrids(0)
            detail.Collapsed = False
            ' b's row joins a's row, which JournalOn already selected.
            g.SelectedRows.Add(g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = b.ID))
            g.SelectedRows.Add(detail.DataRows.Cast(Of Xceed.Grid.DataRow).Single())
            ' 160 = 10 from a's movement in JournalOn + 150 from b; the selected nested box adds
            ' nothing.
            Assert.That(g.FixedFooterRows.OfType(Of soldaro.services.ExceedEx.SelectedSummaryRow).Single().Cells("itmSumm").Value, [Is].EqualTo(160))
        End Using
    End Sub

    <Test>
    Public Sub TheJournalRetypesTheSelectedAssets()
        Dim a = NewActive("Щит")
        Using f = JournalOn(a)
            ' The type is changed behind the form's back, so picking Прочее has a real change to
            ' make; the assertion then proves it was written.
            s.QueryExecute("update Actives set actType = 0 where actID = @p0", a.ID)
            ' Single fails if the dropdown holds no item captioned Прочее, or more than one.
            Item(Of ToolStripMenuItem)(f, "btnChangeType").DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Прочее").PerformClick()
        End Using
        ' The reload shows 13, the type the menu item wrote.
        Assert.That(New Asset(a.ID).Type, [Is].EqualTo(13))
    End Sub

    <Test>
    Public Sub TheJournalMarksTheSelectedAssetsDeleted()
        Dim a = NewActive("Табурет")
        Using f = JournalOn(a)
            ' Yes must be prepared before btnDelete opens its confirmation.
            Answer("Yes")
            Item(Of ToolStripItem)(f, "btnDelete").PerformClick()
        End Using
        ' The row is still there with the logged-on user recorded as deleter, so deletion only
        ' marks the asset.
        Assert.That(s.QueryValue("select actDeleter from Actives where actID = @p0", a.ID), [Is].EqualTo("admin"))
    End Sub

    <Test>
    Public Sub AnAssetHandedToADivisionOfAnotherWarehouseIsListedInThatWarehouse()
        Dim a = NewActive("Принтер")
        ' Appending SELECT @@IDENTITY returns the new warehouse's key in the same batch.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName) values ('Склад Б') SELECT @@IDENTITY"))
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values ('Отдел Б', @p0) SELECT @@IDENTITY", wh))
        Using f = JournalOn(a)
            OnDialog(Of soldaro.shop.frmDevisionSelect)(Sub(d)
                                                            ' The division is put straight into the dialog's
                                                            ' private c_selected field, and DialogResult OK then
                                                            ' closes the dialog as if the user had picked it.
                                                            d.GetType().GetField("c_selected", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(d, New soldaro.shop.Devision(dev))
                                                            d.DialogResult = DialogResult.OK
                                                        End Sub)
            Item(Of ToolStripItem)(f, "btnToDev").PerformClick()
        End Using
        ' Moving to a division also moves the asset to that division's warehouse.
        Assert.That({New Asset(a.ID).Devision, New Asset(a.ID).Warehouse}, [Is].EqualTo({dev, wh}))
    End Sub

    <Test>
    Public Sub TheRegisterPrintsWhatTheJournalShows()
        Using f = JournalOn(NewActive("Сейф"))
            ' The register opens as a report window in the main window, not as a modal dialog.
            Item(Of ToolStripItem)(f, "btnReestr").PerformClick()
        End Using
        ' Last takes the newest report window; Using closes it after the check.
        Using r = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of soldaro.services.Reporting.frmReport).Last()
            ' The one parameter is the filter built from the journal: top-level assets only, a
            ' remainder of at least 0.01, and type 13.
            Assert.That({r.ReportFile, CStr(r.Parameters.Single().Value).Trim()}, [Is].EqualTo({".\reports\repActives.rpt", "where (actParent is null) and ((isnull(aioEnds,0) >= 0.01)) and (actType in (13))"}))
        End Using
    End Sub

    <Test>
    Public Sub AWriteOffDocumentNeedsNoContractAndTakesItsLinesOff()
        Dim a = NewActive("Провод")
        ' 5 units at 50 each give a remainder of 5/250 to take the write-off from.
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 5, .Price = 50}.Save(), [Is].True)
        ' CreateDocument opens the document as an MDI child, so it is fetched from the main
        ' window's children.
        ActiveDocumentType.Types("1").CreateDocument()
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmActiveDocumentTypeDrop).Last()
            ' AddItem with -2 takes two units off, and Complete posts the document with no
            ' contract set.
            Assert.That(f.Document.AddItem(a, -2, 50) AndAlso f.Document.Complete(), [Is].True, s.LastException?.Message)
        End Using
        ' 5 − 2 = 3 units left, worth 3 × 50 = 150.
        Assert.That(Ends(a), [Is].EqualTo("3/150"))
    End Sub

    <Test>
    Public Sub AWriteOffDocumentKeepsItsAuthorWhenItsNumberIsTyped()
        ' The main window is shown first so the document window opens inside a visible MDI parent.
        soldaro.pos.Program.PrimaryWindow.Show()
        ActiveDocumentType.Types("1").CreateDocument()
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmActiveDocumentTypeDrop).Last()
            ' Typing the number is the only edit made; the manager name in the view must still be
            ' the logged-on user's.
            Ctl(Of TextBox)(f, "txtNumber").Text = "С-1"
            Assert.That(s.QueryValue("select mngName from [dbo].[actives_Documents] where [actdID] = @p0", f.Document.ID), [Is].EqualTo("Администратор"))
        End Using
    End Sub

    <Test>
    Public Sub AReceiptAndAWriteOffDocumentKeepTheirCommentWhenTheNumberIsTypedAfterIt()
        soldaro.pos.Program.PrimaryWindow.Show()
        ' Runs twice, once for each document type; each type opens its own form class.
        For Each type In {"0", "1"}
            ActiveDocumentType.Types(type).CreateDocument()
            ' MdiChildren.Last is not filtered by type, because the two types open different form
            ' classes.
            Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.Last()
                Ctl(Of TextBox)(f, "txtComment").Text = "Срочно"
                Ctl(Of TextBox)(f, "txtNumber").Text = "П-1"
                ' Document is read by reflection because the two form classes share no type that
                ' exposes it.
                Dim id = CType(f.GetType().GetProperty("Document").GetValue(f), ActiveDocuments).ID
                ' The type key is the failure message, so a failure names the document type that
                ' lost its comment.
                Assert.That(s.QueryValue("select actdComment from [dbo].[ActiveDocuments] where [actdID] = @p0", id), [Is].EqualTo("Срочно"), type)
            End Using
        Next
    End Sub

    <Test>
    Public Sub AnAssetPickedForTheWriteOffDocumentGoesAtItsUnitPrice()
        ' A unique title makes the browser search return exactly the one row that Single expects.
        Dim a = NewActive("Фильтр " & Now.Ticks)
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 5, .Price = 1000}.Save(), [Is].True)
        ActiveDocumentType.Types("1").CreateDocument()
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmActiveDocumentTypeDrop).Last()
            OnDialog(Of frmBrowseActives)(Sub(b)
                                              Field(Of ToolStripTextBox)(b, "txtSearch").Text = a.Title
                                              Field(Of ToolStripButton)(b, "btnSearch").PerformClick()
                                              Dim row = Field(Of Xceed.Grid.GridControl)(b, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single()
                                              ' Cell's protected OnDoubleClick is invoked by
                                              ' reflection to simulate a double-click, which picks
                                              ' the asset into the document.
                                              GetType(Xceed.Grid.Cell).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(row.Cells("itmID"), {EventArgs.Empty})
                                              b.Close()
                                          End Sub)
            ' btnBrowse lives in the entry control, so the control is fetched first and the button
            ' is read from it.
            Field(Of ToolStripMenuItem)(Field(Of Control)(f, "CtrlActiveDocumentEntry1"), "btnBrowse").PerformClick()
            Assert.That(f.Document.Complete(), [Is].True, s.LastException?.Message)
        End Using
        ' One unit is picked at its unit price: 5 − 1 = 4 left, worth 4 × 1000 = 4000.
        Assert.That(Ends(a), [Is].EqualTo("4/4000"))
    End Sub

    <Test>
    Public Sub TheCardSavesANewAssetAndItsContentsFollowItToAnotherPlace()
        ' No title here: the card fills it in, and Edit saves the asset, which gives it an ID.
        Dim a As New Asset(0) With {.Type = 13, .Warehouse = 1, .Devision = 1, .Manager = "admin"}
        OnDialog(Of frmActive)(Sub(f)
                                   Ctl(Of TextBox)(f, "txtTitle").Text = "Ноутбук"
                                   Ctl(Of TextBox)(f, "txtSerial").Text = "SN-7"
                                   Ctl(Of NumericUpDown)(f, "numPrice").Value = 55000
                                   ' The fields are filled before OK, so the card saves with them.
                                   Ctl(Of Button)(f, "btnOK").PerformClick()
                               End Sub)
        Assert.That(a.Edit(), [Is].True, s.LastException?.Message)
        Dim back As New Asset(a.ID)
        ' Price is compared as text, so 55000 must come back without decimals.
        Assert.That({back.Title, back.Serial, CStr(back.Price), back.Manager}, [Is].EqualTo({"Ноутбук", "SN-7", "55000", "admin"}))
        Dim child As New Asset(0) With {.Type = 13, .Title = "Блок питания", .Parent = a.ID, .Warehouse = 1, .Devision = 1}
        Assert.That(child.Save(), [Is].True)
        ' A fresh warehouse ensures the assertion cannot pass through the default warehouse 1.
        Dim wh = CInt(s.QueryValue("insert into Warehouse (whName) values ('Склад А') SELECT @@IDENTITY"))
        back.Warehouse = wh
        Assert.That(back.Save(), [Is].True)
        ' The nested power supply moves with its parent to the new warehouse.
        Assert.That(New Asset(child.ID).Warehouse, [Is].EqualTo(wh))
    End Sub

    <Test>
    Public Sub TheCardShowsADivisionMadeAfterTheDivisionsWereRead()
        ' Reading Devisions loads and caches the division list before the new division exists, so
        ' the card must cope with a stale list.
        Assert.That(soldaro.shop.DevisionModule.Devisions.ContainsKey(1), [Is].True)
        ' The new division is created only after the list was cached.
        Dim dev = CInt(s.QueryValue("insert into Devision (otdName, otdWarehouse) values ('Отдел В', 1) SELECT @@IDENTITY"))
        Dim a As New Asset(0) With {.Type = 13, .Title = "Кресло", .Warehouse = 1, .Devision = dev}
        Assert.That(a.Save(), [Is].True)
        Dim shown = ""
        OnDialog(Of frmActive)(Sub(f)
                                   ' The link caption is captured and the card closed without
                                   ' saving.
                                   shown = Ctl(Of LinkLabel)(f, "lnkDevision").Text
                                   f.Close()
                               End Sub)
        ' Edit is called only for the card it shows; its result is not checked.
        a.Edit()
        Assert.That(shown, [Is].EqualTo("Отдел В"))
    End Sub

    <Test>
    Public Sub AReceiptAndAWriteOffMoveTheRemainder()
        Dim a = NewActive("Кабель")
        OnDialog(Of frmActiveAppend)(Sub(f)
                                         ' Receipt of 4 units at 75 each.
                                         Ctl(Of NumericUpDown)(f, "numCount").Value = 4
                                         Ctl(Of NumericUpDown)(f, "numPrice").Value = 75
                                         Ctl(Of Button)(f, "btnOK").PerformClick()
                                     End Sub)
        ' An IO with ID 0 tied to the asset is a new receipt; Edit returns True once OK is
        ' pressed.
        Assert.That(New frmActiveAppend().Edit(New ActivesIO(0) With {.Entry = a.ID}), [Is].True)
        ' 4 × 75 = 300.
        Assert.That(Ends(a), [Is].EqualTo("4/300"))
        Dim offered As Decimal
        OnDialog(Of frmActiveDrop)(Sub(f)
                                       ' The count the dialog offers first is kept, then lowered
                                       ' to 1 before OK.
                                       offered = Ctl(Of NumericUpDown)(f, "numCount").Value
                                       Ctl(Of NumericUpDown)(f, "numCount").Value = 1
                                       Ctl(Of Button)(f, "btnOK").PerformClick()
                                   End Sub)
        Assert.That(New frmActiveDrop().Edit(New ActivesIO(0) With {.Entry = a.ID}), [Is].True, s.LastException?.Message)
        ' The whole remainder of 4 was offered; after writing off 1, 3 units are left at 3 × 75 =
        ' 225.
        Assert.That({offered.ToString("0"), Ends(a)}, [Is].EqualTo({"4", "3/225"}))
    End Sub

    ' An asset whose remainder costs more in all than the price box holds is offered for write-off at its unit price.
    <Test>
    Public Sub TheWriteOffOfAnAssetDearerInAllThanThePriceBoxOffersItsUnitPrice()
        Dim a = NewActive("Подъёмник")
        ' Two units at 6000000 each, so the remainder is worth 12000000 in all.
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 2, .Price = 6000000}.Save(), [Is].True)
        Dim offered As Decimal
        OnDialog(Of frmActiveDrop)(Sub(f)
                                       ' The price box's first value is read, then the form is
                                       ' closed without saving, so Edit returns False.
                                       offered = Ctl(Of NumericUpDown)(f, "numPrice").Value
                                       f.Close()
                                   End Sub)
        Assert.That(New frmActiveDrop().Edit(New ActivesIO(0) With {.Entry = a.ID}), [Is].False)
        Assert.That(offered, [Is].EqualTo(6000000))
    End Sub

    ' A write-off linked to a contract, edited from 1 to 2 units: its one loss record now reads the new sum.
    <Test>
    Public Sub AnEditedWriteOffWithAContractKeepsOneLossRecord()
        Dim a = NewActive("Компрессор")
        Assert.That(New ActivesIO(0) With {.Entry = a.ID, .Count = 3, .Price = 100}.Save(), [Is].True)
        ' The phone number is built from the tick count to keep it unique between runs.
        Dim cl As New soldaro.shop.Client(0) With {.Type = New soldaro.shop.ClientTypeFL().ID, .Name = "Сервис", .FullName = "Сервис", .Phone = "7" & Right(Now.Ticks.ToString, 10)}
        Assert.That(cl.Save(), [Is].True)
        ' Link holds the contract's GUID; this is what ties the write-off to the contract's money
        ' record.
        Dim io As New ActivesIO(0) With {.Entry = a.ID, .Link = New soldaro.shop.Contract(CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Ремонт', 0, @p0, now()) SELECT @@IDENTITY", cl.ID)), Nothing).GUID}
        For Each count In {1, 2}
            OnDialog(Of frmActiveDrop)(Sub(f)
                                           Ctl(Of NumericUpDown)(f, "numCount").Value = count
                                           Ctl(Of Button)(f, "btnOK").PerformClick()
                                       End Sub)
            ' The first pass saves the new IO; the second reloads the same IO by its GUID, so the
            ' edit changes the existing record instead of adding one.
            Assert.That(New frmActiveDrop().Edit(If(count = 1, io, New ActivesIO(CInt(s.QueryValue("select [aioID] from [dbo].[ActivesIO] where [aioGUID] = @p0", io.GUID.ToString))))), [Is].True, s.LastException?.Message)
        Next
        ' A single MoneyIO row linked to the IO carries −200, i.e. 2 units × 100.
        Assert.That(s.QueryValue("select concat(count(*), '/', sum(pioSum)) from [dbo].[MoneyIO] where [pioLink] = @p0", io.GUID.ToString), [Is].EqualTo("1/-200"))
    End Sub

    <Test>
    Public Sub AReceiptDocumentPostsItsLinesAndUnpostingTakesThemBack()
        Dim a = NewActive("Краска")
        Dim cl As New soldaro.shop.Client(0) With {.Type = New soldaro.shop.ClientTypeFL().ID, .Name = "Поставщик", .FullName = "Поставщик", .Phone = "7" & Right(Now.Ticks.ToString, 10)}
        Assert.That(cl.Save(), [Is].True)
        ' A receipt document tied to a new contract for the new client.
        Dim d As New ActiveDocuments(0) With {.Type = 0, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Поставка', 0, @p0, now()) SELECT @@IDENTITY", cl.ID))}
        ' 10 units at 12.5 make one line worth 125.
        Assert.That(d.Save() AndAlso d.AddItem(a, 10, 12.5), [Is].True, s.LastException?.Message)
        d.Open()
        ' Opening must produce exactly one invoice form; Using closes it straight away.
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmActiveDocumentTypeInvoice).Single()
        End Using
        ' The items are reloaded after the form has been open so that Complete posts the stored
        ' lines.
        d.ReloadItems()
        Assert.That(d.Complete(), [Is].True)
        ' Posting gives a remainder of 10/125 and an internal money record of 125, linked by the
        ' document's GUID.
        Assert.That({Ends(a), CStr(s.QueryValue("select [iioSumm] from [dbo].[MoneyIOInternal] where [iioLink] = @p0", d.GUID))}, [Is].EqualTo({"10/125", "125"}))
        Assert.That(s.QueryValue("select concat(adocSum, ' ', clName, ' ', mngName) from [dbo].[actives_Documents] where [actdID] = @p0", d.ID), [Is].EqualTo("125 Поставщик Администратор"))
        Using f As New frmDocuments
            f.Show()
            ' The documents list must include the posted document's ID.
            Assert.That(Ctl(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Cells("itmID").Value)), Does.Contain(d.ID))
        End Using
        Assert.That(d.UnComplete(), [Is].True)
        ' After unposting the asset has no remainder row, so Ends returns an empty string.
        Assert.That(Ends(a), [Is].Empty)
    End Sub

    <Test>
    Public Sub AWriteOffIntoAnAssetOpenedAfterAnotherWindowClosedIsUnpostedFromItsWindow()
        ' WriteOffIntoAsset returns a document for one monitor that has not been posted.
        Dim doc = WriteOffIntoAsset(1, Nothing, Nothing)
        soldaro.pos.Program.PrimaryWindow.Show()
        Dim other As New frmDocuments With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        ' Another MDI window is opened and closed first, so the document opens after it.
        other.Show() : other.Close()
        doc.GetDefinition.Open(doc)
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentToActive).Last()
            Field(Of Button)(f, "btnAccept").PerformClick()
            ' DoEvents lets the pending layout run, so the unpost button's position is final
            ' before it is measured.
            Application.DoEvents()
            Dim u = Field(Of Button)(f, "btnUnAccept"), mdi = f.Parent
            ' In sight: inside the MDI area, at the window's bottom right.
            Dim r = mdi.RectangleToClient(u.RectangleToScreen(u.ClientRectangle))
            ' The right edge must be within 40 pixels of the MDI area's right side, i.e. at the
            ' bottom right, not pushed off-screen.
            Assert.That(u.Visible AndAlso mdi.ClientRectangle.Contains(r) AndAlso r.Right > mdi.ClientSize.Width - 40, [Is].True, r.ToString())
            u.PerformClick()
        End Using
        ' The document is no longer posted after the unpost click.
        Assert.That(doc.IsCompleted, [Is].False)
    End Sub

    <Test>
    Public Sub AWriteOffIntoAnAssetOpenedBesideAnotherWindowShowsUnpostingBelowItsGrid()
        Dim doc = WriteOffIntoAsset(1, Nothing, Nothing)
        soldaro.pos.Program.PrimaryWindow.Show()
        Using other As New frmDocuments With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
            other.Show()
            ' The document opens while the other window is still open.
            doc.GetDefinition.Open(doc)
            Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentToActive).Last()
                Field(Of Button)(f, "btnAccept").PerformClick()
                Application.DoEvents()
                Dim u = Field(Of Button)(f, "btnUnAccept")
                ' Clickable: in the window and not under the grid, which lies above it.
                Assert.That(u.Visible AndAlso f.ClientRectangle.Contains(u.Bounds) AndAlso Not u.Bounds.IntersectsWith(Field(Of DataGridView)(f, "grdItems").Bounds), [Is].True, u.Bounds.ToString())
            End Using
        End Using
    End Sub

    <Test>
    Public Sub WritingStockOffIntoAnAssetMakesTheAssetOnPosting()
        ' de is filled through the ByRef argument, so the line's GUID can be used after posting.
        Dim de As soldaro.shop.WareDocumentsEntry = Nothing
        Dim doc = WriteOffIntoAsset(2, "MX-1", de)
        doc.GetDefinition.Open(doc)
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentToActive).Last()
            ' Columns 2 and 5 show the count and the serial; the count is shown as 2 even though
            ' the line holds −2.
            Assert.That(Ctl(Of DataGridView)(f, "grdItems").Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells(2).Value & " " & x.Cells(5).Value), [Is].EqualTo({"2 MX-1"}))
        End Using
        ' CompleteDocument returns True or an Exception, and the exception's message becomes the
        ' failure text.
        Dim r = doc.GetDefinition.CompleteDocument(doc)
        Assert.That(r, [Is].True, If(TryCast(r, Exception)?.Message, ""))
        ' The asset made on posting is found by the GUID of the document line.
        Dim act As New Asset(de.GUID)
        ' The asset's value is 2 × 7000 = 14000, which matches the low price and not the 9000 sale
        ' price.
        Assert.That({act.Serial, act.Manager, Ends(act)}, [Is].EqualTo({"MX-1", "admin", "2/14000"}))
        Assert.That(act.Title, Does.StartWith("Монитор"))
    End Sub

    <Test>
    Public Sub AWriteOffIntoAnAssetShowsTheLineTypeByNameAndKeepsTheTypePickedFromItsList()
        Dim doc = WriteOffIntoAsset(1, Nothing, Nothing)
        doc.GetDefinition.Open(doc)
        Using f = soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWareIODocumentToActive).Last()
            Dim g = Ctl(Of DataGridView)(f, "grdItems"), de = CType(g.Rows(0).Tag, soldaro.shop.WareDocumentsEntry)
            ' Column 4 is the type column; it shows the name, not the stored "13".
            g.CurrentCell = g.Rows(0).Cells(4)
            Assert.That(g.CurrentCell.FormattedValue, [Is].EqualTo("Прочее"))
            ' The type is cleared, so the value checked afterwards can only come from the combo
            ' box.
            de.ExSet("type", "")
            g.BeginEdit(True)
            CType(g.EditingControl, ComboBox).SelectedItem = "Прочее"
            ' Ending the edit must store the picked name's key, "13", in the line.
            Assert.That(g.EndEdit() AndAlso de.ExGet("type") = "13", [Is].True)
        End Using
    End Sub

    ''' <summary>A write-off of count monitors (7 000 each, 5 in stock) into an asset, its line de.</summary>
    Private Function WriteOffIntoAsset(count As Integer, serial As String, ByRef de As soldaro.shop.WareDocumentsEntry) As soldaro.shop.WareDocument
        ' The article is made unique with the tick count; the returned identity is the new good's
        ' code.
        Dim code = CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvLowPrice, tvGoodType) values (@p0, 'Монитор', 9000, 7000, 0) SELECT @@IDENTITY", "M-" & Now.Ticks))
        ' Puts 5 units of the good into stock in division 1.
        s.QueryExecute("insert into WareIO (wioGood, wioCount, wioDevision) values (@p0, 5, 1)", code)
        Dim doc As New soldaro.shop.WareDocument(0) With {.Type = 30, .Devision = 1, .Warehouse = 1}
        ' The extra fields repeat division, warehouse and manager as strings; the manager later
        ' becomes the made asset's manager.
        doc.SetEx("devision", "1") : doc.SetEx("warehouse", "1") : doc.SetEx("manager", "admin")
        de = doc.CreateItem(code)
        ' The count is negative because it is a write-off; type 13 becomes the asset's type on
        ' posting.
        de.Devision = 1 : de.Count = -count : de.ExSet("type", "13")
        ' The serial is set only when one is given; Nothing leaves the line without it.
        If serial IsNot Nothing Then de.ExSet("serial", serial)
        Assert.That(doc.AddItem(de), [Is].True, s.LastException?.Message)
        Return doc
    End Function
End Class
