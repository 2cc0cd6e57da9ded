Imports NUnit.Framework
Imports soldaro.services
Imports soldaro.buh

' 003_soldarobuh against the SQL Server stand-in, logged in as the seeded administrator.
<TestFixture>
Public Class BuhTests
    Private s As Session

    <OneTimeSetUp>
    Public Sub LogIn()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        s = New Session With {.ApplicationEx = "tests"}
        Assert.That(s.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), [Is].True, CStr(s.LastException?.Message))
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        Assert.That(soldaro.shop.DevisionServices.CurrentDevice, [Is].Not.Null)
    End Sub

    <OneTimeTearDown>
    Public Sub LogOut()
        s.Close()
    End Sub

    Private Function NewInvoice() As ExternalDocuments
        Dim d As New ExternalDocuments With {.Type = 7, .Number = "У-" & Guid.NewGuid().ToString("N").Substring(0, 6), .Contract = 1, .Date = #3/2/2026#}
        Dim c As New ctrlInvoiceNalogs
        c.LoadDocument(d)
        Assert.That(c.Add(1200, 20, 200) AndAlso c.Add(300, 0, 0) AndAlso c.SetData(), [Is].True)
        Assert.That(d.Save(), [Is].True, CStr(s.LastException?.Message))
        Return d
    End Function

    <Test>
    Public Sub ServiceInvoiceIsSavedWithItsTaxLinesAndReadBack()
        Dim d = NewInvoice()
        Dim back As New ExternalDocuments(d.ID)
        Assert.That({back.Number, CStr(back.Type), CStr(back.Summ), CStr(back.Nalog)}, [Is].EqualTo({d.Number, "7", "1500", "200"}))
        Assert.That(New ExternalDocuments(d.GUID).ID, [Is].EqualTo(d.ID))
        Dim c As New ctrlInvoiceNalogs
        c.LoadDocument(back)
        Assert.That({c.GetSum(), c.GetNalogSum()}, [Is].EqualTo({1500.0, 200.0}))
        Assert.That(back.GetDefinition().Name, [Is].EqualTo("Счет-фактура по услугам"))
    End Sub

    <Test>
    Public Sub PostingBooksTheDebtAndUnpostingRemovesIt()
        Dim d = NewInvoice()
        Assert.That(d.GetDefinition().Accept(d).isOK, [Is].True)
        Assert.That(New ExternalDocuments(d.ID).IsAccepted, [Is].True)
        Assert.That(CDbl(s.ExecuteScalar("select sum(pioSum) from MoneyIO where pioLink = '" & d.GUID.ToString & "'")), [Is].EqualTo(1500))
        Assert.That(d.GetDefinition().UnAccept(d).isOK, [Is].True)
        Assert.That(New ExternalDocuments(d.ID).IsAccepted, [Is].False)
        Assert.That(CInt(s.ExecuteScalar("select count(*) from MoneyIO where pioLink = '" & d.GUID.ToString & "'")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub TaxLinesRefuseVatOnNoVatDocumentsAndNegativeSums()
        Dim c As New ctrlInvoiceNalogs With {.OnlyNoNDS = True}
        c.LoadDocument(New ExternalDocuments())
        Assert.That(c.Add(100, 20, 16.67), [Is].False)
        Assert.That(c.Add(-100, 0, 0), [Is].False)
        c.CanMinus = True
        Assert.That(c.Add(-100, 0, 0), [Is].True)
    End Sub

    <Test>
    Public Sub CashOperationTypesAreFoundByTheirID()
        Assert.That(KKMOperationType.Types(7).Name, [Is].EqualTo("Возврат по расходам"))
        Assert.That(KKMOperationType.Types(7).MustSign, [Is].True)
    End Sub
End Class
