Imports System.ComponentModel
Imports System.Reflection
Imports ClosedXML.Excel
Imports NUnit.Framework
Imports soldaro.posreports
Imports soldaro.services

' 013 (reports): an export definition saved to the SQL Server stand-in, read back and run to .xlsx
' through the GemBox stand-in, as the administrator.
<TestFixture>
Public Class PosReportsTests
    ''' <summary>
    ''' Filled once by LogIn and used by the whole fixture, so every test runs under the
    ''' administrator login and role it sets up.
    ''' </summary>
    Private s As Session
    ''' <summary>
    ''' Includes Static, so the same flags find the private static AuthoriseApplication as well as
    ''' the form's private instance fields, methods and nested WorkArgs type.
    ''' </summary>
    Private Const Flags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    <OneTimeSetUp>
    Public Sub LogIn()
        s = New Session With {.ApplicationEx = "tests"}
        ' Takes the first server listed under "primary". The login's LastException message becomes
        ' the failure text, so a refused login shows its reason.
        Assert.That(s.Login(New FailProtector("primary").Servers(0).IP, "admin", "admin", "de"), [Is].True, s.LastException?.Message)
        Assert.That(soldaro.pos.GlobalAutentification.CanEnter(s) AndAlso soldaro.pos.GlobalAutentification.SetRole(s), [Is].True)
        ' The method is static, so Invoke gets Nothing as its target. It runs after CanEnter and
        ' SetRole have both passed.
        GetType(soldaro.pos.GlobalAutentification).GetMethod("AuthoriseApplication", Flags).Invoke(Nothing, {s})
    End Sub

    ' Runs the table export of frmDataReportRun (its parameter editors, then its worker's job) into file;
    ' with a template, its template fill instead.
    Private Sub Export(rep As DataReports, file As String, Optional template As String = "")
        Dim frm As New frmDataReportRun
        ' LoadParams builds its editors from c_rep's parameters, so the report must be placed in
        ' the private field first.
        GetType(frmDataReportRun).GetField("c_rep", Flags).SetValue(frm, rep)
        GetType(frmDataReportRun).GetMethod("LoadParams", Flags).Invoke(frm, Nothing)
        ' WorkArgs is a private nested type. It is created by reflection and its fields are set
        ' late-bound, which is why args stays typed as Object.
        Dim args = Activator.CreateInstance(GetType(frmDataReportRun).GetNestedType("WorkArgs", Flags))
        args.filename = file
        args.template = template
        Try
            ' Calls the worker's DoWork handler directly on the test thread, with no sender, so
            ' the file is complete when Invoke returns. Reflection wraps the handler's exceptions
            ' in TargetInvocationException; only a Win32Exception inside it is swallowed, and any
            ' other failure still fails the test.
            GetType(frmDataReportRun).GetMethod(If(template = "", "wrkDo_DoWork", "wrkDoFill_DoWork"), Flags).Invoke(frm, {Nothing, New DoWorkEventArgs(args)})
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is Win32Exception
            ' The saved file is then opened with the desktop's viewer; this machine has none.
        End Try
    End Sub

    <Test>
    Public Sub DataExportWritesTheRowsToXlsx()
        ' ID 0 makes a new report. The first Save gives it the ID that the parameter below refers
        ' to.
        Dim rep As New DataReports(0)
        ' The GUID makes the title unique, so the query's where clause matches only this report's
        ' row.
        rep.Title = "Выгрузка " & Guid.NewGuid().ToString("N")
        Assert.That(rep.Save(), [Is].True, s.LastException?.Message)
        ' '%title%' is filled from the parameter named "title". The union all adds a fixed second
        ' row, so the sheet should hold a header, this report's row and "итого": three rows in
        ' all.
        rep.SQL = "select drepID as Номер, drepTitle as Название from DataReports where drepTitle = '%title%' union all select 0, 'итого'"
        Assert.That(rep.Save(), [Is].True, s.LastException?.Message)
        ' The export runs with the value in Last, which here is the report's own title.
        Dim p As New DataReportsParams(0) With {.Report = rep.ID, .Name = "title", .Title = "Название", .Type = 3, .Last = rep.Title}
        Assert.That(p.Save(), [Is].True, s.LastException?.Message)
        Dim back As New DataReports(rep.ID)
        ' Reloading by ID and then calling FillParams checks that the SQL and the parameter's Last
        ' value survive a round trip through the database.
        back.FillParams()
        Assert.That({back.SQL, back.Params.Single().Last}, [Is].EqualTo({rep.SQL, rep.Title}))
        ' Naming the file after the report's GUID keeps parallel or repeated runs from overwriting
        ' each other's output.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), rep.GUID.ToString() & ".xlsx")
        Export(back, file)
        Using book As New XLWorkbook(file)
            Dim ws = book.Worksheet("Лист1")
            Assert.That({ws.Cell(1, 1).GetString(), ws.Cell(1, 2).GetString()}, [Is].EqualTo({"Номер", "Название"}))
            ' The first column holds the query's integer drepID: this report's ID in row 2 and the
            ' literal 0 in row 3, under the header in row 1.
            Assert.That({ws.Cell(2, 1).GetValue(Of Integer), ws.Cell(3, 1).GetValue(Of Integer)}, [Is].EqualTo({rep.ID, 0}))
            Assert.That({ws.Cell(2, 2).GetString(), ws.Cell(3, 2).GetString()}, [Is].EqualTo({rep.Title, "итого"}))
            ' A last used row of 3 proves nothing was written below the two data rows.
            Assert.That(ws.LastRowUsed().RowNumber(), [Is].EqualTo(3))
        End Using
        IO.File.Delete(file)
    End Sub

    <Test>
    Public Sub TemplateFillFindsARowByATitleWithAnApostrophe()
        ' The apostrophe lands inside the quoted '%title%'. The row can only be found if the
        ' substitution doubles it; otherwise the statement breaks or matches nothing.
        Dim rep As New DataReports(0) With {.Title = "Выгрузка д'Артаньяна " & Guid.NewGuid().ToString("N"), .Mode = DataReports.Modes.TemplateFill}
        ' The alias r2c1 tells the template fill where to write: row 2, column 1, which is just
        ' under the "Номер" header the template puts in A1.
        rep.SQL = "select drepID as r2c1 from DataReports where drepTitle = '%title%'"
        Assert.That(rep.Save(), [Is].True, s.LastException?.Message)
        Assert.That(New DataReportsParams(0) With {.Report = rep.ID, .Name = "title", .Title = "Название", .Type = 3, .Last = rep.Title}.Save(), [Is].True)
        rep.FillParams()
        ' The output path is the template path with "-t" removed, so both files share the report's
        ' GUID.
        Dim template = IO.Path.Combine(IO.Path.GetTempPath(), rep.GUID.ToString() & "-t.xlsx"), file = template.Replace("-t.xlsx", ".xlsx")
        Using book As New XLWorkbook()
            book.AddWorksheet("Лист1").Cell(1, 1).Value = "Номер"
            book.SaveAs(template)
        End Using
        Export(rep, file, template)
        Using book As New XLWorkbook(file)
            Assert.That(book.Worksheet(1).Cell(2, 1).GetValue(Of Integer), [Is].EqualTo(rep.ID))
        End Using
        ' Both temporary workbooks are removed; the output only exists once the export has
        ' succeeded.
        IO.File.Delete(template) : IO.File.Delete(file)
    End Sub

    <Test>
    Public Sub ListParameterOffersItsQueryRowsAndGivesTheLastChosenID()
        ' Type 1 gives a list editor. Last "2" is the ID that should come back selected.
        Dim p As New DataReportsParams(0) With {.Type = 1, .Last = "2"}
        ' Each query row is an (ID, text) pair. The combo offers the text and returns the ID.
        p.SetEx("sql", "select 1, 'один' union all select 2, 'два'")
        Dim c = CType(p.GetDefinition().CreateControl(), ParamTypeCombo)
        ' SetValue picks the row whose ID equals Last. GetValue then returns that ID as the string
        ' "2", not the text "два".
        c.SetValue(p)
        Assert.That(c.GetValue(), [Is].EqualTo("2"))
    End Sub

    <Test>
    Public Sub RunFormNamesEachParameterBesideItsEditor()
        Dim rep As New DataReports(0) With {.Title = "Выгрузка " & Guid.NewGuid().ToString("N")}
        Assert.That(rep.Save(), [Is].True, s.LastException?.Message)
        Assert.That(New DataReportsParams(0) With {.Report = rep.ID, .Name = "n", .Title = "Номер", .Type = 3}.Save(), [Is].True)
        rep.FillParams()
        Dim frm As New frmDataReportRun
        GetType(frmDataReportRun).GetField("c_rep", Flags).SetValue(frm, rep)
        GetType(frmDataReportRun).GetMethod("LoadParams", Flags).Invoke(frm, Nothing)
        ' The search covers nested controls. Single proves that the one parameter produced exactly
        ' one label inside tableParams.
        Dim lbl = frm.Controls.Find("tableParams", True).Single().Controls.OfType(Of DevExpress.XtraEditors.LabelControl).Single()
        ' The label shows the parameter's Title with a colon added. Nonzero width and height show
        ' it was actually laid out.
        Assert.That({lbl.Text, lbl.Width > 0, lbl.Height > 0}, [Is].EqualTo({"Номер:", True, True}))
    End Sub

    <Test>
    Public Sub ListParameterQueryBoxFillsItsPage()
        Dim f As New frmReportParamTypeCombo
        ' The form must be shown so its controls are created and laid out. DoEvents then processes
        ' the layout that the tab switch triggers.
        f.Show()
        Dim tab = CType(f.Controls.Find("tabPrimary", True).Single(), DevExpress.XtraTab.XtraTabControl), page = f.Controls.Find("tapSQL", True).Single()
        tab.SelectedTabPage = CType(page, DevExpress.XtraTab.XtraTabPage)
        Application.DoEvents()
        ' Controls(0) is the inner editor of txtSQL. Its height must exceed half of the page's
        ' height, measured after layout.
        Assert.That(f.Controls.Find("txtSQL", True).Single().Controls(0).Height, [Is].GreaterThan(page.Height \ 2))
        f.Close()
    End Sub

    <Test>
    Public Sub ConnectPlacesEveryReportGroupOnTheReportsPage()
        Dim page = soldaro.pos.Program.PrimaryWindow.ripReports
        ' Counting the groups first lets the assertion look only at groups that this connector's
        ' OnConnect appends.
        Dim before = page.Groups.Count
        Dim c As New connector
        ' The module is registered with Rights before OnConnect runs.
        soldaro.pos.Rights.RegisterModule(c)
        c.OnConnect()
        Dim added = page.Groups.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPageGroup).Skip(before).Select(Function(g) g.Text).ToList()
        ' EquivalentTo ignores order but requires exactly these five group captions, no more and
        ' no fewer.
        Assert.That(added, [Is].EquivalentTo({"Данные", "Оценка", "Автосервис", "Кредиты", "Договора"}))
    End Sub
End Class
