Imports NUnit.Framework
Imports soldaro.shop

' Issue 35 item 4: a sale, a receipt, a stock count and a card operation on a fresh database (the seeded goods and cards).
<TestFixture>
Public Class ShopFreshDbTests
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

    <Test>
    Public Sub QuickSaleOfTheSeededGoodPostsOnTheDivisionsRetailContract()
        Dim org = CInt(s.QueryValue("insert into Organisations (orgName, orgINN) values ('ООО Магазин', '7700000002') SELECT @@IDENTITY"))
        Dim rs = CInt(s.QueryValue("insert into OrganisationRS (rsOrg, rsName, rsNumber, rsBIK) values (@p0, 'Основной', @p1, '044525101') SELECT @@IDENTITY", org, "40702810" & (Now.Ticks Mod 1000000000000L).ToString("000000000000")))
        Dim c As New Contract(0, Nothing) With {.Client = 100000, .Type = Contract.Types.Retail, .RS = rs, .Title = "Розничный договор", .EndDate = #1/1/2100#}
        Assert.That(c.Save(Nothing), [Is].True, CStr(s.LastException?.Message))
        c.SetSigned(False)
        Dim was = Devisions(1).SaleContract
        Devisions(1).SaleContract = c.ID
        Assert.That(Devisions(1).Save(), [Is].True, CStr(s.LastException?.Message))
        Dim f As New frmQuickSale With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        f.OnBarcode(New soldaro.pos.GlobalBarcode.BarcodeDataEventArgs("1", "4600000000015") With {.Goods = {"1001"}})
        For i = 1 To 100 : Application.DoEvents() : Threading.Thread.Sleep(30) : Next ' the related-goods search it starts (2 s on) ends
        Dim o = Field(Of Order)(f, "c_order")
        Dim kkm = DevisionServices.CurrentDevice.KKM : DevisionServices.CurrentDevice.KKM = 0 ' no register here, as in the work-order tests
        Dim r = o.GetDefinition().CompleteDocument(o, False)
        DevisionServices.CurrentDevice.KKM = kkm
        f.Close() : f.Dispose()
        Devisions(1).SaleContract = was : Devisions(1).Save()
        Assert.That(r.ResultCode, [Is].EqualTo(OrderType.CompleteResult.Results.ok), String.Join("; ", r.Exceptions.Cast(Of Exception).Select(Function(x) x.ToString())))
        Assert.That(s.QueryValue("select ordContract from Orders inner join Clients on clID = ordClient where ordID = @p0 and ordCompleted is not null", o.ID), [Is].EqualTo(c.ID))
    End Sub

    <Test>
    Public Sub CardOperationsJournalListsTheShopsOperationsForAUserWithoutTheWideRight()
        Dim op As New soldaro.pos.CardsOperations(0) With {.Type = 0, .Card = CInt(s.QueryValue("select min(cardID) from Cards")), .Sum = 100, .Devision = 1, .Description = "пополнение"}
        Assert.That(op.Save(), [Is].True, CStr(s.LastException?.Message))
        Dim ex = soldaro.pos.ManagersService.CurrentManager.Ex
        Dim own = ex("data").AppendChild(ex.CreateElement("rights"))
        own.AppendChild(ex.CreateElement("bon_operlavel")).InnerText = "False"
        Dim dev = GetType(soldaro.pos.Program).GetField("c_devision", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic), was = dev.GetValue(Nothing)
        dev.SetValue(Nothing, 1) ' as the logon finds this workstation's division
        Dim f As New soldaro.pos.frmCardOperations With {.MdiParent = soldaro.pos.Program.PrimaryWindow}
        soldaro.pos.Program.PrimaryWindow.Show() : f.Show()
        Dim ids = Field(Of Xceed.Grid.GridControl)(f, "grdOperations").DataRows.Cast(Of Xceed.Grid.DataRow).Select(Function(r) CInt(r.Tag)).ToList()
        f.Close() : f.Dispose()
        ex("data").RemoveChild(own) : dev.SetValue(Nothing, was)
        Assert.That(ids, Does.Contain(op.ID))
    End Sub
End Class
