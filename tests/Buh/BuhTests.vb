Imports NUnit.Framework
Imports soldaro.services
Imports soldaro.buh

' 003_soldarobuh against the SQL Server stand-in, logged in as the seeded administrator.
<TestFixture>
Public Class BuhTests
    ''' <summary>
    ''' The one session every test in the fixture shares. LogIn opens it and LogOut closes it, so
    ''' all tests run under one login and see the rows that earlier tests left in the database.
    ''' </summary>
    Private s As Session

    <OneTimeSetUp>
    Public Sub LogIn()
        ' The culture is set before anything else because later assertions compare against ru-RU
        ' text: "77,50" uses a comma as the decimal separator, and CStr of a date gives
        ' day.month.year with dots. Under another culture those comparisons would fail.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ru-RU")
        s = New Session With {.ApplicationEx = "tests"}
        ' The login uses the first server of the "primary" FailProtector list. The assertion
        ' message carries the session's last exception, so a failed login reports its cause.
        Assert.That(s.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        ' AuthoriseApplication is static and non-public, so it is reached through reflection and
        ' given the session as its only argument. The fixture then requires a current device to be
        ' set before any test runs.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {s})
        Assert.That(soldaro.shop.DevisionServices.CurrentDevice, [Is].Not.Null)
    End Sub

    <OneTimeTearDown>
    Public Sub LogOut()
        ' Closes the session opened in LogIn.
        s.Close()
    End Sub

    ''' <summary>
    ''' Makes and saves a new unposted invoice of type 7 on contract 1 with two tax lines. Callers
    ''' rely on its totals being 1500 with 200 of tax.
    ''' </summary>
    Private Function NewInvoice() As ExternalDocuments
        ' Guid format "N" gives 32 hex digits with no hyphens, and Substring(0, 6) keeps the first
        ' six. So each call gets a different number after the "У-" prefix.
        Dim d As New ExternalDocuments With {.Type = 7, .Number = "У-" & Guid.NewGuid().ToString("N").Substring(0, 6), .Contract = 1, .Date = #3/2/2026#}
        Dim c As New ctrlInvoiceNalogs
        ' The control is bound to the document before any line is added, and SetData comes last in
        ' the chain below.
        c.LoadDocument(d)
        ' AndAlso short-circuits, so a refused Add stops the chain before SetData runs and the
        ' assertion fails. The first line is 1200 with rate 20 and tax 200. The second is 300 with
        ' no tax.
        Assert.That(c.Add(1200, 20, 200) AndAlso c.Add(300, 0, 0) AndAlso c.SetData(), [Is].True)
        Assert.That(d.Save(), [Is].True, s.LastException?.Message)
        Return d
    End Function

    <Test>
    Public Sub ServiceInvoiceIsSavedWithItsTaxLinesAndReadBack()
        Dim d = NewInvoice()
        ' Reloads by ID, so the values checked below come from the database, not from the object
        ' that was saved.
        Dim back As New ExternalDocuments(d.ID)
        ' Each value is turned into a string so that one array comparison can cover text and
        ' numbers. The expected sum is 1200 + 300 = 1500 and the tax is 200 + 0 = 200.
        Assert.That({back.Number, CStr(back.Type), CStr(back.Summ), CStr(back.Nalog)}, [Is].EqualTo({d.Number, "7", "1500", "200"}))
        ' Loading by GUID must find the same row as loading by ID.
        Assert.That(New ExternalDocuments(d.GUID).ID, [Is].EqualTo(d.ID))
        Dim c As New ctrlInvoiceNalogs
        c.LoadDocument(back)
        ' A control loaded from the reread document must rebuild the same totals from the stored
        ' tax lines.
        Assert.That({c.GetSum(), c.GetNalogSum()}, [Is].EqualTo({1500.0, 200.0}))
        Assert.That(back.GetDefinition().Name, [Is].EqualTo("Счет-фактура по услугам"))
    End Sub

    <Test>
    Public Sub ADocumentDeletedFromTheJournalTakesItsTaxLines()
        Dim d = NewInvoice()
        ' frmExternalJournal.btnDelete_Click's statement
        s.Execute("delete from [dbo].[ExternalDocuments] where [indID] in (" & d.ID & ") and [indApplyed] is null")
        ' The tax lines must be gone along with the document, even though the statement above
        ' never names their table.
        Assert.That(CInt(s.ExecuteScalar("select count(*) from [dbo].[ExternalDocumentNalogs] where [ednDocument] = " & d.ID)), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub PostingBooksTheDebtAndUnpostingRemovesIt()
        Dim d = NewInvoice()
        ' Posting goes through the definition of the document's type, not through the document
        ' itself.
        Assert.That(d.GetDefinition().Accept(d).isOK, [Is].True)
        Assert.That(New ExternalDocuments(d.ID).IsAccepted, [Is].True)
        ' The money rows are matched on the document's GUID as a string, and their sum must equal
        ' the invoice total of 1500.
        Assert.That(CDbl(s.ExecuteScalar("select sum(pioSum) from MoneyIO where pioLink = '" & d.GUID.ToString & "'")), [Is].EqualTo(1500))
        ' Unposting goes through the same definition used for posting.
        Assert.That(d.GetDefinition().UnAccept(d).isOK, [Is].True)
        Assert.That(New ExternalDocuments(d.ID).IsAccepted, [Is].False)
        ' A count of 0 shows that unposting deletes the rows rather than adding opposite entries
        ' that would sum to zero.
        Assert.That(CInt(s.ExecuteScalar("select count(*) from MoneyIO where pioLink = '" & d.GUID.ToString & "'")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub VendorBalancesListTheDebtOfAnInvoicePostedOnASupplierContract()
        ' The insert and SELECT @@IDENTITY run in one batch, so the call returns the new client's
        ' id.
        Dim cl = s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Поставщик', 2, now()) SELECT @@IDENTITY")
        ' The contract of type 30 is bound to the new client through @p0.
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, @p0) SELECT @@IDENTITY", cl))
        ' The sum is set directly to 700, with no tax lines.
        Dim d As New ExternalDocuments With {.Type = 7, .Number = "П-" & cont, .Contract = cont, .Date = Today, .Summ = 700}
        Assert.That(d.Save() AndAlso d.GetDefinition().Accept(d).isOK, [Is].True)
        ' The vendor balances window must show the contract's debt of 700 in column 3.
        Assert.That(CDbl(Listed(New frmVendorBalances, cont).Cells(3).Value), [Is].EqualTo(700))
    End Sub

    <Test>
    Public Sub SafesListTheOpenSafeContractsWithTheirBalance()
        ' Type 144 is one of the cash contract cards. It has client 0.
        Dim safe = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Сейф кассы', 144, 0) SELECT @@IDENTITY"))
        ' One incoming money row of 2500 with state 1 gives the balance the list must show.
        s.QueryExecute("insert into MoneyIO (pioContract, pioSum, pioIsInput, pioState, pioDate, pioPayDate) values (@p0, 2500, 1, 1, now(), now())", safe)
        ' Listed is called twice, and each call loads a new form. Column 1 must hold the title and
        ' column 2 the balance as text.
        Assert.That({CStr(Listed(New frmSafes, safe).Cells(1).Value), CStr(Listed(New frmSafes, safe).Cells(2).Value)}, [Is].EqualTo({"Сейф кассы", "2500"}))
    End Sub

    ' The row of a list window (frmBuhList) whose first column holds id, after the window loads its list.
    Private Shared Function Listed(f As frmBuhList, id As Integer) As Windows.Forms.DataGridViewRow
        ' LoadItems is non-public, so it is invoked through reflection. This fills the grid
        ' without showing the window.
        f.GetType().GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' The field is looked up on GetType(frmBuhList) and not on f.GetType(), because reflection
        ' on a derived type does not return private fields declared in its base class.
        Dim grd = DirectCast(GetType(frmBuhList).GetField("_grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Windows.Forms.DataGridView)
        ' Single throws when no row, or more than one row, has the id in its first cell, so either
        ' case fails the calling test.
        Return grd.Rows.Cast(Of Windows.Forms.DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = id)
    End Function

    <Test>
    Public Sub SelfCollectionBooksItsSumOnTheContractAndUnpostingRemovesIt()
        ' Type 146 is another of the cash contract cards.
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Транзит', 146, 0) SELECT @@IDENTITY"))
        ' A BankIO built with ID 0 is new, and it is saved before it is posted.
        Dim bio As New soldaro.shop.BankIO(0) With {.Type = 141, .Contract = cont, .Summ = 15000, .BankDate = Today, .Description = "Сдача выручки"}
        Assert.That(bio.Save(Nothing) AndAlso bio.Accept().IsOK, [Is].True, s.LastException?.Message)
        ' Only incoming rows are summed, and they must book the whole 15000 on the contract.
        Assert.That(CDbl(s.QueryValue("select sum(pioSum) from MoneyIO where pioContract = @p0 and pioIsInput = 1", cont)), [Is].EqualTo(15000))
        ' The unposting is done on a copy reloaded by ID. SQL sum over no rows returns NULL, which
        ' arrives as DBNull, so this shows that no money row is left on the contract.
        Assert.That(New soldaro.shop.BankIO(bio.ID).UnAccept().IsOK AndAlso s.QueryValue("select sum(pioSum) from MoneyIO where pioContract = @p0", cont) Is DBNull.Value, [Is].True)
    End Sub

    <Test>
    Public Sub AlimonyPaidFromTheAccountIsWithheldAsAnAdvance()
        ' The first day of the current month.
        Dim month = New Date(Today.Year, Today.Month, 1)
        ' Inserts a finance period only if none covers that day yet. NOT EXISTS makes the insert
        ' conditional within a single statement. The period ends one second before the next month
        ' begins, so it runs to 23:59:59 on the month's last day.
        s.QueryExecute("insert into FinancePeriod (perYear, perMonth, perBegin, perEnd) select @p0, @p1, @p2, @p3 from DUAL where not exists (select 1 from FinancePeriod where @p2 between perBegin and perEnd)", month.Year, month.Month, month, month.AddMonths(1).AddSeconds(-1))
        ' Sets the "driver" manager's INN to the same number that appears in the payment's
        ' description below.
        CType(soldaro.pos.ManagersService.Managers("driver"), soldaro.pos.Manager).INN = "771234567890"
        ' An outgoing payment of the bank statement is stored negative: 5 000 paid is -5 000.
        Dim bio As New soldaro.shop.BankIO(0) With {.Type = 16, .Summ = -5000, .BankDate = Today, .Description = "Алименты с ИНН 771234567890 " & Guid.NewGuid().ToString("N")}
        ' Save then Accept, short-circuited, so a failed save is never posted.
        Assert.That(bio.Save(Nothing) AndAlso bio.Accept().IsOK, [Is].True, s.LastException?.Message)
        ' The correction row is found by the payment's GUID and the advance flag. It keeps the
        ' bank sum's sign, -5000.
        Assert.That(CDbl(s.QueryValue("select zpcSum from FinanceZPCorrect where zpcLink = @p0 and zpcIsPreout = 1", bio.GUID.ToString)), [Is].EqualTo(-5000))
    End Sub

    <Test>
    Public Sub ReturnAgainstAnExpenseIsPostedWithItsCashMovementAndHistory()
        Dim safe = s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Сейф', 144, 0) SELECT @@IDENTITY")
        ' INSERT IGNORE leaves an existing 9001 row in place, so the several tests that add this
        ' row don't fail on each other.
        s.QueryExecute("insert ignore into DDSTypes (ddstID, ddstTitle) values (9001, 'Хозрасходы')")
        ' A posted expense of type 6 for 1000 (kkmoAccepted is set) on the safe, with DDS type
        ' 9001.
        Dim outID = CInt(s.QueryValue("insert into KKMOperations (kkmoType, kkmoDate, kkmoDescription, kkmoKKMContract, kkmoSum, kkmoDevision, kkmoAccepted, kkmoManager, kkmoDDS) values (6, now(), 'Аванс', @p0, 1000, 1, now(), 1, 9001) SELECT @@IDENTITY", safe))
        ' Loaded so that the return can copy its GUID, contract, DDS and manager.
        Dim o As New KKMOperations(outID)
        ' Here the type is found with the key "7"; other tests use the integer 7.
        Dim t As KKMOperationType = KKMOperationType.Types("7")
        ' The return for 400 of the 1000 is linked to the expense by GUID. Its fiscal and sign
        ' flags come from the operation type.
        Dim ko As New KKMOperations(0) With {.Type = t.ID, .NeedFiscal = t.MustFiscal, .NeedSign = t.MustSign, .Date = Today, .Devision = 1, .Sum = 400, .Description = "Остаток", .Link = o.GUID, .KKMContract = o.KKMContract, .DDS = o.DDS, .Manager = o.Manager}
        ko.Complete()
        Assert.That(New KKMOperations(ko.ID).IsAccepted, [Is].True)
        ' The return's 400 is booked as -400 in the money rows linked to its GUID.
        Assert.That(CDbl(s.QueryValue("select sum(pioSum) from MoneyIO where pioLink = @p0", ko.GUID.ToString)), [Is].EqualTo(-400))
        ' Posting must also write one history row of type 146 for the return.
        Assert.That(s.QueryValue("select histType from History where histLink = @p0", ko.GUID.ToString), [Is].EqualTo(146))
    End Sub

    ' A return whose linked expense no longer exists is refused at posting as linked to a removed expense.
    <Test>
    Public Sub ReturnAgainstARemovedExpenseIsRefusedAsRemoved()
        Dim safe = s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Сейф', 144, 0) SELECT @@IDENTITY")
        s.QueryExecute("insert ignore into DDSTypes (ddstID, ddstTitle) values (9001, 'Хозрасходы')")
        Dim t As KKMOperationType = KKMOperationType.Types("7")
        ' The link is a fresh GUID that no expense has, so the linked expense cannot be found.
        Dim ko As New KKMOperations(0) With {.Type = t.ID, .NeedFiscal = t.MustFiscal, .NeedSign = t.MustSign, .Date = Today, .Devision = 1, .Sum = 400, .Description = "Остаток", .Link = Guid.NewGuid, .KKMContract = CInt(safe), .DDS = 9001, .Manager = 1}
        ' The return is saved first, so the posting below works on a stored row.
        Assert.That(ko.Save(False), [Is].True, s.LastException?.Message)
        Dim ca = ko.GetArgs()
        ' The shared Complete runs on the args, so the refusal can be read from ca.exceptions
        ' instead of surfacing elsewhere.
        KKMOperations.Complete(ca)
        ' The refusal is matched by its exact message text.
        Assert.That(ca.exceptions.Select(Function(e) e.Message), Does.Contain("Связанная расходная операция удалена"))
    End Sub

    <Test>
    Public Sub TaxLinesRefuseVatOnNoVatDocumentsAndNegativeSums()
        ' OnlyNoNDS is set before loading, and the document is new and empty.
        Dim c As New ctrlInvoiceNalogs With {.OnlyNoNDS = True}
        c.LoadDocument(New ExternalDocuments())
        ' A line carrying a tax rate of 20 is refused on a no-VAT control.
        Assert.That(c.Add(100, 20, 16.67), [Is].False)
        ' A negative sum is refused while CanMinus is off.
        Assert.That(c.Add(-100, 0, 0), [Is].False)
        c.CanMinus = True
        ' The same negative line is accepted once CanMinus is on.
        Assert.That(c.Add(-100, 0, 0), [Is].True)
    End Sub

    <Test>
    Public Sub CashOperationTypesAreFoundByTheirID()
        Assert.That(KKMOperationType.Types(7).Name, [Is].EqualTo("Возврат по расходам"))
        ' The received-mark test below checks this flag again before relying on it.
        Assert.That(KKMOperationType.Types(7).MustSign, [Is].True)
    End Sub

    ' A sum typed into the return's Сумма and saved straight from the toolbar (no Tab first) is the one stored.
    <Test>
    Public Sub AReturnSavedFromTheToolbarKeepsTheTypedSum()
        ' The handler is registered before Create, so it is in place when the return window opens.
        OnDialog(Of frmKKMOperationOutReturn)(Sub(f)
                                                   Dim num = Field(Of Windows.Forms.NumericUpDown)(f, "numSum")
                                                   ' Focus stays on the numeric control, so the text
                                                   ' typed next is still uncommitted in its editor when
                                                   ' Save is clicked.
                                                   f.ActiveControl = num
                                                   ' The text goes into the control's inner TextBox, so
                                                   ' the control's Value is not updated at this point.
                                                   ' The text "77,50" uses the ru-RU decimal comma and
                                                   ' stands for 77.5.
                                                   num.Controls.OfType(Of Windows.Forms.TextBox).Single().Text = "77,50"
                                                   ' ToolStrip buttons don't take focus, so clicking
                                                   ' one never makes the numeric control lose focus and
                                                   ' commit its text. This is the case under test.
                                                   Field(Of Windows.Forms.ToolStripButton)(f, "btnSave").PerformClick()
                                               End Sub)
        Dim ko = KKMOperationType.Types(7).Create()
        ' The stored sum must be the typed 77.5.
        Assert.That(CDbl(s.QueryValue("select kkmoSum from KKMOperations where kkmoID = @p0", ko.ID)), [Is].EqualTo(77.5))
    End Sub

    ' The account link of the cash contract cards (144, 146, 147) picks through frmFirms, whose firm row opens its accounts.
    <Test>
    Public Sub TheFirmPickerOpensAFirmsAccountsWithTheirBank()
        ' The new id is max + 1, and ifnull makes it 1 when the table is empty.
        Dim org = CInt(s.QueryValue("select ifnull(max(orgID), 0) + 1 from Organisations"))
        s.QueryExecute("insert into Organisations (orgID, orgName) values (@p0, 'Фирма кассы')", org)
        ' The bank is keyed by its BIK. INSERT IGNORE keeps an existing row with that BIK.
        s.QueryExecute("insert ignore into OrganisationBanks (bnkID, bnkName) values ('044525999', 'Банк кассы')")
        ' The account number is a fixed prefix followed by the org id left-padded to 10 digits, so
        ' org 42 ends in 0000000042. The account id is again max + 1.
        s.QueryExecute("insert into OrganisationRS (rsID, rsOrg, rsName, rsNumber, rsBIK) select ifnull(max(rsID), 0) + 1, @p0, 'Основной', concat('4070281099', lpad(@p0, 10, '0')), '044525999' from OrganisationRS", org)
        Dim f As New soldaro.shop.frmFirms
        f.GetType().GetMethod("LoadItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' Here grdItems is a non-public property, reached with GetProperty, unlike the field that
        ' Listed reads.
        Dim grd = CType(f.GetType().GetProperty("grdItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), Xceed.Grid.GridControl)
        Dim firm = grd.DataRows.Cast(Of Xceed.Grid.DataRow).Single(Function(r) CInt(r.Cells("itmID").Value) = org)
        ' Expanding the firm's first detail grid loads its accounts.
        firm.DetailGrids(0).Expand()
        ' The account's bank name must come from its BIK.
        Assert.That(CStr(firm.DetailGrids(0).DataRows(0).Cells("rsBank").Value), [Is].EqualTo("Банк кассы"))
    End Sub
    ' The correcting invoice's "Возврат" picks a vendor return (type 15) of its contract: the return's receipt and that receipt's invoice.
    <Test>
    Public Sub TheReturnPickerListsAVendorReturnWithItsReceiptAndInvoice()
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, 0) SELECT @@IDENTITY"))
        ' The receipt is of type 1 and completed.
        Dim src = CInt(s.QueryValue("insert into WareDocuments (wdcType, wdcContract, wdcNumber, wdcSumm, wdcCompleted) values (1, @p0, 'ПН-7', 900, now()) SELECT @@IDENTITY", cont))
        ' The invoice is posted and linked to the receipt through wdcGUID. Its number is the one
        ' the picker must return.
        Dim inv = CInt(s.QueryValue("insert into ExternalDocuments (indType, indNumber, indContract, indSumm, indLink, indApplyed) select 0, 'УПД-7', @p0, 900, wdcGUID, now() from WareDocuments where wdcID = @p1 SELECT @@IDENTITY", cont, src))
        ' The return is of type 15. Its wdEx XML names the receipt's id as sourcedocument, which
        ' ties the return to the receipt.
        Dim ret = CInt(s.QueryValue("insert into WareDocuments (wdcType, wdcContract, wdcSumm, wdcCompleted, wdEx) values (15, @p0, 300, now(), concat('<data><sourcedocument>', @p1, '</sourcedocument></data>')) SELECT @@IDENTITY", cont, src))
        Dim errors As New List(Of Exception)
        OnDialog(Of frmSelecrVendorReturn)(Sub(f)
                                               ' Single requires exactly one return row for the
                                               ' contract.
                                               Dim row = Field(Of Xceed.Grid.GridControl)(f, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single()
                                               ' SelectIt is invoked the way a cell event calls it,
                                               ' with the document-number cell as the sender.
                                               f.GetType().GetMethod("SelectIt", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {row.Cells("itmDocNum"), EventArgs.Empty})
                                           End Sub, errors)
        ' SelectReturn opens the picker, and the handler registered above picks the row.
        Dim si = New frmSelecrVendorReturn().SelectReturn(cont)
        ' The errors list must stay empty.
        Assert.That(errors, [Is].Empty)
        Assert.That({si.id, si.srcid, si.docid}, [Is].EqualTo({ret, src, inv}))
        ' doclastksf is expected to be the empty GUID for this return.
        Assert.That({si.docnumber, si.doclastksf.ToString}, [Is].EqualTo({"УПД-7", Guid.Empty.ToString}))
    End Sub
    ' Доверенности сотрудников → Добавить: an authority saved with its registration number left empty is listed.
    <Test>
    Public Sub AuthorityWithNoRegistrationNumberIsSavedAndListed()
        ' The registration number is deliberately an empty string.
        Dim a As New ManagerAuthority(0) With {.Manager = "buh_authority", .Firm = 1, .Dolgn = "Директор", .Number = ""}
        Assert.That(a.Save(), [Is].True, s.LastException?.Message)
        ' The filter on mauNumber = '' shows that the number is stored as an empty string rather
        ' than NULL.
        Assert.That(s.QueryValue("select mauDolgn from shop_ManagerAuthority where mauID = @p0 and mauNumber = ''", a.ID), [Is].EqualTo("Директор"))
    End Sub
    ' The external documents' summary files supply contract types (caInvoices) under its "Поставки" group.
    <Test>
    Public Sub TheSummaryListsSupplyContractTypesUnderSupplies()
        ' The tree reads each type's right, which the shop's connector defines in the program.
        Assert.That(soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' Grants a "contract_" right with value "True" for each contract type in the program.
        Dim rd As New soldaro.pos.RightsDefinitions("b1"), g = rd.AddGroup("b1_contracts", "")
        For Each t In soldaro.shop.Program.ContractTypes : g.AddRight("contract_" & t.ID, "", "True") : Next
        ' Merging makes the granted rights visible to the tree built below.
        soldaro.pos.Rights.MergeRights(rd)
        Dim f As New frmExternalDocumentsTotals
        ' BuildTypeTree is non-public and is called directly, without showing the form.
        f.GetType().GetMethod("BuildTypeTree", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, Nothing)
        ' The supplies group is expected as the third top-level node.
        Dim supplies = Field(Of Windows.Forms.TreeView)(f, "treeModes").Nodes(2)
        Assert.That(supplies.Nodes.Cast(Of Windows.Forms.TreeNode).Select(Function(n) n.Text), Has.Member("Поставка оборудования и материалов"))
    End Sub
    ' Счет-фактура по приходу → Договор offers the supply contracts, on which its receipts are made.
    <Test>
    Public Sub TheInvoiceByReceiptPicksItsSupplyContract()
        ' The picker reads each client and contract type's right, which the shop's connector defines in the program.
        Assert.That(soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        Dim rd As New soldaro.pos.RightsDefinitions("b2"), g = rd.AddGroup("b2_types", "")
        ' The picker also needs a select right for each client type.
        For Each t As soldaro.shop.ClientType In soldaro.shop.Program.ClientTypes : g.AddRight("client_" & t.ID & "_select", "", "True") : Next
        For Each t In soldaro.shop.Program.ContractTypes : g.AddRight("contract_" & t.ID, "", "True") : Next
        soldaro.pos.Rights.MergeRights(rd)
        Dim cl = s.QueryValue("insert into Clients (clName, clType, clRegDate) values ('Поставщик', 2, now()) SELECT @@IDENTITY")
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, @p0) SELECT @@IDENTITY", cl))
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, f As New frmExternalByInvoice, d As New ExternalDocuments With {.Type = 0}, errors As New List(Of Exception)
        ' The document is set through the private field _c_doc, so the form works on d without
        ' going through its own edit entry point.
        f.GetType.GetField("_c_doc", bf).SetValue(f, d)
        OnDialog(Of soldaro.shop.frmSelectContract)(Sub(p)
                                                        Field(Of Windows.Forms.ToolStripTextBox)(p, "txtSearch").Text = CStr(cont)
                                                        ' A KeyPress carrying ChrW(13), the Enter key, runs
                                                        ' the search for the typed contract id.
                                                        p.GetType.GetMethod("txtSearch_KeyPress", bf).Invoke(p, {Nothing, New Windows.Forms.KeyPressEventArgs(ChrW(13))})
                                                        ' The search must return exactly one row.
                                                        Dim row = Field(Of Xceed.Grid.GridControl)(p, "grdItems").DataRows.Cast(Of Xceed.Grid.DataRow).Single()
                                                        p.GetType.GetMethod("SelectIT", bf).Invoke(p, {row.Cells("itmContract"), EventArgs.Empty})
                                                    End Sub, errors)
        ' Clicking the link opens the contract picker, which the handler above answers.
        f.GetType.GetMethod("lnkContract_LinkClicked", bf).Invoke(f, {Nothing, Nothing})
        Assert.That(errors, [Is].Empty)
        ' The picked contract must be written onto the document.
        Assert.That(d.Contract, [Is].EqualTo(cont))
    End Sub
    ' Счет-фактура по приходу → Накладная: the receipt picked, dated with its time, fills the invoice with its number, contract and day.
    <Test>
    Public Sub TheInvoiceByReceiptIsFilledFromItsReceipt()
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, 0) SELECT @@IDENTITY"))
        ' The receipt is of type 0, and its date carries a time of day.
        Dim src = CInt(s.QueryValue("insert into WareDocuments (wdcType, wdcContract, wdcNumber, wdcSumm, wdcCompleted, wdcCompleteUser, wdcComment, wdcDate) values (0, @p0, 'ПН-9', 900, now(), 'admin', '', '2026-03-02 10:15:00') SELECT @@IDENTITY", cont))
        Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, f As New frmExternalByInvoice, d As New ExternalDocuments With {.Type = 0}
        f.GetType.GetField("_c_doc", bf).SetValue(f, d)
        ' FillByDocument is non-public and is given the loaded receipt.
        f.GetType.GetMethod("FillByDocument", bf).Invoke(f, {New soldaro.shop.WareDocument(src)})
        ' CStr of a date whose time is midnight prints the date alone, so the match shows that the
        ' time of day was dropped.
        Assert.That({d.Number, CStr(d.Contract), CStr(d.Date)}, [Is].EqualTo({"ПН-9", CStr(cont), "02.03.2026"}))
        ' The form's date picker must show the receipt's day as well.
        Assert.That(Field(Of Windows.Forms.DateTimePicker)(f, "calDate").Value.Date, [Is].EqualTo(#3/2/2026#))
    End Sub
    ' Другие → Возврат покупателя: the date, comment and "Получен электронно" typed in the window are saved with the document.
    <Test>
    Public Sub AClientReturnSavedKeepsItsTypedDateCommentAndEdoMark()
        ' The window reads the unposting right, which the connector defines in the program; the stand-in definition is
        ' taken back afterwards, so a fixture that registers the connector later finds no duplicate.
        Assert.That(soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        Dim rd As New soldaro.pos.RightsDefinitions("b3")
        ' Grants only the buh_ext_return right, which the window reads.
        rd.AddGroup("b3_ext", "").AddRight("buh_ext_return", "", "True")
        soldaro.pos.Rights.MergeRights(rd)
        ' A new document of type 4 with a random number after "ВП-".
        Dim d As New ExternalDocuments With {.Type = 4}, num = "ВП-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        OnDialog(Of frmExternalClientReturn)(Sub(f)
                                                 Field(Of Windows.Forms.TextBox)(f, "txtIN").Text = num
                                                 Field(Of Windows.Forms.DateTimePicker)(f, "calDate").Value = #3/5/2026#
                                                 Field(Of Windows.Forms.TextBox)(f, "txtComment").Text = "Возврат брака"
                                                 Field(Of Windows.Forms.CheckBox)(f, "chkEDO").Checked = True
                                                 ' Clicking Save inside the handler saves the values
                                                 ' just typed.
                                                 Field(Of Windows.Forms.ToolStripButton)(f, "btnSave").PerformClick()
                                             End Sub)
        Try
            ' Edit must report success after the save done in the handler.
            Assert.That(New frmExternalClientReturn().Edit(d), [Is].True)
        Finally
            ' Finally removes the right even when the assertion above fails.
            soldaro.pos.Rights.RightsDefinotionsDumped.Remove("buh_ext_return")
        End Try
        Dim back As New ExternalDocuments(d.ID)
        ' The reread document must hold the number, the date without its time, the comment and the
        ' EDO mark.
        Assert.That({back.Number, CStr(back.Date), back.Comment, CStr(back.IsEDO)}, [Is].EqualTo({num, "05.03.2026", "Возврат брака", "True"}))
    End Sub
    ' Другие → Счет-фактура по возврату posted as soon as it is saved: the reclamations it refuses name who refused them.
    <Test>
    Public Sub ANewReturnInvoicePostedAtOnceNamesWhoDiscardedItsReclamations()
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, 0) SELECT @@IDENTITY"))
        ' A second contract of type 501 with contAssign 1. Its id is not kept.
        s.QueryExecute("insert into Contract (contTitle, contType, contClient, contAssign) values ('Ревизия', 501, 0, 1)")
        ' The reclamation id is max + 1, or 1 when the table is empty.
        Dim rec = CInt(s.QueryValue("select ifnull(max(recID), 0) + 1 from Reclamations"))
        ' The reclamation is tied to the supply contract through recVendorContract.
        s.QueryExecute("insert into Reclamations (recID, recDevision, recName, recCount, recVendorContract) values (@p0, 1, 'Масло', 1, @p1)", rec, cont)
        Dim d As New ExternalDocuments With {.Type = 9, .Number = "ВЗ-" & rec, .Contract = cont, .Date = Today, .Summ = 100}
        ' The links collection is bound to the document before its one link is added.
        Dim links As New frmExternalSFReturn.Links(d)
        links.Add(New frmExternalSFReturn.Links.Link With {.ID = rec, .Name = "Масло", .DevisionID = 1, .Summ = 100, .SaleSumm = 150})
        ' The document is saved and then posted straight away, short-circuited.
        Assert.That(d.Save() AndAlso d.GetDefinition().Accept(d).isOK, [Is].True, s.LastException?.Message)
        ' The discarder must be "admin", the user logged in by the fixture.
        Assert.That(s.QueryValue("select recDiscarder from Reclamations where recID = @p0", rec), [Is].EqualTo("admin"))
    End Sub
    ' Другие → Счет-фактура по возврату posted again: its payment and write-off rows are replaced, not added twice.
    <Test>
    Public Sub AReturnInvoicePostedAgainKeepsOneSetOfMoneyRows()
        Dim cont = CInt(s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Поставка', 30, 0) SELECT @@IDENTITY"))
        s.QueryExecute("insert into Contract (contTitle, contType, contClient, contAssign) values ('Ревизия', 501, 0, 1)")
        Dim rec = CInt(s.QueryValue("select ifnull(max(recID), 0) + 1 from Reclamations"))
        s.QueryExecute("insert into Reclamations (recID, recDevision, recName, recCount, recVendorContract) values (@p0, 1, 'Фильтр', 1, @p1)", rec, cont)
        Dim d As New ExternalDocuments With {.Type = 9, .Number = "ВЗ-" & rec, .Contract = cont, .Date = Today, .Summ = 100}
        Dim links As New frmExternalSFReturn.Links(d)
        links.Add(New frmExternalSFReturn.Links.Link With {.ID = rec, .Name = "Фильтр", .DevisionID = 1, .Summ = 100, .SaleSumm = 150})
        ' The document is posted twice in one chain, and the second posting must also succeed.
        Assert.That(d.Save() AndAlso d.GetDefinition().Accept(d).isOK AndAlso d.GetDefinition().Accept(d).isOK, [Is].True, s.LastException?.Message)
        ' After two postings there must be exactly 2 money rows, one set and not twice that.
        Assert.That(CInt(s.QueryValue("select count(*) from MoneyIO where pioLink = @p0", d.GUID.ToString)), [Is].EqualTo(2))
    End Sub
    ' Кассовые операции → Принято on an expense whose return is still unposted: refused, and reported as not done.
    <Test>
    Public Sub AnExpenseWithAnUnpostedReturnIsNotMarkedReceived()
        Dim safe = s.QueryValue("insert into Contract (contTitle, contType, contClient) values ('Сейф', 144, 0) SELECT @@IDENTITY")
        s.QueryExecute("insert ignore into DDSTypes (ddstID, ddstTitle) values (9001, 'Хозрасходы')")
        ' A posted expense of 1000, loaded so its GUID and ID can be used below.
        Dim o As New KKMOperations(CInt(s.QueryValue("insert into KKMOperations (kkmoType, kkmoDate, kkmoDescription, kkmoKKMContract, kkmoSum, kkmoDevision, kkmoAccepted, kkmoManager, kkmoDDS) values (6, now(), 'Аванс', @p0, 1000, 1, now(), 1, 9001) SELECT @@IDENTITY", safe)))
        ' A return of type 7 linked to the expense, with no kkmoAccepted, so it is still unposted.
        s.QueryExecute("insert into KKMOperations (kkmoType, kkmoDate, kkmoDescription, kkmoKKMContract, kkmoSum, kkmoDevision, kkmoManager, kkmoDDS, kkmoLink) values (7, now(), 'Остаток', @p0, 400, 1, 1, 9001, @p1)", safe, o.GUID.ToString)
        ' The receive step applies only when the type requires signing, so this is checked first.
        Assert.That(KKMOperationType.Types(7).MustSign, [Is].True)
        ' The error window is closed as soon as it opens, so the test does not block on it.
        OnDialog(Of soldaro.pos.frmCompleteErrors)(Sub(f) f.Close())
        ' Sign must return False when the expense has an unposted return.
        Assert.That(o.Sign(False), [Is].False)
        ' Reloading shows that nothing was stored as signed.
        Assert.That(New KKMOperations(o.ID).IsSigned, [Is].False)
    End Sub
End Class
