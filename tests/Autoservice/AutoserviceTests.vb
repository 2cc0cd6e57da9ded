Imports NUnit.Framework
Imports soldaro.autoservice
Imports DevExpress.XtraBars.Ribbon
Imports DocumentFormat.OpenXml.Packaging
Imports Xl = DocumentFormat.OpenXml.Spreadsheet

' The car-service part (002) joined to the POS after the administrator's logon, its jobs through its
' own classes and the database stand-in.
<TestFixture>
Public Class AutoserviceTests
    ''' <summary>
    ''' Session shared by every test in the fixture. It is logged on once in LogOn, and the tests
    ''' read its LastException for their failure messages.
    ''' </summary>
    Private s As soldaro.services.Session

    ''' <summary>
    ''' NUnit runs this once before any test, so every test relies on the administrator's session,
    ''' the role it sets and the connectors registered here. If it fails, the whole fixture fails.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub LogOn()
        ' The session is built with its ApplicationEx set before Login is called, so the logon
        ' carries that application name.
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        ' Logs on to the program's default server as admin/admin with "de" as the last argument.
        ' On failure, the assertion message shows the session's last exception, or nothing if
        ' there is none.
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AndAlso stops at a failed CanEnter, so SetRole runs only for a session that may enter.
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' As the logon window does: each connector of the POS, the shop and the car service registers its rights and connects, once.
        Dim connectors = {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(soldaro.shop.connector).Assembly, GetType(Connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
            Where(Function(t) t.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                  Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is t)).
            Select(Function(t) CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)).OrderBy(Function(c) c.Priority).ToList()
        ' The connectors arrive sorted by ascending Priority, so lower-priority numbers register
        ' and connect first. The set is every non-abstract classEmptyJournal subclass with a
        ' parameterless constructor, taken from the three assemblies, minus any type already held
        ' as a module in RightsDefinotions.
        For Each c In connectors
            ' Each module's rights are registered before its OnConnect runs.
            soldaro.pos.Rights.RegisterModule(c)
            ' A connector is connected only after its own rights are registered. Connectors later
            ' in the list connect after the earlier ones have done so.
            c.OnConnect()
        Next
        ' Calls the shared, non-public AuthoriseApplication with the session as its only argument.
        ' The target is Nothing because the method is static. If the name or binding flags stop
        ' matching, GetMethod yields Nothing and the Invoke throws.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    ''' <summary>
    ''' The page is found by content rather than by caption. It is the one ribbon page holding a
    ''' link whose item Tag is a WorkNaryadType.
    ''' </summary>
    <Test>
    Public Sub PageShowsAnEnabledNewOrderButtonPerOrderType()
        ' Single throws if no page, or more than one page, carries such a link, so the test also
        ' fails when the order buttons are spread over two pages.
        Dim page = CType(soldaro.pos.Program.PrimaryWindow, RibbonForm).Ribbon.Pages.Cast(Of RibbonPage).Single(Function(p) p.Groups.Cast(Of RibbonPageGroup).Any(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Any(Function(l) TypeOf l.Item.Tag Is WorkNaryadType)))
        ' Collects the captions of enabled items over all groups of that page, so a disabled
        ' button with the right caption does not count.
        Dim enabled = page.Groups.Cast(Of RibbonPageGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)).Where(Function(l) l.Item.Enabled).Select(Function(l) l.Item.Caption).ToList()
        ' Each of the four captions must be among the enabled ones. Extra enabled items on the
        ' page do not fail the test.
        Assert.That(enabled, Does.Contain("Коммерческий ремонт").And.Contain("Регламентное ТО").And.Contain("Гарантийный ремонт").And.Contain("Установка доп. оборудования"))
    End Sub

    ''' <summary>
    ''' Round trip of a repair order: saved, then read back both by its ID and by its GUID.
    ''' </summary>
    <Test>
    Public Sub OrderIsSavedAndReadBack()
        ' ID 0 makes a new order. Save assigns the ID and GUID used to read it back below.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1, .Client = 7, .Payer = 7, .Car = 3, .Contract = 5}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' Constructing with the saved ID loads the stored order.
        Dim back As New WorkNaryad(n.ID)
        ' Compares the five fields as an ordered array, so type 0, work place 1, client 7, car 3
        ' and contract 5 must come back in that order. Devision and Payer are not checked.
        Assert.That({back.Type, back.WorkAt, back.Client, back.Car, back.Contract}, [Is].EqualTo({0, 1, 7, 3, 5}))
        ' The GUID constructor must find the same row as the ID one.
        Assert.That(New WorkNaryad(n.GUID).ID, [Is].EqualTo(n.ID))
        ' The journal names the order's type as the connector dumped it on the workstation's start.
        Assert.That(s.QueryValue("select typeName from works_Journal where wknID = @p0", n.ID), [Is].EqualTo("Коммерческий ремонт"))
    End Sub

    ''' <summary>
    ''' The stored procedure must list an order once one of its works carries a material, without
    ''' any issue step in between.
    ''' </summary>
    <Test>
    Public Sub StoresListTheOrderWhoseMaterialsWaitForIssue()
        ' A bare order with no client or car is enough here.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' The work is tied to the order through Naryad, not added through the order's AddWork, and
        ' is saved first so that AddMaterial has a saved work to attach to.
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Naryad = n.ID, .Name = "Замена колодок", .Time = 1}
        ' AndAlso means AddMaterial runs only after a successful Save. The material's Devision 1
        ' matches the argument passed to the procedure below.
        Assert.That(w.Save() AndAlso w.AddMaterial(New WorkNaryadMaterials With {.Code = 500027, .Name = "Колодки", .Count = 1, .PayPrice = 3000, .Devision = 1}), [Is].True)
        ' Runs the procedure with 1 as its argument and reads its result set row by row.
        Dim r = s.QueryReader("exec dbo.narayd_WareoutList @p0", 1)
        Dim ids As New List(Of Integer)
        ' Collects every listed wknID. Other orders left by earlier tests may be listed too, so
        ' only containment is checked.
        While r.Read()
            ids.Add(CInt(r("wknID")))
        End While
        ' The reader is closed before asserting, so it is not left open on the shared session if
        ' the assertion fails.
        r.Close()
        ' The procedure may list more orders than this one; this order only has to be among them.
        Assert.That(ids, Does.Contain(n.ID))
    End Sub

    ' Скидки → a sum of 500 on an order with works of 3 750 and 1 250: closing the list spreads it over both works and the
    ' order's total drops by 500; the order reads its discounts again, as its window does each time it opens.
    <Test>
    Public Sub OrderDiscountIsSpreadOverTheOrdersWorks()
        ' Worked example: works of 3750 and 1250 total 5000. 500 spread by price gives 500 × 3750
        ' / 5000 = 375 and 500 × 1250 / 5000 = 125, and the total falls to 5000 − 500 = 4500.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' The orderings are filled first because each added work takes the first ordering's ID as
        ' its Etap.
        n.FillOrderings()
        ' Each work is added through the order with Parent set to it, type 3, one hour and a fixed
        ' price, so its price does not come from norm hours.
        For Each price In {3750, 1250}
            Assert.That(n.AddWork(New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Работа", .Time = 1, .FixedPrice = price}), [Is].True)
        Next
        ' The discount is saved straight to the order by its ID. The order object in memory only
        ' sees it after FillDiscounts.
        Assert.That(New WorkNaryadDiscounts(0) With {.Type = 0, .Naryad = n.ID, .Sum = 500, .Description = "Постоянный клиент"}.Save(), [Is].True, s.LastException?.Message)
        ' As closing the discounts list does (ctrlNaryadEntry.btnDiscounts_Click).
        Assert.That(n.FillDiscounts() AndAlso n.UpdateDiscounts(), [Is].True, s.LastException?.Message)
        ' A fresh copy of the order is read so that the discounts and sums come from the database,
        ' not from the object that spread them.
        Dim back As New WorkNaryad(n.ID)
        ' Works and materials must be filled before GetSumm and the Works list are used.
        ' FillDiscounts reloads the order discount as the order window does.
        Assert.That(back.FillWorksAndMaterials() AndAlso back.FillDiscounts(), [Is].True, s.LastException?.Message)
        ' EquivalentTo ignores order, so it does not matter which of the two works is read first.
        Assert.That(back.Works.Select(Function(w) w.Discount), [Is].EquivalentTo({375.0, 125.0}))
        ' 5000 of fixed prices less the 500 discount.
        Assert.That(back.GetSumm(), [Is].EqualTo(4500.0))
    End Sub

    ' A sum of 10 over two works of 2 × 200 and 2 × 100: the last kopecks go out per unit and the discount stays 10
    ' (a float remainder just under 0.02 was floored to 0.01, so the discount was cut to 9.98).
    <Test>
    Public Sub OrderDiscountKeepsItsSumWhenTheLastKopecksGoOutPerUnit()
        ' Worked example: two works of 2 × 200 = 400 and 2 × 100 = 200, total 600. The 10 is split
        ' so that each work's per-unit discount times its count of 2 gives 3.34 × 2 + 1.66 × 2 =
        ' 6.68 + 3.32 = 10.00.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' Orderings are needed for the Etap of each work, as in the previous test.
        n.FillOrderings()
        ' Count 2 on each work is what makes the discount go out per unit, so the remainder has to
        ' be spread in kopecks per unit.
        For Each price In {200, 100}
            Assert.That(n.AddWork(New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Работа", .Count = 2, .Time = 1, .FixedPrice = price}), [Is].True)
        Next
        ' The discount object is kept so that its stored sum can be checked by its ID after the
        ' spread.
        Dim d As New WorkNaryadDiscounts(0) With {.Type = 0, .Naryad = n.ID, .Sum = 10, .Description = "Постоянный клиент"}
        ' Save, FillDiscounts and UpdateDiscounts run in that order and stop at the first failure.
        ' UpdateDiscounts is what spreads the sum and may rewrite the stored discount.
        Assert.That(d.Save() AndAlso n.FillDiscounts() AndAlso n.UpdateDiscounts(), [Is].True, s.LastException?.Message)
        ' The stored discount row must still hold exactly 10 after the spread.
        Assert.That(s.QueryValue("select wndSum from WorkNaryadDiscounts where wndID = @p0", d.ID), [Is].EqualTo(10.0))
        Dim back As New WorkNaryad(n.ID)
        Assert.That(back.FillWorksAndMaterials(), [Is].True)
        ' Per-unit discounts read back from the database. 3.34 and 1.66 sum to 5.00 per unit,
        ' which is 10.00 over the count of 2.
        Assert.That(back.Works.Select(Function(w) w.Discount), [Is].EquivalentTo({3.34, 1.66}))
    End Sub

    ' Выдать все: the employees who may receive the order's materials list with their position (here the order's manager, the administrator).
    <Test>
    Public Sub MaterialReceiversListTheOrdersManagerWithHisPosition()
        ' The order's manager is set by SQL because the receivers list is built from the order's
        ' manager.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' 'admin' is the logged-on administrator, whose name and position are both expected as
        ' "Администратор".
        s.QueryExecute("update WorkNaryad set wknManager = 'admin' where wknID = @p0", n.ID) ' as the journal's manager assignment does
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Naryad = n.ID, .Name = "Замена колодок", .Time = 1}
        Dim m As New WorkNaryadMaterials With {.Code = 500027, .Name = "Колодки", .Count = 1, .PayPrice = 3000, .Devision = 1}
        Assert.That(w.Save() AndAlso w.AddMaterial(m), [Is].True)
        ' The form is built but not shown. Its private field and loader are driven directly.
        Using f As New frmMaterialOutputReceiver
            ' c_ids takes the material IDs as a string. Here it is the single new material's ID,
            ' which is how the form finds the order and its manager.
            f.GetType.GetField("c_ids", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, CStr(m.ID))
            ' Calls reaches only non-public instance methods. LoadManagers must exist under that
            ' name with no parameters.
            Calls(f, "LoadManagers") ' as SelectReceiver does before it shows the list
            ' Each grid row is turned into "name|position". Exactly one row must result, so only
            ' the order's manager is listed.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) r.Cells("itmName").Value & "|" & r.Cells("itmDolgn").Value), [Is].EqualTo({"Администратор|Администратор"}))
        End Using
    End Sub

    ' Выдать все: an employee with no position recorded is listed with an empty position.
    <Test>
    Public Sub MaterialReceiversListAnEmployeeWithNoPosition()
        ' The Ticks suffix gives a new employee UID on every run, so the insert below does not
        ' clash with rows from earlier runs.
        Dim uid = "np" & Now.Ticks
        ' The employee is inserted with no mngDolgn at all, so the position column the form reads
        ' is empty for him.
        s.QueryExecute("insert into Managers (mngUID, mngName, mngIsWorker) values (@p0, 'Без должности', 1)", uid)
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' Assigns the new employee as the order's manager, with @p1 carrying the UID and @p0 the
        ' order.
        s.QueryExecute("update WorkNaryad set wknManager = @p1 where wknID = @p0", n.ID, uid)
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Naryad = n.ID, .Name = "Замена колодок", .Time = 1}
        Dim m As New WorkNaryadMaterials With {.Code = 500027, .Name = "Колодки", .Count = 1, .PayPrice = 3000, .Devision = 1}
        Assert.That(w.Save() AndAlso w.AddMaterial(m), [Is].True)
        ' Same path as the previous test: the material's ID in c_ids, then LoadManagers.
        Using f As New frmMaterialOutputReceiver
            f.GetType.GetField("c_ids", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, CStr(m.ID))
            Calls(f, "LoadManagers")
            ' The position part after the "|" must be empty. A missing position shows as an empty
            ' cell rather than dropping the row.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) r.Cells("itmName").Value & "|" & r.Cells("itmDolgn").Value), [Is].EqualTo({"Без должности|"}))
        End Using
    End Sub

    ' Выдача материалов of an order with no material left (its last one returned in full) names its lists without counts.
    <Test>
    Public Sub IssueOfAnOrderWithNoMaterialLeftCountsNothing()
        ' The order has no works or materials at all, so every count the form could show is zero.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True, s.LastException?.Message)
        ' The form is not shown. Its order field is set and its statistics are recomputed
        ' directly.
        Using f As New frmMaterialOutputs
            ' c_naryad takes the WorkNaryad object itself, not its ID.
            f.GetType.GetField("c_naryad", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, n)
            ' RefreshStats reads the order from c_naryad, so the field must be set before this
            ' call.
            Calls(f, "RefreshStats") ' as the list reloads after Вернуть выбранное
            ' The three radio buttons must carry their bare titles, with no count appended, in the
            ' order queue, collected, issued.
            Assert.That({"rbtQueue", "rbtCollected", "rbtOuted"}.Select(Function(b) Field(Of RadioButton)(f, b).Text), [Is].EqualTo({"На сборку", "Готово к выдаче", "Выдано"}))
        End Using
    End Sub

    ' Подбор материалов: a good taken twice with no warehouse chosen counts 2 in one basket row.
    <Test>
    Public Sub GoodTakenTwiceWithNoWarehouseChosenCountsInOneBasketRow()
        ' The basket form is only constructed. Its insert handler is invoked directly, twice with
        ' identical arguments.
        Using f As New frmMaterialBrowserGoods
            ' The same good code 500025 with the same arguments as the next call, and Nothing as
            ' the last argument.
            Calls(f, "browseGoods_InsertGood", 500025, 1, 0, False, 500.0, Nothing)
            Calls(f, "browseGoods_InsertGood", 500025, 1, 0, False, 500.0, Nothing)
            ' Exactly one basket row with count 2. Two rows of 1 would fail the EqualTo on the
            ' one-element array.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdBasket").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CDbl(r.Cells("itmCount").Value)), [Is].EqualTo({2.0}))
        End Using
    End Sub

    <Test>
    Public Sub WorkPostIsSavedAndRenamed()
        ' A new post (ID 0) in division 1. Save gives it the ID used for the rename.
        Dim p As New WorkPost(0) With {.Devision = 1, .Title = "Пост 1", .Type = 0}
        Assert.That(p.Save(), [Is].True, s.LastException?.Message)
        ' Saving the same object again must update its row rather than insert a second post.
        p.Title = "Пост 2"
        ' The title is checked on a freshly loaded post, so it comes from the database.
        Assert.That(p.Save() AndAlso New WorkPost(p.ID).Title = "Пост 2", [Is].True)
    End Sub

    <Test>
    Public Sub WorkPostPickerListsOnlyThePostsItsConditionLets()
        ' Two posts are saved; only the first one's ID is put in the picker's condition.
        Dim p As New WorkPost(0) With {.Devision = 1, .Title = "Пост А", .Type = 0}
        ' AndAlso saves post Б only after post А has been saved.
        Assert.That(p.Save() AndAlso New WorkPost(0) With {.Devision = 1, .Title = "Пост Б", .Type = 0}.Save(), [Is].True, s.LastException?.Message)
        Dim posts As Integer() = Nothing
        ' OnDialog registers the handler before the picker opens. The handler collects what the
        ' tree shows and closes the dialog without choosing.
        OnDialog(Of frmWorkPostsSelect)(Sub(f)
                                            ' Posts sit two levels below the root nodes. The code
                                            ' steps root → child → grandchild and takes each
                                            ' grandchild's Tag as a WorkPost.
                                            posts = Field(Of TreeView)(f, "treePosts").Nodes.Cast(Of TreeNode).SelectMany(Function(w) w.Nodes.Cast(Of TreeNode)).
                                                SelectMany(Function(d) d.Nodes.Cast(Of TreeNode)).Select(Function(n) CType(n.Tag, WorkPost).ID).ToArray()
                                            ' Closing without a choice lets SelectPost return.
                                            f.Close()
                                        End Sub)
        ' The condition is a SQL filter on wpsID. Since the dialog closes without a choice,
        ' SelectPost returns Nothing.
        Assert.That(New frmWorkPostsSelect().SelectPost("wpsID = " & p.ID), [Is].Null)
        ' Only the post matched by the condition may appear, so post Б and older posts are
        ' filtered out.
        Assert.That(posts, [Is].EqualTo({p.ID}))
    End Sub

    <Test>
    Public Sub PostControllerKeepsItsIP()
        ' Only the title and IP are set before saving.
        Dim c As New WorkPostControllers(0) With {.Title = "Контроллер 1", .IP = "10.0.0.7"}
        Assert.That(c.Save(), [Is].True, s.LastException?.Message)
        ' Read back through a new object by ID, so the IP string comes from the stored row.
        Assert.That(New WorkPostControllers(c.ID).IP, [Is].EqualTo("10.0.0.7"))
    End Sub

    <Test>
    Public Sub WorkWithMaterialIsSavedDiscardedAndRestored()
        ' A work not tied to any order. Its sum comes from the fixed price 2000, the count 2 and
        ' the discount 100.
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Name = "Замена масла", .Count = 2, .Time = 0.5, .FixedPrice = 2000, .Discount = 100}
        ' Sum is computed on the unsaved object, before anything is stored.
        Assert.That(w.Sum, [Is].EqualTo(1800))
        ' Saved first, so the materials below have a work ID to attach to.
        Assert.That(w.Save(), [Is].True, s.LastException?.Message)
        ' 4 × 500 = 2000 of the work's own material.
        Assert.That(w.AddMaterial(New WorkNaryadMaterials With {.Code = 500025, .Name = "Масло", .Count = 4, .PayPrice = 500}), [Is].True)
        ' Client = True marks the client's own oil. Its 900 is left out of MaterialSumm below.
        Assert.That(w.AddMaterial(New WorkNaryadMaterials With {.Code = 500026, .Name = "Свое масло", .Count = 1, .PayPrice = 900, .Client = True}), [Is].True)
        Dim back As New WorkNaryadEntry(w.ID, Nothing)
        ' A new object loaded by ID. FillMaterials must load both materials before MaterialCount
        ' is read.
        Assert.That(back.FillMaterials() AndAlso back.MaterialCount = 2, [Is].True)
        ' 2000 is the 4 × 500 line alone. With the client's 900 it would be 2900.
        Assert.That(back.MaterialSumm, [Is].EqualTo(2000))
        ' A discarded work must report IsDiscarded and a Sum of 0.
        Assert.That(back.DiscardWork("клиент отказался") AndAlso back.IsDiscarded AndAlso back.Sum = 0, [Is].True)
        ' UnDiscardWork clears the discarded state on the same object.
        Assert.That(back.UnDiscardWork() AndAlso Not back.IsDiscarded, [Is].True)
        ' Materials(0) is the first material as loaded. The assertion below shows it is the work's
        ' own oil, so the client's line is the one that remains.
        Assert.That(back.RemoveMaterial(back.Materials(0)), [Is].True, s.LastException?.Message)
        ' Reloaded again so that the removal is checked in the database.
        Dim again As New WorkNaryadEntry(w.ID, Nothing)
        again.FillMaterials()
        ' Only the client's oil may remain, and the list must match exactly.
        Assert.That(again.Materials.Select(Function(m) m.Name), [Is].EqualTo({"Свое масло"}))
    End Sub

    <Test>
    Public Sub RegulationStepKeepsItsNextStepAndLinkedWorks()
        ' The later step is saved first because the earlier one stores its ID in NextTO.
        Dim t2 As New WorkReglamentTOs(0) With {.Reglament = 1, .Name = "ТО-2", .Run = 30000, .Cost = 1500}
        Assert.That(t2.Save(), [Is].True, s.LastException?.Message)
        ' TO-1 points to TO-2 and stores its next-run window of 15000 to 16000.
        Dim t1 As New WorkReglamentTOs(0) With {.Reglament = 1, .Name = "ТО-1", .Run = 15000, .NextTO = t2.ID, .NextRunFrom = 15000, .NextRunTo = 16000}
        Assert.That(t1.Save(), [Is].True)
        ' Reads TO-1 again, follows its stored NextTO and loads that step, which must be TO-2.
        Assert.That(New WorkReglamentTOs(New WorkReglamentTOs(t1.ID).NextTO).Name, [Is].EqualTo("ТО-2"))
        ' A regulation work with 0.3 hours, under regulation 1 like the steps.
        Dim w As New WorkReglamentTOEntry(0) With {.Parent = 1, .Title = "Замена фильтра", .Time = 0.3}
        Assert.That(w.Save(), [Is].True)
        ' Links the work to TO-1 with 1 as the third argument.
        s.QueryExecute("exec work_reglament_linktoTO @p0, @p1, 1", w.ID, t1.ID)
        ' After the call with 1, the step's mustTimes equals the work's 0.3. Within absorbs
        ' floating-point rounding.
        Assert.That(CDbl(s.QueryValue("select mustTimes from dbo.works_ReglamentTOs where wrtoID = @p0", t1.ID)), [Is].EqualTo(0.3).Within(0.001))
        ' The same link call with 2 as its third argument.
        s.QueryExecute("exec work_reglament_linktoTO @p0, @p1, 2", w.ID, t1.ID)
        ' After it the step's mustTimes is NULL, which the query returns as DBNull.Value.
        Assert.That(s.QueryValue("select mustTimes from dbo.works_ReglamentTOs where wrtoID = @p0", t1.ID), [Is].EqualTo(DBNull.Value))
    End Sub
    <Test>
    Public Sub RegulationWorksListShowsTheWorksCode()
        ' A regulation of its own, so its works list holds only the work below.
        s.QueryExecute("insert into WorkReglament (wrgTitle) values ('Регламент с кодами')")
        ' The newest regulation ID is taken as the one just inserted.
        Dim reg As Integer = s.QueryValue("select max(wrgID) from WorkReglament")
        ' The code "Р-77" is the value the works grid must show.
        Dim w As New WorkReglamentTOEntry(0) With {.Parent = reg, .Code = "Р-77", .Title = "Замена свечей", .Time = 0.4}
        Assert.That(w.Save(), [Is].True, s.LastException?.Message)
        Using f As New frmReglament
            ' Open loads the regulation into the form before the works list is built.
            f.Open(New WorkReglament(reg)) ' as the plans list opens a regulation; its Работы tab lists the works
            Calls(f, "LoadWorksList")
            ' grdWorksList is read as a property through Member, not as a field.
            Dim grid = CType(Member(f, "grdWorksList"), Xceed.Grid.GridControl)
            ' The row is matched by its Tag against the work's ID, so other works in the grid do
            ' not matter.
            Assert.That(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = w.ID).Cells("wrkCode").Value, [Is].EqualTo("Р-77"))
        End Using
    End Sub

    ' A regulation with a TO step, a work linked to it, the work's material, a pack and the material's good in the pack.
    Private Function RegulationWithAWorkMaterialAndPack() As Integer
        ' Each insert ends with SELECT @@IDENTITY, so QueryValue returns the new row's ID and the
        ' rows can be chained.
        Dim reg = CInt(s.QueryValue("insert into WorkReglament (wrgTitle) values ('Регламент') SELECT @@IDENTITY"))
        ' The TO step belongs to the new regulation.
        Dim t = s.QueryValue("insert into WorkReglamentTOs (wrtoReglament, wrtoName) values (@p0, 'ТО-1') SELECT @@IDENTITY", reg)
        ' The work also hangs directly on the regulation through wreParent.
        Dim w = s.QueryValue("insert into WorkReglamentTOEntry (wreParent, wreTitle) values (@p0, 'Замена масла') SELECT @@IDENTITY", reg)
        ' Links the work to the TO step.
        s.QueryExecute("insert into WorkReglamentsLinks (wrtlEntry, wrtlTO) values (@p0, @p1)", w, t)
        ' The work's material, by title only.
        Dim m = s.QueryValue("insert into WorkReglamentMaterials (wrmEntry, wrmTitle) values (@p0, 'Масло') SELECT @@IDENTITY", w)
        ' The pack belongs to the regulation as well.
        Dim p = s.QueryValue("insert into WorkReglamentPacks (wrpReglament, wrpTitle) values (@p0, 'Оригинал') SELECT @@IDENTITY", reg)
        ' Ties the material to the pack with good code 500025 and count 4, the values the full
        ' copy must carry over.
        s.QueryExecute("insert into WorkReglamentMaterialsLinks (wmlMaterial, wmlPack, wmlCode, wmlCount) values (@p0, @p1, 500025, 4)", m, p)
        ' Only the regulation's ID is returned. The copy tests find everything else by joining
        ' from it.
        Return reg
    End Function

    ' "Дублировать регламент и работы": the copy takes the works, each linked to the copy's own TO step.
    <Test>
    Public Sub RegulationCopyTakesItsWorksLinkedToTheCopysSteps()
        ' The procedure returns the copy's regulation ID. The helper builds a new source
        ' regulation each time.
        Dim copy = CInt(s.QueryValue("exec dbo.work_ReglamentCopy @p0", RegulationWithAWorkMaterialAndPack()))
        ' The join requires the linked TO to belong to the same regulation as the work
        ' (wrtoReglament = wreParent), so a link still pointing at the source regulation's step
        ' yields no row.
        Assert.That(s.QueryValue("select concat(wreTitle, '/', wrtoName) from WorkReglamentTOEntry join WorkReglamentsLinks on wrtlEntry = wreID
            join WorkReglamentTOs on wrtoID = wrtlTO and wrtoReglament = wreParent where wreParent = @p0", copy), [Is].EqualTo("Замена масла/ТО-1"))
    End Sub

    ' "Полный дубликат регламента" also takes the works' materials, the packs and each material's good in each pack.
    <Test>
    Public Sub FullRegulationCopyTakesTheMaterialsPacksAndTheirGoods()
        ' The full copy of a newly built regulation. Its returned ID is the copy.
        Dim copy = CInt(s.QueryValue("exec dbo.work_ReglamentCopyFull @p0", RegulationWithAWorkMaterialAndPack()))
        ' The pack is joined with wrpReglament = wreParent, so the material must be linked to the
        ' copy's own pack. The code and count must come through as "500025/4".
        Assert.That(s.QueryValue("select concat(wrmTitle, '/', wrpTitle, '/', wmlCode, '/', wmlCount) from WorkReglamentTOEntry join WorkReglamentMaterials on wrmEntry = wreID
            join WorkReglamentMaterialsLinks on wmlMaterial = wrmID join WorkReglamentPacks on wrpID = wmlPack and wrpReglament = wreParent where wreParent = @p0", copy), [Is].EqualTo("Масло/Оригинал/500025/4"))
    End Sub

    ' Добавить работу of the fixed works opens the fixed work's editor, and the saved work is listed.
    <Test>
    Public Sub AddedFixedWorkIsMadeInItsEditorAndListed()
        ' Exceptions raised while the editor dialog is handled are collected here, and the test
        ' requires the list to be empty.
        Dim errors As New List(Of Exception)
        ' The editor is filled and confirmed from OnDialog's handler while the add button's click
        ' is running.
        OnDialog(Of frmWorkTypeFixed)(Sub(d)
                                           Field(Of TextBox)(d, "txtTitle").Text = "Развал-схождение"
                                           Field(Of NumericUpDown)(d, "numTime").Value = 1
                                           ' OK saves the work with its title and time of 1.
                                           Field(Of Button)(d, "btnOK").PerformClick()
                                       End Sub, errors)
        ' The dictionary is shown so that its grid loads before and after the add.
        Using f As New frmFixedWorksDict
            f.Show()
            ' The click opens the editor handled above, and the list is reloaded once the dialog
            ' has closed.
            Field(Of ToolStripMenuItem)(f, "btnWorkAdd").PerformClick()
            ' No exception may have come from the editor's handling.
            Assert.That(errors, [Is].Empty)
            ' Exactly one row has the title. Because the title is the same on every run, this also
            ' relies on no earlier run's row still being listed.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Count(Function(r) r.Cells("itmName").Value = "Развал-схождение"), [Is].EqualTo(1))
        End Using
    End Sub

    ''' <summary>
    ''' Reads a property by name, public or not. If no such property exists, GetProperty returns
    ''' Nothing and the GetValue call throws NullReferenceException.
    ''' </summary>
    Private Shared Function Member(o As Object, name As String) As Object
        Return o.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(o)
    End Function

    ''' <summary>
    ''' Invokes a non-public instance method by name. Public methods are not found with these flags,
    ''' and the arguments must match the method's parameters in count and type.
    ''' </summary>
    Private Shared Function Calls(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(o, args)
    End Function

    <Test>
    Public Sub ImportedNormCatalogueKeepsItsNormTimesAndCategoriesAndListsThem()
        ' A workbook as the OpenXML SDK writes it plainly: text inline, numbers untyped, no styles part.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "norms" & Now.Ticks & ".xlsx"), title = "Нормы " & Now.Ticks
        ' Builds a cell for a reference such as "E2". Numbers get a bare CellValue with no data
        ' type; text gets an inline string typed InlineString.
        Dim cell = Function(ref As String, v As String, number As Boolean) If(number, New Xl.Cell(New Xl.CellValue(v)) With {.CellReference = ref}, New Xl.Cell(New Xl.InlineString(New Xl.Text(v))) With {.CellReference = ref, .DataType = Xl.CellValues.InlineString})
        Using doc = SpreadsheetDocument.Create(path, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
            ' A workbook part with one worksheet part; no shared strings or styles part is added.
            Dim part = doc.AddWorkbookPart().AddNewPart(Of WorksheetPart)()
            ' Row i gets RowIndex i + 1, and column j takes its letter from "ABCDEFG". A cell is
            ' numeric only outside the header (i > 0) and in columns E and F (j 4 and 5). For
            ' example, 0.5 becomes the number cell E2.
            part.Worksheet = New Xl.Worksheet(New Xl.SheetData({"Код|Узел|Работа|Описание|Норма|Кол-во|Категория", "Н1|Двигатель|Замена масла|-|0.5|1|Слесарные работы", "Н2|Подвеска|Замена колодок|-|1.2|1|Кузовные работы"}.Select(Function(r, i) New Xl.Row(r.Split("|"c).Select(Function(v, j) cell("ABCDEFG"(j) & (i + 1), v, i > 0 AndAlso j > 3 AndAlso j < 6))) With {.RowIndex = CUInt(i + 1)})))
            ' The single sheet is linked to the worksheet part by its relationship ID.
            doc.WorkbookPart.Workbook = New Xl.Workbook(New Xl.Sheets(New Xl.Sheet With {.Id = doc.WorkbookPart.GetIdOfPart(part), .SheetId = 1UI, .Name = "Работы"}))
        End Using
        ' Every 200 ms the timer closes any open MessageBoxForm, so a message raised during the
        ' import cannot block the test.
        Dim box As New Timer With {.Interval = 200}
        ' The forms are copied to a list first, so closing them does not change the collection
        ' being walked.
        AddHandler box.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(x) x.Close())
        box.Start()
        ' The import dialog and the catalogue dictionary are both disposed at the end of the
        ' block.
        Using f As New frmWorkCatalogImport, d As New frmWorksCatalogsDic
            Field(Of TextBox)(f, "txtTitle").Text = title
            Field(Of TextBox)(f, "txtFile").Text = path
            ' The OK handler is run directly with the title and file path set above.
            Calls(f, "btnOK_Click", Nothing, EventArgs.Empty)
            ' The timer is disposed once the import has returned. The dictionary opened next
            ' raises no message that needs closing.
            box.Dispose()
            d.Show()
            ' The imported catalogue is found by its unique title, and Single fails if it is
            ' missing or duplicated.
            Dim cat = Field(Of Xceed.Grid.GridControl)(d, "grdCats").DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CStr(r.Cells("catTitle").Value) = title)
            ' SelectCat is called as the cell's event handler, with the title cell as the sender,
            ' which makes the grid load that catalogue's works.
            Calls(d, "SelectCat", cat.Cells("catTitle"), EventArgs.Empty)
            ' The norm times must come from column E as numbers: 0.5 and 1.2, in any order.
            Assert.That(Field(Of Xceed.Grid.GridControl)(d, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CDbl(r.Cells("itmTime").Value)), [Is].EquivalentTo({0.5, 1.2}))
            ' Each work has the category of its own column, made once.
            Assert.That(Field(Of Xceed.Grid.GridControl)(d, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CStr(r.Cells("itmWorkType").Value)), [Is].EquivalentTo({"Слесарные работы", "Кузовные работы"}))
            ' The category named in both the file and the grid must exist exactly once in
            ' WorksCategory.
            Assert.That(s.QueryValue("select count(*) from WorksCategory where mwtTitle = 'Кузовные работы'"), [Is].EqualTo(1))
        End Using
    End Sub

    <Test>
    Public Sub NormCataloguesWiderThanTheWindowAreaOpenMaximizedAfterAnotherClosed()
        ' Автосервис → Трудоемкости as its button opens it, twice: the second opens after the first (maximized) closed.
        soldaro.pos.Program.PrimaryWindow.Show()
        ' The first catalogue is an MDI child of the main window. The DoEvents lets it lay itself
        ' out before its bounds are read.
        Dim first As New frmWorksCatalogsDic With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        first.Show() : Application.DoEvents()
        ' Its bounds as shown are the reference the second window must match.
        Dim maxed = first.Bounds
        ' The second window opens only after the first has closed.
        first.Close()
        ' Opened the same way as the first.
        Using f As New frmWorksCatalogsDic With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
            f.Show()
            Application.DoEvents()
            ' The bounds must equal the first window's, so the second also opens maximized after
            ' the first has closed.
            Assert.That(f.Bounds, [Is].EqualTo(maxed))
        End Using
    End Sub

    <Test>
    Public Sub NormHourCostWithoutCategoryPricesOtherWorks()
        ' The form is shown so that its grid and handlers are set up before a row is added.
        Using f As New frmNormoChasi
            f.Show()
            ' The row is added with the values 0, Nothing and 2345.0 for mark, category and cost,
            ' and no category is chosen.
            CType(Member(f, "grdCosts"), DataGridView).Rows.Add(0, Nothing, 2345.0)
            ' The save handler is called directly, as a click on Save would.
            Calls(f, "btnSave_Click", Nothing, EventArgs.Empty)
        End Using
        ' The row is deleted in Finally, so it is removed whether or not the assertion holds.
        Try
            ' Exactly one row must store 2345 with no category, mark 0 and type 0.
            Assert.That(s.QueryValue("select count(*) from WorksTimeCosts where wtcCost = 2345 and wtcCategory is null and wtcMark = 0 and wtcType = 0"), [Is].EqualTo(1))
        Finally
            ' Rows are deleted by their cost, which only this test uses.
            s.QueryExecute("delete from WorksTimeCosts where wtcCost = 2345")
        End Try
    End Sub

    <Test>
    Public Sub NormHourCostKeepsTheChosenMarkAndCategory()
        ' The grid's combo cells hold the chosen title (as Mono's editor leaves them); the row saves their ids.
        s.QueryExecute("insert into CarMarks (cmkID, cmkTitle) values (9101, 'Марка 9101')")
        ' Fixed IDs 9101 and 9102 let the saved row be checked by ID. Both rows are deleted in
        ' Finally.
        s.QueryExecute("insert into WorksCategory (mwtID, mwtTitle) values (9102, 'Категория 9102')")
        ' The Finally also removes the inserted mark and category if the form or the save fails.
        Try
            Using f As New frmNormoChasi
                f.Show()
                ' The combo cells get the titles rather than the IDs, and saving must map them
                ' back to 9101 and 9102.
                CType(Member(f, "grdCosts"), DataGridView).Rows.Add("Марка 9101", "Категория 9102", 3456.0)
                Calls(f, "btnSave_Click", Nothing, EventArgs.Empty)
            End Using
            ' The stored row must carry the two IDs behind the chosen titles.
            Assert.That(s.QueryValue("select count(*) from WorksTimeCosts where wtcCost = 3456 and wtcMark = 9101 and wtcCategory = 9102"), [Is].EqualTo(1))
        Finally
            ' The price row goes first, then the mark and the category it refers to.
            s.QueryExecute("delete from WorksTimeCosts where wtcCost = 3456")
            s.QueryExecute("delete from CarMarks where cmkID = 9101")
            s.QueryExecute("delete from WorksCategory where mwtID = 9102")
        End Try
    End Sub

    <Test>
    Public Sub FixedPriceListStoresTheClassCostTypedInItsCostRowWhileWorksStayReadOnly()
        ' The cost column for a car class is named "CC" followed by the class ID. The lowest class
        ' ID is used.
        Dim cc = "CC" & CInt(s.QueryValue("select min(cclID) from CarClass"))
        Try
            Using f As New frmFixedPriceList
                f.Show()
                ' The costs row is a value row above the data, with one cell per class column.
                Dim cell = Field(Of Xceed.Grid.ValueRow)(f, "rowCosts").Cells(cc)
                cell.Value = 4321.0
                ' Entering and leaving edit mode with True commits the value, which is what stores
                ' the cost.
                cell.EnterEdit() : cell.LeaveEdit(True)
                ' The template's cell for the same class column must be read-only, so works cannot
                ' be priced per row.
                Assert.That(Field(Of Xceed.Grid.DataRow)(f, "dataRowTemplate1").Cells(cc).ReadOnly, [Is].True)
            End Using
            ' A second form reads the prices anew, so the typed cost must have been stored.
            Using f As New frmFixedPriceList
                f.Show()
                ' The value must come back in the class's cell.
                Assert.That(Field(Of Xceed.Grid.ValueRow)(f, "rowCosts").Cells(cc).Value, [Is].EqualTo(4321.0))
            End Using
        Finally
            ' The stored cost is removed by its value.
            s.QueryExecute("delete from WorksTimeCosts where wtcCost = 4321")
        End Try
    End Sub

    ' A repair order of a new client and car, in work with the given master.
    Private Function OrderInWork(client As String, car As String, master As String) As WorkNaryad
        ' Both inserts run in one call, with @p0 and @p1 filling the client's name and the car's
        ' plate.
        s.QueryExecute("insert into Clients (clName) values (@p0); insert into Cars (carGosNumber) values (@p1)", client, car)
        ' The order belongs to the given master, and the client and car IDs are the newest rows
        ' with that name and plate, so repeated runs pick the latest ones.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1, .Manager = master, .Contract = 5,
            .Client = CInt(s.QueryValue("select max(clID) from Clients where clName = @p0", client)), .Car = CInt(s.QueryValue("select max(carID) from Cars where carGosNumber = @p0", car))}
        ' The order must be saved before its row can be marked as running.
        Assert.That(n.Save(), [Is].True)
        ' Setting wknRunned puts the order into work. The journal tests rely on this.
        s.QueryExecute("update WorkNaryad set wknRunned = now() where wknID = @p0", n.ID)
        Return n
    End Function

    ' Closing an order checks its stock materials against the store; a material bought in for the work is no stock.
    <Test>
    Public Sub StockCheckOnClosingListsOnlyTheStockMaterialsShort()
        ' An order in work under admin, with a new client and car.
        Dim n = OrderInWork("Клиент покупных", "П001ПП77", "admin")
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Naryad = n.ID, .Name = "Замена масла", .Time = 0.5}
        ' A type-2 line of 4 and a type-1 line of 9999 units. Only the type-1 line may be reported
        ' short.
        Assert.That(w.Save() AndAlso w.AddMaterial(New WorkNaryadMaterials With {.Type = 2, .Code = 500025, .Name = "Масло", .Count = 4, .PayPrice = 500, .Devision = 1}) AndAlso
                    w.AddMaterial(New WorkNaryadMaterials With {.Type = 1, .Code = 1001, .Name = "Фильтр", .Count = 9999, .PayPrice = 300, .Devision = 1}), [Is].True)
        ' The form is not shown. Its order is set and its items are loaded directly.
        Using f As New frmMaterialsEnds
            ' c_nar takes the WorkNaryad object; LoadItems reads it.
            f.GetType.GetField("c_nar", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, n)
            Calls(f, "LoadItems")
            ' Only code 1001 may be listed, which shows the type-2 oil is not checked against the
            ' store.
            Assert.That(Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) r.Cells("itmCode").Value), [Is].EqualTo({1001}))
        End Using
    End Sub

    <Test>
    Public Sub JournalListsTheMastersOrderInWork()
        ' An order in work whose master is admin, the logged-on user, so it belongs in the user's
        ' own list.
        Dim n = OrderInWork("Клиент журнала", "Ж001ЖЖ77", "admin")
        ' Its first list: the user's own orders in work.
        Using f As New frmJournal
            f.Show()
            ' Grid rows carry the order ID in their Tag.
            Dim ids = CType(Member(f, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag))
            Assert.That(ids, Does.Contain(n.ID))
        End Using
    End Sub

    <Test>
    Public Sub WorksGridNamesTheKindOfWork()
        ' A plain order to carry one work.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True)
        n.FillOrderings()
        ' Type 3 is the work kind whose name the grid must show.
        Assert.That(n.AddWork(New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Диагностика", .Time = 1, .FixedPrice = 1000}), [Is].True)
        ' Read anew, so the grid shows what was stored.
        Dim back As New WorkNaryad(n.ID)
        back.FillOrderings()
        back.FillWorksAndMaterials()
        ' The control gets the reloaded order with its orderings and works already filled.
        Using c As New ctrlNaryadEntry
            c.SetNarayd(back)
            Dim row = CType(Member(c, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single()
            ' The kind column of the only row must read "Прочая работа".
            Assert.That(row.Cells("itmType").Value, [Is].EqualTo("Прочая работа"))
        End Using
    End Sub

    <Test>
    Public Sub NewWarrantyOrderOpensWithItsCouponDate()
        ' The type-2 order is prepared by the dialog's Prepare before it is first saved.
        Dim n As New WorkNaryad(0) With {.Type = 2, .Devision = 1, .WorkAt = 1, .Contract = 5}
        Using c As New frmCreateNaryadGarant
            ' Prepare must return True for the unsaved order.
            Assert.That(Calls(c, "Prepare", n), [Is].True)
        End Using
        ' Saved only after Prepare, so anything Prepare set is stored with the order.
        Assert.That(n.Save(), [Is].True)
        Using f As New frmWorkNaradTypeGrant
            ' The form gets the order as loaded from the database.
            f.SetNaryad(New WorkNaryad(n.ID))
            ' Only the date part of the picker is compared, so the time of day does not matter.
            Assert.That(CType(Member(f, "calAgo"), DateTimePicker).Value.Date, [Is].EqualTo(Today))
        End Using
    End Sub

    ' A warranty order with no coupon date stored opens showing today's date, and opening it stores none.
    <Test>
    Public Sub WarrantyOrderWithNoCouponDateOpensAndStoresNone()
        ' Saved with no Prepare, so no coupon date is stored.
        Dim n As New WorkNaryad(0) With {.Type = 2, .Devision = 1, .WorkAt = 1, .Contract = 5}
        Assert.That(n.Save(), [Is].True)
        Using f As New frmWorkNaradTypeGrant
            f.SetNaryad(New WorkNaryad(n.ID))
            Assert.That(CType(Member(f, "calAgo"), DateTimePicker).Value.Date, [Is].EqualTo(Today))
        End Using
        ' GetEx returns the given default when "agodate" has no value. The form must not store
        ' today's date just because it was shown.
        Assert.That(New WorkNaryad(n.ID).GetEx("agodate", "нет"), [Is].EqualTo("нет"))
    End Sub

    <Test>
    Public Sub WarrantyOrderDialogOffersNoNewContract()
        ' Its list shows warranty contracts only (type 401), as the extra-equipment dialog its type 32.
        Dim offered As Boolean? = Nothing
        ' The dialog's list is inspected while CreateNaryad runs.
        Using f As New frmCreateNaryadGarant
            ' Runs on Application.Idle. It acts once the form is visible, and only once, because
            ' offered is set on the first pass.
            Dim look As EventHandler = Sub()
                                           ' Idle fires often; the guard stops the handler running
                                           ' again after the form has been closed.
                                           If Not f.Visible OrElse offered IsNot Nothing Then Return
                                           CType(Member(f, "tabPages"), TabControl).SelectedTab = CType(Member(f, "tapContract"), TabPage)
                                           offered = CType(Member(Member(f, "ctrlCont"), "btnAddContract"), Button).Visible
                                           f.Close()
                                       End Sub
            ' The handler is added before CreateNaryad so that it runs while the dialog is open.
            AddHandler Application.Idle, look
            ' Returns once the handler has closed the form.
            f.CreateNaryad()
            RemoveHandler Application.Idle, look
        End Using
        ' The new-contract button must be hidden. If the handler never ran, offered stays Nothing
        ' and the assertion fails.
        Assert.That(offered, [Is].False)
    End Sub

    ' Клиент → Автомобиль in the new order dialog: a client only marked in the list is the car list's client, as
    ' the order wizard takes it on Next; with none marked the client page stays (Добавить failed with NullReferenceException).
    <Test>
    Public Sub NewOrderDialogTakesTheClientMarkedInItsListOnGoingToTheCarPage()
        ' A client inserted with a type and registration date. SELECT @@IDENTITY returns its ID.
        Dim cl = CInt(s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Клиент отмеченный', 1, now()) SELECT @@IDENTITY"))
        ' Both results are filled inside the Idle handler and checked after the dialog has closed.
        Dim stayed As Boolean? = Nothing, carClient As soldaro.shop.Client = Nothing
        Using f As New frmCreateNaryadDefault
            ' Runs once, when the dialog is visible. stayed is set at once so the guard holds on
            ' later Idle passes.
            Dim look As EventHandler = Sub()
                                           If Not f.Visible OrElse stayed IsNot Nothing Then Return
                                           ' Set first, so the handler does not run twice even if
                                           ' a step below throws.
                                           stayed = False
                                           Dim tabs = Field(Of TabControl)(f, "tabPages"), clients = Member(f, "ctrlClients")
                                           tabs.SelectedTab = Field(Of TabPage)(f, "tapCar")
                                           ' With no client chosen, switching to the car page must
                                           ' leave the client page selected.
                                           stayed = tabs.SelectedTab Is Field(Of TabPage)(f, "tapClient")
                                           Field(Of ToolStripTextBox)(clients, "txtSearch").Text = "Клиент отмеченный"
                                           Field(Of ToolStripButton)(clients, "btnSearch").PerformClick()
                                           Dim grid = Field(Of Xceed.Grid.GridControl)(clients, "grdItems")
                                           ' The client is only marked in the grid. No button
                                           ' besides the search is pressed.
                                           grid.SelectedRows.Add(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CType(r.Tag, soldaro.shop.Client).ID = cl))
                                           tabs.SelectedTab = Field(Of TabPage)(f, "tapCar")
                                           Dim car = Member(f, "ctrlCar")
                                           ' The car control's private c_selectedclient must hold
                                           ' the marked client.
                                           carClient = CType(car.GetType.GetField("c_selectedclient", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(car), soldaro.shop.Client)
                                           ' Closing ends CreateNaryad, so the test continues.
                                           f.Close()
                                       End Sub
            ' Idle is used because CreateNaryad runs the dialog until it closes.
            AddHandler Application.Idle, look
            Try
                ' The handler is removed in Finally, so it cannot run in later tests even if
                ' CreateNaryad throws.
                f.CreateNaryad(0)
            Finally
                RemoveHandler Application.Idle, look
            End Try
        End Using
        ' True only if the first switch stayed on the client page.
        Assert.That(stayed, [Is].True)
        ' The null-conditional leaves Nothing if no client was passed, which fails the comparison.
        Assert.That(carClient?.ID, [Is].EqualTo(cl))
    End Sub

    ' Создать in the new order dialog: a car only marked in the Автомобиль list is the order's car (it warned
    ' 'Укажите клиента, договор, автомобиль и ответственного мастера').
    <Test>
    Public Sub NewOrderDialogCreatesTheOrderForTheCarMarkedInItsList()
        ' A client with an ID for the car and the contract below.
        Dim cl = CInt(s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Клиент с машиной', 1, now()) SELECT @@IDENTITY"))
        ' The car belongs to the client, so the car list of that client shows it.
        Dim car = CInt(s.QueryValue("insert into Cars (carClient, carGosNumber) values (@p0, 'М001ММ77') SELECT @@IDENTITY", cl))
        ' The client's contract, so the wizard has one to offer.
        s.QueryExecute("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, @p0, now())", cl)
        Dim made As WorkNaryad = Nothing
        ' The new order opens in the main window, as in the program.
        soldaro.pos.Program.PrimaryWindow.Show()
        ' Its warning, if any, is answered.
        Dim box As New Timer With {.Interval = 200}
        ' Closes any message box every 200 ms, so a warning after OK does not hold the test.
        AddHandler box.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList().ForEach(Sub(x) x.Close())
        ' Started before CreateNaryad and disposed in its Finally.
        box.Start()
        Using f As New frmCreateNaryadDefault
            Dim look As EventHandler = Sub()
                                           ' Runs once; made is set to an empty order at once as
                                           ' the guard.
                                           If Not f.Visible OrElse made IsNot Nothing Then Return
                                           ' If OK leaves the dialog open, this empty order stays
                                           ' in made and the car check fails.
                                           made = New WorkNaryad(0)
                                           Dim clients = Member(f, "ctrlClients")
                                           Field(Of ToolStripTextBox)(clients, "txtSearch").Text = "Клиент с машиной"
                                           Field(Of ToolStripButton)(clients, "btnSearch").PerformClick()
                                           Dim grid = Field(Of Xceed.Grid.GridControl)(clients, "grdItems")
                                           grid.SelectedRows.Add(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CType(r.Tag, soldaro.shop.Client).ID = cl))
                                           ' Steps through the contract page to the car page, as
                                           ' the wizard's pages follow each other.
                                           Field(Of TabControl)(f, "tabPages").SelectedTab = Field(Of TabPage)(f, "tapContract")
                                           ' The car page lists the marked client's cars.
                                           Field(Of TabControl)(f, "tabPages").SelectedTab = Field(Of TabPage)(f, "tapCar")
                                           Dim cars = Field(Of Xceed.Grid.GridControl)(Member(f, "ctrlCar"), "grdCars")
                                           ' The car is only marked in the car grid, found by its
                                           ' Tag.
                                           cars.SelectedRows.Add(cars.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CType(r.Tag, soldaro.pos.Cars).ID = car))
                                           Field(Of Button)(f, "btnOK").PerformClick()
                                           ' A visible form after OK means a warning kept it open,
                                           ' so it is closed and made stays empty. Otherwise the
                                           ' created order is taken.
                                           If f.Visible Then f.Close() Else made = f.ResultNaryad
                                       End Sub
            AddHandler Application.Idle, look
            Try
                f.CreateNaryad(0)
            Finally
                RemoveHandler Application.Idle, look
                ' The timer is disposed with the handler removed, whatever CreateNaryad did.
                box.Dispose()
            End Try
        End Using
        ' Closes any order windows the created order opened, copied to a list so that closing does
        ' not disturb the loop.
        For Each w In Application.OpenForms.OfType(Of frmWorkNaradTypeDefault).ToList() : w.Close() : Next
        Application.DoEvents()
        ' The created order must carry the marked car.
        Assert.That(made?.Car, [Is].EqualTo(car))
    End Sub

    ' Предыдущее ТО of a TO order: a car with no TO closed before says it has not had one (here not bought at the
    ' showroom), and once its TO is closed the next order names that TO; "нет данных" is left for an order with no car.
    <Test>
    Public Sub TOOrderTellsACarWithNoPreviousTOFromOneWithIt()
        ' A new car with a plate and VIN and no previous orders.
        Dim car = CInt(s.QueryValue("insert into Cars (carGosNumber, carVIN) values ('Т001ТТ77', 'XTA000000000TO001') SELECT @@IDENTITY"))
        ' Type 1 is the TO order this control describes.
        Dim first As New WorkNaryad(0) With {.Type = 1, .Devision = 1, .WorkAt = 1, .Contract = 5, .Car = car}
        Assert.That(first.Save(), [Is].True)
        Using c As New ctrlPrevToInfo
            c.SetNaryad(first)
            ' Without a completed earlier order the label must say the car has not had a TO.
            Assert.That(Field(Of Control)(c, "lblPrevTo").Text, Does.Contain("не проходил ТО"))
        End Using
        ' Marks the first order as completed a day ago at 15000 km. This is what the second
        ' order's label must find.
        s.QueryExecute("update WorkNaryad set wknCompleted = now() - interval 1 day, wknCarRunned = 15000 where wknID = @p0", first.ID)
        Dim second As New WorkNaryad(0) With {.Type = 1, .Devision = 1, .WorkAt = 1, .Contract = 5, .Car = car}
        Assert.That(second.Save(), [Is].True)
        Using c As New ctrlPrevToInfo
            c.SetNaryad(second)
            ' The previous TO's run is shown in bold in the label.
            Assert.That(Field(Of Control)(c, "lblPrevTo").Text, Does.Contain("на пробеге <b>15000</b>"))
        End Using
    End Sub

    <Test>
    Public Sub ClosedOrderIsPostedAsASale()
        ' A client inserted by name and looked up below by the newest ID with that name.
        s.QueryExecute("insert into Clients (clType, clName, clRegDate) values (1, @p0, now())", "Клиент закрытия")
        ' The max ID picks this run's client when an earlier run left rows with the same name.
        Dim cl = CInt(s.QueryValue("select max(clID) from Clients where clName = @p0", "Клиент закрытия"))
        s.QueryExecute("insert into Contract (contTitle, contType, contClient, contSigned) values (@p0, 0, @p1, now())", "Договор закрытия", cl)
        ' The contract is the newest one with this title, inserted just above for the client.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1, .Client = cl, .Payer = cl,
            .Contract = CInt(s.QueryValue("select max(contID) from Contract where contTitle = @p0", "Договор закрытия"))}
        Assert.That(n.Save(), [Is].True)
        n.FillOrderings()
        Assert.That(n.AddWork(New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Диагностика", .Time = 1.5, .FixedPrice = 2500}), [Is].True)
        n.FillWorksAndMaterials()
        n.FillDiscounts()
        ' Works, materials and discounts are filled first, then the order's type definition
        ' completes it. Failure shows the session's last exception.
        Assert.That(n.GetDefinition().Complete(n), [Is].True, s.LastException?.Message)
        ' The sale document is loaded by the order's GUID, which links it to the repair order.
        Dim ord As New soldaro.shop.Order(n.GUID, Nothing)
        ' Posted without the fiscal register that the seed binds to this workstation for the program.
        Dim kkm = soldaro.shop.DevisionServices.CurrentDevice.KKM : soldaro.shop.DevisionServices.CurrentDevice.KKM = 0
        ' The second argument is False, and the result carries a code and any exceptions.
        Dim rs = ord.GetDefinition().CompleteDocument(ord, False)
        ' Restores the saved register.
        soldaro.shop.DevisionServices.CurrentDevice.KKM = kkm
        Assert.That(rs.ResultCode, [Is].EqualTo(soldaro.shop.OrderType.CompleteResult.Results.ok), String.Join("; ", rs.Exceptions.Select(Function(x) x.Message)))
        ' The order row must point to the posted sale's ID.
        Assert.That(s.QueryValue("select wknAcceptOrder from WorkNaryad where wknID = @p0", n.ID), [Is].EqualTo(ord.ID))
    End Sub
    <Test>
    Public Sub SaleTakesACarServiceWorkLineWithItsPriceAndPosts()
        ' The contract is inserted with client 1, and its new ID is set on the order.
        Dim o As New soldaro.shop.Order(0, Nothing) With {.Devision = 1, .Contract = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient, contSigned) values ('Розница', 0, 1, now()) SELECT @@IDENTITY"))}
        Assert.That(o.Save(), [Is].True, s.LastException?.Message)
        ' The repair-line editor that the work good type opens: a title, a price and a place, then OK.
        Dim fill As EventHandler = Sub()
                                       ' Runs on Idle and looks for the repair-line editor. It
                                       ' does nothing until that editor is open and visible.
                                       Dim f = Application.OpenForms.OfType(Of soldaro.shop.frmGoodRepairEditEntry).FirstOrDefault()
                                       ' Idle fires before and after the editor; the guard keeps
                                       ' it from acting without one.
                                       If f Is Nothing OrElse Not f.Visible Then Return
                                       CType(f.Controls.Find("txtTitle", True)(0), TextBox).Text = "Замена ремня ГРМ"
                                       CType(f.Controls.Find("numSumm", True)(0), NumericUpDown).Value = 4500
                                       CType(f.Controls.Find("cmbPlaces", True)(0), ComboBox).SelectedIndex = 0
                                       CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                   End Sub
        AddHandler Application.Idle, fill
        ' Browse opens the editor and returns after OK has been pressed by the handler.
        Call New soldaro.shop.BrowseRepair().Browse(o)
        RemoveHandler Application.Idle, fill
        ' The line must carry its name, price 4500 and division 1, read from the place chosen as
        ' index 0.
        Assert.That(s.QueryValue("select concat(oreName, ':', orePayPrice, ':', oreDevision) from OrderEntry where oreOrder = @p0", o.ID), [Is].EqualTo("Замена ремня ГРМ:4500:1"))
        ' Posted without the fiscal register that the seed binds to this workstation for the program.
        Dim kkm = soldaro.shop.DevisionServices.CurrentDevice.KKM : soldaro.shop.DevisionServices.CurrentDevice.KKM = 0
        ' Posted with the register set to 0 and restored just after.
        Dim rs = o.GetDefinition().CompleteDocument(o, False)
        soldaro.shop.DevisionServices.CurrentDevice.KKM = kkm
        Assert.That(rs.ResultCode, [Is].EqualTo(soldaro.shop.OrderType.CompleteResult.Results.ok), String.Join("; ", rs.Exceptions.Select(Function(x) x.Message)))
    End Sub
    <Test>
    Public Sub StockMaterialOfAWorkIsListedUnderItInTheWorksGrid()
        ' The order has one work with one stock material.
        Dim n As New WorkNaryad(0) With {.Type = 0, .Devision = 1, .WorkAt = 1}
        Assert.That(n.Save(), [Is].True)
        n.FillOrderings()
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Замена масла", .Time = 0.5, .FixedPrice = 1000}
        ' A line as the goods browser writes it: type 0, from the division's stock.
        Assert.That(n.AddWork(w) AndAlso w.AddMaterial(New WorkNaryadMaterials With {.Type = 0, .Code = 500027, .Name = "Масло", .Count = 1, .PayPrice = 900, .Devision = 1}), [Is].True)
        Dim back As New WorkNaryad(n.ID)
        back.FillOrderings()
        back.FillWorksAndMaterials()
        Using c As New ctrlNaryadEntry
            c.SetNarayd(back)
            ' The grid's only row is the work, and its first detail grid holds the materials.
            Dim dg = CType(Member(c, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Single().DetailGrids(0)
            ' The detail grid is expanded before its rows are read.
            dg.Collapsed = False
            ' The only material row must be named as stock material.
            Assert.That(dg.DataRows.Cast(Of Xceed.Grid.DataRow).Single().Cells("tvType").Value, [Is].EqualTo("Материалы со склада"))
        End Using
    End Sub
    <Test>
    Public Sub WorkMonitorChartsTheChosenWorkersRunningTotalByDay()
        ' A new worker with a unique UID. Its ID is returned and used as the worker of both works.
        Dim m = CInt(s.QueryValue("insert into Managers (mngUID, mngName, mngDolgn, mngOtdel) values (@p0, 'Мастер графика', 'Слесарь', 1) SELECT @@IDENTITY", "wm" & Now.Ticks))
        ' Two works: 2 hours at 08:00 on the 1st of the month, and 1.5 hours now. The running
        ' total is 2.0 on day 1 and 3.5 today.
        For Each t In {(2.0, New Date(Today.Year, Today.Month, 1, 8, 0, 0)), (1.5, Now)}
            Dim w As New WorkNaryadEntry(0, Nothing) With {.Name = "Замена ремня", .Time = t.Item1}
            Assert.That(w.Save(), [Is].True, s.LastException?.Message)
            ' Begin and end are both set to the given moment, so each work falls on that day.
            s.QueryExecute("update WorkNaryadEntry set wneBegin = @p1, wneEnds = @p1 where wneID = @p0", w.ID, t.Item2)
            ' The worker takes part 100 in each work.
            s.QueryExecute("insert into WorkNaryadWorkers (wnwEntry, wnwWorker, wnwPart) values (@p0, @p1, 100)", w.ID, m)
        Next
        ' The monitor is shown modally; the points are copied out before it closes.
        Dim f As New frmWorkMonitor, pts As List(Of Windows.Forms.DataVisualization.Charting.DataPoint) = Nothing
        ' Reads a private field by name from the monitor.
        Dim field = Function(n As String) f.GetType().GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
        ' Shown fires once the monitor is visible, so its grid and chart are loaded.
        AddHandler f.Shown, Sub()
                                ' As a click on the worker's row does.
                                Dim g = CType(field("_grdManagers"), Xceed.Grid.GridControl)
                                ' Making the worker's row current, as a click does, redraws the
                                ' chart for that worker.
                                g.CurrentRow = g.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = m)
                                ' The first series' points are copied before the form closes.
                                pts = CType(field("_Chart1"), Windows.Forms.DataVisualization.Charting.Chart).Series(0).Points.ToList()
                                f.Close()
                            End Sub
        ' Blocks until the Shown handler closes the monitor.
        f.ShowDialog(soldaro.pos.Program.PrimaryWindow)
        ' The last point is today at 3.5. The first is 2.0, or 3.5 on the 1st of the month, when
        ' both works fall on the same day.
        Assert.That({pts.Last().XValue, pts.Last().YValues(0), pts.First().YValues(0)}, [Is].EqualTo({CDbl(Today.Day), 3.5, If(Today.Day = 1, 3.5, 2.0)}))
    End Sub
    <Test>
    Public Sub RecallWithItsDocumentGoesIntoWorkAndIsListedInTheRecallJournal()
        ' The file container points at content.Url for the test and is put back in Finally.
        Using content As New ContentStandIn
            Dim server = soldaro.store.FileContainer.Server
            ' The file below is stored through this URL.
            soldaro.store.FileContainer.Server = content.Url
            ' The Finally restores the saved server address even if an assertion fails.
            Try
                Dim c As New CarCallbacks(0) With {.Title = "Отзыв подушек", .DocNumber = "R-7", .Description = "Замена модуля подушки"}
                Assert.That(c.Save(), [Is].True)
                s.QueryExecute("insert into CarCallbackEntry (ccbeCallback, ccbeVIN) values (@p0, 'XTA21700000000009')", c.ID)
                ' A small file of three bytes is attached to the recall by its GUID.
                Call New soldaro.store.FileContainer(c.GUID, soldaro.store.FileContainer.ConfirmedFileType.ReglamentDocument).Add("bulletin.txt", {1, 2, 3})
                Using f As New frmCarCallback
                    f.Open(New CarCallbacks(c.ID))
                    Assert.That(CType(Member(f, "txtMemo"), Control).Text, [Is].EqualTo("Замена модуля подушки"))
                    ' Run is called with the form as the sender.
                    Calls(f, "btnRun_Click", f, EventArgs.Empty)
                End Using
                ' The activator must be the logged-on admin.
                Assert.That(s.QueryValue("select ccbActivator from CarCallbacks where ccbID = @p0", c.ID), [Is].EqualTo("admin"))
                Using j As New frmCarCallbacks
                    j.Show()
                    ' The recall journal lists rows by ID in their Tag, and this recall must be
                    ' among them.
                    Assert.That(CType(Member(j, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)), Does.Contain(c.ID))
                End Using
            Finally
                ' Restores the address saved at the start.
                soldaro.store.FileContainer.Server = server
            End Try
        End Using
    End Sub
    <Test>
    Public Sub PlannerLeavesTheDivisionsWorkingHoursUngreyed()
        ' A working-time row for post 1 today, 09:00 to 18:00. Its ID is returned for deletion.
        Dim id = CInt(s.QueryValue("insert into WorkTime (wrtPost, wrtScope, wrtDate, wrtBegin, wrtEnds) values (1, 0, @p0, '09:00', '18:00') SELECT @@IDENTITY", Date.Today))
        ' The row is deleted in Finally.
        Try
            Using f As New frmMasterPlaner
                f.Show()
                ' The scheduler is started after the form is shown, so the working time is loaded.
                f.StartSheduler()
                ' 10:00 is inside the hours and 08:00 before them.
                Assert.That({Calls(f, "IsWorkTime", Date.Today.AddHours(10), "admin"), Calls(f, "IsWorkTime", Date.Today.AddHours(8), "admin")}, [Is].EqualTo({True, False}))
            End Using
        Finally
            ' Removes only the row this test inserted.
            s.QueryExecute("delete from WorkTime where wrtID = @p0", id)
        End Try
    End Sub
    ' A weekly entry for even (1) or odd (2) weeks only is the planner's working time in the weeks of that ISO week number's parity.
    <Test>
    Public Sub PlannerTakesTheWeeklyHoursOfThisWeeksParityOnly()
        ' Moves today to the Thursday of its ISO week (4 minus the Monday-based weekday) and takes
        ' that week's number with the first-four-day rule, Monday first.
        Dim wk = Globalization.CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(Date.Today.AddDays(4 - Weekday(Date.Today, FirstDayOfWeek.Monday)), Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        ' Entries for today's weekday in a given week parity, with their hours.
        Dim sql = "insert into WorkTime (wrtPost, wrtScope, wrtWeekDay, wrtWeek, wrtBegin, wrtEnds) values (1, 0, @p0, @p1, @p2, @p3) SELECT @@IDENTITY"
        ' Mod binds before + and −. For week 14 the 09:00–18:00 entry gets week 1 and the
        ' 06:00–09:00 entry week 2. For week 15 it is the other way round.
        Dim ids = {s.QueryValue(sql, Weekday(Date.Today, FirstDayOfWeek.Monday), 1 + wk Mod 2, "09:00", "18:00"), s.QueryValue(sql, Weekday(Date.Today, FirstDayOfWeek.Monday), 2 - wk Mod 2, "06:00", "09:00")}
        Try
            Using f As New frmMasterPlaner
                f.Show()
                ' Started after the form is shown.
                f.StartSheduler()
                ' 10:00 is in this week's entry and true. 07:00 is only in the other parity's
                ' entry and false.
                Assert.That({Calls(f, "IsWorkTime", Date.Today.AddHours(10), "admin"), Calls(f, "IsWorkTime", Date.Today.AddHours(7), "admin")}, [Is].EqualTo({True, False}))
            End Using
        Finally
            ' Both inserted rows are deleted by their IDs.
            s.QueryExecute("delete from WorkTime where wrtID in (@p0, @p1)", ids(0), ids(1))
        End Try
    End Sub
    <Test>
    Public Sub ExtraEquipmentOrderIsBilledToTheBuyersNewCarSaleContract()
        ' The buyer, whose contract the order must be billed to.
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clRegDate) values (1, 'Покупатель ДКП', now()) SELECT @@IDENTITY"))
        ' A second client with a similar name and no contract. The search must not list him.
        s.QueryExecute("insert into Clients (clType, clName, clRegDate) values (1, 'Покупатель ДКП без договора', now())")
        ' The car belongs to the buyer.
        Dim car = CInt(s.QueryValue("insert into Cars (carClient, carGosNumber) values (@p0, 'Н032НН77') SELECT @@IDENTITY", cl))
        ' The new-car sale contract as the contracts journal creates it: its card opened and saved.
        Dim cont As New soldaro.shop.Contract(0, Nothing) With {.Type = 32, .Client = cl, .Title = "ДКП", .RS = 1}
        ' On Idle, presses Save in the visible sale contract card, so Edit returns after saving.
        Dim save As EventHandler = Sub() If Application.OpenForms.OfType(Of soldaro.shop.frmSaleContract).Any(Function(c) c.Visible) Then CType(Member(Application.OpenForms.OfType(Of soldaro.shop.frmSaleContract).First(), "btnSave"), ToolStripButton).PerformClick()
        AddHandler Application.Idle, save
        ' Edit opens the card and saves the contract through the handler.
        Assert.That(cont.Edit(), [Is].True, s.LastException?.Message)
        RemoveHandler Application.Idle, save
        ' The wizard: the buyer searched and chosen, the contract its list offers, then the car and the work place.
        Dim listed As List(Of String) = Nothing, kind = ""
        ' The wizard is driven from an Idle handler while CreateNaryad runs.
        Using f As New frmCreateNaryadDops
            ' Sets a private field of the wizard by name.
            Dim setField = Sub(n As String, v As Object) GetType(frmCreateNaryadDops).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, v)
            ' Runs once, when the wizard is visible; listed is created at once as the guard.
            Dim drive As EventHandler = Sub()
                                            ' The guard stops the handler after its first pass.
                                            If Not f.Visible OrElse listed IsNot Nothing Then Return
                                            listed = New List(Of String)
                                            Try
                                                ' The client control and the wizard are read as
                                                ' properties.
                                                Dim cs = Member(f, "ctrlClients"), wiz = CType(Member(f, "wizPrimary"), DevExpress.XtraWizard.WizardControl)
                                                CType(Member(cs, "txtSearch"), ToolStripTextBox).Text = "Покупатель ДКП"
                                                ' The search is run by its handler.
                                                Calls(cs, "btnSearch_Click", Nothing, Nothing)
                                                listed.AddRange(CType(Member(cs, "grdItems"), Xceed.Grid.GridControl).DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CType(r.Tag, soldaro.shop.Client).Name))
                                                ' The buyer is set as the chosen client before the
                                                ' contract page.
                                                setField("c_selectedclient", New soldaro.shop.Client(cl, Nothing))
                                                ' Moves to the contract page, which lists the
                                                ' buyer's contracts.
                                                wiz.SetNextPage()
                                                ' The kind is read from the third column of the
                                                ' first contract row.
                                                kind = CStr(CType(Member(Member(f, "ctrlCont"), "grdItems"), DataGridView).Rows(0).Cells(2).Value)
                                                wiz.SetNextPage()
                                                ' The car and work place are set directly.
                                                setField("c_selectedcar", New soldaro.pos.Cars(car, Nothing)) : setField("c_workat", 1)
                                                ' Creates the order from the chosen fields.
                                                Calls(f, "CreateNaryadResult")
                                            Catch ex As Exception
                                                ' Any exception goes into kind, and the form is
                                                ' closed so that CreateNaryad returns and the
                                                ' assertions show it.
                                                kind = ex.ToString() : f.Close()
                                            End Try
                                        End Sub
            AddHandler Application.Idle, drive
            ' Order type 6 is the type checked in the stored row below.
            Dim ok = f.CreateNaryad(6)
            RemoveHandler Application.Idle, drive
            ' The message carries kind and the last exception if creation failed.
            Assert.That(ok, [Is].True, kind & s.LastException?.Message)
        End Using
        ' Closes and disposes the order windows the created order opened in the main window.
        For Each w In soldaro.pos.Program.PrimaryWindow.MdiChildren.OfType(Of frmWorkNaradTypeDefault).ToList()
            w.Close() : w.Dispose()
        Next
        ' The buyer is listed; the client with no contract is not.
        Assert.That(listed, Does.Contain("Покупатель ДКП").And.Not.Contain("Покупатель ДКП без договора"))
        ' The first contract offered must be of the new-car sale kind.
        Assert.That(kind, [Is].EqualTo("Реализация нового автомобиля"))
        ' The stored order must hold type 6, the new contract, and the buyer as both payer and
        ' client.
        Assert.That(s.QueryValue("select concat(wknType, ':', wknContract, ':', wknPayer, ':', wknClient) from WorkNaryad where wknCar = @p0 and wknType = 6", car), [Is].EqualTo($"6:{cont.ID}:{cl}:{cl}"))
    End Sub
    <Test>
    Public Sub OilChangeOfAWorkWithMotorOilPrintsItsLabel()
        ' The label printer: the device server stand-in on the tests' port (app.config: DeviceServer).
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "soldaro-labels-" & Guid.NewGuid().ToString("N"))
        ' Starts the device server under mono with port 19310 and the temporary directory for its
        ' output.
        Dim devices = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", $"""{IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DeviceServer.exe")}"" 19310 ""{dir}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Waits for the server's first output line before printing.
            devices.StandardOutput.ReadLine()
            Dim w As New WorkNaryadEntry(0, Nothing) With {.Name = "Замена масла", .Time = 0.5}
            Assert.That(w.Save() AndAlso w.AddMaterial(New WorkNaryadMaterials With {.Code = 500025, .Name = "Масло моторное 5W-30", .Count = 4, .PayPrice = 500}), [Is].True)
            Dim back As New WorkNaryadEntry(w.ID, Nothing)
            ' Materials are loaded so the service can judge the work by them.
            back.FillMaterials()
            ' As the works grid's context menu: the service that applies to the work prints its labels.
            Dim sv = WorkServices.Services.Cast(Of WorkServices).Single(Function(x) x.Applicable(back))
            ' Printing must report success.
            Assert.That(sv.LabelsPrint(back), [Is].True)
            ' Exactly one label file is written, and it must contain the work name with 1.
            Assert.That(IO.File.ReadAllText(IO.Directory.GetFiles(dir, "label-*").Single()), Does.Contain("Замена масла 1"))
        Finally
            ' Stops the server whatever the test did.
            devices.Kill()
            ' The temporary directory is removed with its files.
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
    End Sub
    <Test>
    Public Sub JournalHandsTheOrderToTheMasterChosenForTheCurrentDivision()
        ' An order in work under admin, to be handed to the new master.
        Dim n = OrderInWork("Клиент смены мастера", "М002ММ77", "admin")
        ' An employee given the master role (8) in the current division.
        Dim uid = "master" & n.ID
        ' Both inserts run in one call; the employee is given role 8 in division 1 from 2000 to
        ' 2100.
        s.QueryExecute("insert into Managers (mngUID, mngName, mngFullName, mngOtdel, mngIsWorker) values (@p0, @p0, @p0, 1, 1);
            insert into DevisionManagers (devmDeivision, devmManager, devmRole, devmBegins, devmEnds) values (1, @p0, 8, '2000-01-01', '2100-01-01')", uid)
        ' The program reads its employees once, at its start.
        GetType(soldaro.pos.ManagersService).GetField("c_managers", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        ' The dialog lists him among the other employees (at work or not): he is picked, OK.
        Dim errors As New List(Of Exception)
        ' The dialog picks the new master by UID with the "only at work" filter off, then presses
        ' OK.
        OnDialog(Of frmMasterSelect)(Sub(d)
                                         ' The selection control is found by name inside the
                                         ' dialog.
                                         Dim c = d.Controls.Find("CtrlMasterSelect1", True)(0)
                                         Field(Of RadioButton)(c, "rbtManager").Checked = True
                                         Field(Of CheckBox)(c, "chkOnlyWork").Checked = False
                                         Dim grid = Field(Of Xceed.Grid.GridControl)(c, "grdMaster")
                                         ' The row is matched by the UID on its Tag.
                                         grid.SelectedRows.Add(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) r.Tag.UID = uid))
                                         CType(d.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                     End Sub, errors)
        ' The journal is shown so that its grid loads the orders.
        Using f As New frmJournal
            f.Show()
            ' The second filter option lists this order.
            Field(Of DevExpress.XtraEditors.RadioGroup)(f, "rbtFilter").SelectedIndex = 1
            Dim grid = CType(Member(f, "grdItems"), Xceed.Grid.GridControl)
            grid.SelectedRows.Add(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = n.ID))
            ' Runs the change-master handler for the selected order.
            Calls(f, "btnChangeMaster_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.That(errors, [Is].Empty)
        ' The order's manager must be the new master's UID.
        Assert.That(s.QueryValue("select wknManager from WorkNaryad where wknID = @p0", n.ID), [Is].EqualTo(uid))
    End Sub
    <Test>
    Public Sub FullDeleteInTheJournalTakesTheOrdersWorksAndTheirWorkersAlong()
        ' An order in work whose work and worker are deleted with it.
        Dim n = OrderInWork("Клиент удаления", "У003УУ77", "admin")
        n.FillOrderings()
        Dim w As New WorkNaryadEntry(0, Nothing) With {.Parent = n, .Etap = n.Orderings.Cast(Of WorkNaryadOrdering).First.ID, .Type = 3, .Name = "Замена стойки", .Time = 1.5, .FixedPrice = 1200}
        Assert.That(n.AddWork(w), [Is].True)
        ' Worker 1 on the work, part 100.
        s.QueryExecute("insert into WorkNaryadWorkers (wnwEntry, wnwWorker, wnwPart) values (@p0, 1, 100)", w.ID)
        Using f As New frmJournal
            f.Show()
            ' The second filter option lists the order.
            Field(Of DevExpress.XtraEditors.RadioGroup)(f, "rbtFilter").SelectedIndex = 1
            Dim grid = CType(Member(f, "grdItems"), Xceed.Grid.GridControl)
            grid.SelectedRows.Add(grid.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Tag) = n.ID))
            ' Yes to "безвозвратно удалить".
            OnDialog(Of Form)(Sub(m) m.Controls.OfType(Of Button).Single(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
            ' The full-delete handler runs with Yes answered to its question.
            Calls(f, "btnFullDelete_Click", Nothing, EventArgs.Empty)
        End Using
        ' Order / its works / their workers (whose hours the output monitor sums).
        Assert.That(s.QueryValue("select concat((select count(*) from WorkNaryad where wknID = @p0), '/', (select count(*) from WorkNaryadEntry where wneNaryad = @p0), '/',
            (select count(*) from WorkNaryadWorkers where wnwEntry = @p1))", n.ID, w.ID), [Is].EqualTo("0/0/0"))
    End Sub
End Class
