Imports NUnit.Framework
Imports soldaro.shop

' Shop jobs that read the database objects their code names (issue 34): the quick sale's price, a client's INN/KPP
' check, the document-package wizard's client search, the receipts journal and the purchase price of the stock summary.
<TestFixture>
Public Class ShopWiringTests
    Private s As soldaro.services.Session

    <OneTimeSetUp>
    Public Sub LogOn()
        s = New soldaro.services.Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(soldaro.pos.Program.DefaultServer, "admin", "admin", "de"), [Is].True, CStr(s.LastException?.Message))
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        For Each t In {GetType(soldaro.pos.classEmptyJournal).Assembly, GetType(connector).Assembly}.SelectMany(Function(a) a.GetTypes()).
            Where(Function(x) x.IsSubclassOf(GetType(soldaro.pos.classEmptyJournal)) AndAlso Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                  Not soldaro.pos.Rights.RightsDefinotions.Any(Function(d) d.Module IsNot Nothing AndAlso d.Module.GetType() Is x))
            Dim c = CType(Activator.CreateInstance(t), soldaro.pos.classEmptyJournal)
            soldaro.pos.Rights.RegisterModule(c) : c.OnConnect()
        Next
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
    End Sub

    ' Shows the window in the main window, runs act and gives the rows of its grid.
    Private Function Rows(f As Form, Optional act As Action = Nothing, Optional grid As String = "grdItems") As List(Of Xceed.Grid.DataRow)
        f.MdiParent = soldaro.pos.Program.PrimaryWindow
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show() : act?.Invoke()
        For i = 1 To 40 : Application.DoEvents() : Threading.Thread.Sleep(25) : Next
        Dim r = Field(Of Xceed.Grid.GridControl)(f, grid).DataRows.Cast(Of Xceed.Grid.DataRow).ToList()
        f.Close() : f.Dispose()
        Return r
    End Function

    Private Function NewGood(price As Double) As Integer
        Return CInt(s.QueryValue("insert into Goods (tvArt, tvName, tvSalePrice, tvGoodType) values (@p0, 'Щётка', @p1, 0) SELECT @@IDENTITY", "W-" & Now.Ticks, price))
    End Function

    <Test>
    Public Sub QuickSaleScanTakesTheWarehousePriceWithoutAnError()
        Dim code = NewGood(450)
        Dim log = Field(Of ListView)(soldaro.pos.Program.PrimaryWindow, "lstError")
        Dim before = log.Items.Count, f As New frmQuickSale, line As OrderEntry = Nothing
        Rows(f, Sub()
                    f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("1", "46" & code) With {.Goods = {CStr(code)}})
                    line = Field(Of Order)(f, "c_order").Items.Cast(Of OrderEntry).Single()
                End Sub, "grdBasket")
        Assert.That({line.Code, line.SalePrice, log.Items.Count - before}, [Is].EqualTo({code, 450.0, 0}))
    End Sub

    <Test>
    Public Sub LegalEntitySavesAfterItsINNKPPCheckAndASecondHeadCompanyIsRefused()
        Dim d = (Now.Ticks Mod 1000000000).ToString("000000000"), w = {2, 4, 10, 3, 5, 9, 4, 6, 8}
        Dim inn = d & Enumerable.Range(0, 9).Sum(Function(i) Val(d(i)) * w(i)) Mod 11 Mod 10
        Dim ul = CType(soldaro.shop.Program.ClientTypes("2"), ClientType), refused As String = Nothing
        Dim fill = Sub(f As frmClientUL, kpp As String)
                       Field(Of TextBox)(f, "txtINN").Text = inn : Field(Of TextBox)(f, "txtKPP").Text = kpp
                       Field(Of TextBox)(f, "txtFullName").Text = "ООО Тест " & kpp : Field(Of TextBox)(f, "txtName").Text = "Тест " & kpp
                       Field(Of TextBox)(f, "txtNumber").Text = "40702810000000000001"
                       Field(Of Button)(f, "btnOK").PerformClick()
                   End Sub
        OnDialog(Of frmClientUL)(Sub(f) fill(f, "770101001"))
        Dim first As New Client(0) With {.Type = 2}
        Assert.That(ul.EditClient(first) AndAlso CStr(s.QueryValue("select clKPP from Clients where clINN = @p0", inn)) = "770101001", [Is].True)
        OnDialog(Of frmClientUL)(Sub(f)
                                     fill(f, "771001001")
                                     refused = Field(Of ErrorProvider)(f, "errProv").GetError(Field(Of TextBox)(f, "txtINN")) : f.Close()
                                 End Sub)
        Assert.That(ul.EditClient(New Client(0) With {.Type = 2}), [Is].False)
        Assert.That(refused, [Is].EqualTo("Нельзя по одному контрагенту регистрировать несколько головных предприятий"))
    End Sub

    <Test>
    Public Sub DocumentWizardFindsAClientWithSales()
        Dim name = "Пакетов " & Now.Ticks
        Dim cl = CInt(s.QueryValue("insert into Clients (clType, clName, clINN, clRegDate) values (2, @p0, '7707083893', now()) SELECT @@IDENTITY", name))
        s.QueryExecute("insert into Orders (ordClient, ordDevision) values (@p0, 1)", cl)
        Dim f As New frmDocumentWizard
        Dim found = Rows(f, Sub()
                                Field(Of ToolStripTextBox)(f, "txtClientSearch").Text = name
                                Field(Of ToolStripButton)(f, "btnSearch").PerformClick()
                            End Sub, "grdClients")
        Assert.That(found.Select(Function(r) CStr(r.Cells("clName").Value)), [Is].EqualTo({name}))
    End Sub

    <Test>
    Public Sub ReceiptsJournalListsReceiptsOnly()
        Dim docs = {0, 2, 13}.Select(Function(t)
                                          Dim doc As New WareDocument(0, Nothing) With {.Type = t, .Devision = 1, .Warehouse = 1}
                                          Assert.That(doc.Save(Nothing), [Is].True, CStr(s.LastException?.Message))
                                          Return doc.ID
                                      End Function).ToList()
        Dim listed = Rows(New frmWareIOInvoices).Select(Function(r) CInt(r.Cells("itmID").Value)).ToList()
        Assert.That(docs.Select(AddressOf listed.Contains), [Is].EqualTo({True, False, True}))
    End Sub

    <Test>
    Public Sub DivisionSummaryShowsThePriceOfTheLastReceipt()
        Dim code = NewGood(2000)
        For Each price In {250, 1200}
            Dim doc As New WareDocument(0, Nothing) With {.Type = 0, .Devision = 1, .Warehouse = 1}
            Dim de = doc.CreateItem(code) : de.Devision = 1 : de.Count = 2 : de.Price = price
            Assert.That(doc.AddItem(de) AndAlso doc.CompleteDocument(), [Is].True, CStr(s.LastException?.Message))
        Next
        Dim row = Rows(New frmWareEndsPrimary).Single(Function(r) CInt(r.Cells("tvCode").Value) = code)
        Assert.That({row.Cells("itmLowPrice").Value, row.Cells("W1").Value}, [Is].EqualTo({1200.0, 4.0}))
    End Sub
End Class
