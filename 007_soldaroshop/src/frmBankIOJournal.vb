Imports Xceed.Grid
Imports soldaro.services
''' <summary>
''' Bank income/expense journal form. Its search box, date pickers, organisation and account lists,
''' type list and grid filter row each write one slot of c_filter. LoadItems joins the slots into
''' one WHERE clause and refills the grid with a running balance.
''' </summary>
Public Class frmBankIOJournal
    ''' <summary>
    ''' Stays True while the form loads or while code changes controls itself, so their change
    ''' handlers skip LoadItems and the grid reloads once at the end.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Filter slots, each passed to GetFilter: 0 search text, 1 date range, 2 organisation or
    ''' account, 3 document type, 4 grid filter row.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", ""}
    ''' <summary>
    ''' Opening balance carried into the running balance: the sum of accepted amounts dated before
    ''' the begin date, or 0 when no begin date is set.
    ''' </summary>
    Private c_saldobegin As Double = 0

    Private Sub BuildConvertTo()
        ' Types are sorted by name, and each menu item's Tag keeps its type object so the click
        ' handler can read the type ID.
        For Each fti As FinanceDocumentType In From ftt In FinanceDocumentsModule.FinanceDocumentsTypes.Cast(Of Object)() Select fdt = CType(ftt, FinanceDocumentType) Order By fdt.Name
            btnConvertTo.DropDownItems.Add(fti.Name).Tag = fti
        Next
    End Sub
    Private Sub SetFilter()
        ' Index 0 of cmbOrgs is a plain string, so this TypeOf check fails for it and the clause
        ' falls through to all loaded organisations.
        If TypeOf cmbOrgs.SelectedItem Is Organisation Then
            c_filter(2) = "rsOrg = " & cmbOrgs.SelectedItem.ID
            ' When one account is chosen, its condition replaces the organisation condition,
            ' because the account already belongs to that organisation.
            If TypeOf cmbRS.SelectedItem Is OrganisationRS Then
                c_filter(2) = "rsID = " & cmbRS.SelectedItem.ID
            End If
        Else
            c_filter(2) = String.Format("rsOrg in ({0})", all_org_ids)
        End If

        Dim whereDate As String = ""
        ' Date mode picks the column used for both the range and the sort order: 0 created, 1
        ' document date, 2 accepted, 3 bank date (the default set on load).
        If cmbDateMode.SelectedIndex = 0 Then
            whereDate = "[bioCreated]"
        ElseIf cmbDateMode.SelectedIndex = 1 Then
            whereDate = "[bioDate]"
        ElseIf cmbDateMode.SelectedIndex = 2 Then
            whereDate = "[bioAccepted]"
        ElseIf cmbDateMode.SelectedIndex = 3 Then
            whereDate = "[bioBankDate]"
        End If

        If calBegin.Checked Then


            rolSaldo.Visible = True
            ' Sums only accepted rows dated strictly before the begin date, within the same
            ' organisation or account clause; the date goes in as the current culture's short date
            ' text.
            Dim query As String = "select sum([bioSumm]) from [dbo].[BankIO] inner join [dbo].[OrganisationRS] on [bioRS] = rsID WHERE bioAccepted is not null and " & whereDate & " < '" & calBegin.Value.ToShortDateString() & "'" & If(c_filter(2) <> "", " AND " & c_filter(2), "")
            Dim o As Object = Program.Session.ExecuteScalar(query)
            ' SUM over no rows gives DBNull, which becomes an opening balance of 0.
            If Not IsDBNull(o) Then
                c_saldobegin = CDbl(o)
                cellSaldo.Value = CDbl(o)
            Else
                c_saldobegin = 0
                cellSaldo.Value = 0.0
            End If
        Else
            rolSaldo.Visible = False
            c_saldobegin = 0

        End If
        If calBegin.Checked And calEnd.Checked Then
            ' The end date gets 23:59:59 so rows from anywhere in the last day match, e.g. end
            ' 31.03 gives "<= '31.03.… 23:59:59'" rather than midnight.
            c_filter(1) = whereDate & " between '" & calBegin.Value.ToShortDateString() & "' and '" & calEnd.Value.ToShortDateString() & " 23:59:59'"
        ElseIf calBegin.Checked Then
            c_filter(1) = whereDate & " >= '" & calBegin.Value.ToShortDateString() & "'"
        ElseIf calEnd.Checked Then
            c_filter(1) = whereDate & " <= '" & calEnd.Value.ToShortDateString() & " 23:59:59'"
        Else
            c_filter(1) = ""
        End If


    End Sub

    Private Sub LoadItems()
        ' SetFilter runs first so slots 1 and 2 and the opening balance match the current controls
        ' before the query is built.
        SetFilter()
        Dim whereDate As String = ""
        If cmbDateMode.SelectedIndex = 0 Then
            whereDate = "[bioCreated]"
        ElseIf cmbDateMode.SelectedIndex = 1 Then
            whereDate = "[bioDate]"
        ElseIf cmbDateMode.SelectedIndex = 2 Then
            whereDate = "[bioAccepted]"
        ElseIf cmbDateMode.SelectedIndex = 3 Then
            whereDate = "[bioBankDate]"
        End If

        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from bankio_Journal WITH (NOLOCK) " & GetFilter(c_filter) & " order by " & whereDate)
        ' Example: opening 1000, then +500 accepted, -200 not accepted, -300 accepted gives
        ' balances 1500, blank, 1200, and a total of 1200.
        Dim balance As Double = c_saldobegin
        ' BeginInit/EndInit wrap the refill so the grid does not redraw for every added row.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While reader.Read()
            Dim dr As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew()
            dr.Tag = CInt(reader("bioID"))
            Dim fti As FinanceDocumentType = CType(FinanceDocumentsModule.FinanceDocumentsTypes(CStr(reader("bioType"))), FinanceDocumentType)
            dr.Cells("itmID").Value = CInt(reader("bioID"))
            dr.Cells("itmDate").Value = CDate(reader("bioDate"))
            dr.Cells("itmAccept").Value = CDate(reader("bioBankDate"))
            dr.Cells("itmType").Value = fti.Name
            dr.Cells("itmOrg").Value = CStr(reader("orgName"))
            dr.Cells("itmInNumber").Value = CStr(reader("bioNumber"))
            dr.Cells("itmCreated").Value = CDate(reader("bioCreated"))
            dr.Cells("itmAuthor").Value = CStr(reader("mngName"))
            ' Positive sums fill the income column and negative ones fill the outgoing column as a
            ' positive number; a zero sum fills neither.
            If reader("bioSumm") > 0 Then
                dr.Cells("itmSumm").Value = CDbl(reader("bioSumm"))
            ElseIf reader("bioSumm") < 0 Then
                dr.Cells("itmOut").Value = CDbl(-reader("bioSumm"))
            End If
            dr.Cells("itmDescription").Value = CStr(reader("bioDescription"))
            ' Only accepted rows move the running balance and show it; unaccepted rows are greyed
            ' and leave the balance unchanged.
            If Not IsDBNull(reader("bioAccepted")) Then
                dr.Cells("itmAccepted").Value = CDate(reader("bioAccepted"))
                balance += reader("bioSumm")
                dr.Cells("itmBalance").Value = balance
            Else
                dr.ForeColor = Color.DimGray
            End If
            ' Orange-red marks a mismatch: there is a contract but the type needs none, or the
            ' type needs a contract and there is none.
            If Not IsDBNull(reader("contTitle")) Then
                If Not fti.NeedContract Then
                    dr.ForeColor = Color.OrangeRed
                End If
                dr.Cells("itmContract").Value = CInt(reader("contID"))
                dr.Cells("itmClient").Value = CStr(reader("clName"))
                ' Flags the contract cell when the contract's organisation differs from the
                ' organisation owning the document's account.
                If reader("rsOrg") <> reader("contOrg") Then
                    dr.Cells("itmContract").ErrorDescription = "Данный договор заключен с " & reader("contOrgName") & ", а документ от " & reader("orgName")
                End If
            Else
                If fti.NeedContract Then
                    dr.ForeColor = Color.OrangeRed
                End If
            End If

            dr.EndEdit()
        End While
        ' With no accepted rows the total equals the opening balance.
        cellTotalBalance.Value = balance
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Comma-separated IDs of every loaded organisation, e.g. "3, 7", used by SetFilter when no
    ''' single organisation is chosen.
    ''' </summary>
    Private all_org_ids = ""
    Private Sub LoadOrgs()
        cmbOrgs.Items.Add("Все организации")
        For Each org As Organisation In Organisation.GetOrgs(True)
            cmbOrgs.Items.Add(org)
            all_org_ids &= If(all_org_ids = "", org.ID, ", " & org.ID)
        Next
        cmbOrgs.SelectedIndex = 0
    End Sub

    Private Sub LoadTypes()
        For Each fti As FinanceDocumentType In From ftt As Object In FinanceDocumentsModule.FinanceDocumentsTypes.Cast(Of Object)() Select fdt = CType(ftt, FinanceDocumentType) Order By fdt.Name
            cmbTypes.Items.Add(fti)
        Next
        cmbTypes.SelectedIndex = 0
    End Sub

    Private WithEvents c_filterrow As soldaro.exceed.FilterRow
    ''' <summary>
    ''' Runs while c_loading is still True, so each SelectedIndex or Value set here does not reload;
    ''' the one LoadItems near the end does.
    ''' </summary>
    Private Sub frmBankIOJoarnal_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Delete is enabled only when the right's text equals "True".
        btnDelete.Enabled = soldaro.pos.Rights.GetRight("finance_del") = True.ToString
        BuildConvertTo()
        cmbDateMode.SelectedIndex = 3
        LoadOrgs()
        cmbRS.SelectedIndex = 0
        LoadTypes()
        ExceedEx.SelectedSummaryRow.AddRow(Me.grdItems, "itmSumm,itmOut")
        calBegin.Value = Dates.GetMonthBegin(Today)
        c_filterrow = New soldaro.exceed.FilterRow(Me.grdItems)
        With c_filterrow
            .AddDirectInteger("itmContract", "contID")
            .AddDirectInteger("itmID", "bioID")
            .AddRangeDate("itmDate", "bioDate")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmInNumber", "bioNumber")
            With .AddRangeDouble("itmSumm", "bioSumm")
                .Min = 0.01
                .Max = 10000000000.0
            End With
            ' Outgoing amounts are stored negative, so this range uses the negated column and the
            ' user filters them as positive numbers.
            With .AddRangeDouble("itmOut", "-bioSumm")
                .Min = 0.01
                .Max = 10000000000.0
            End With
            .AddTextField("itmDescription", "bioDescription")
        End With
        LoadItems()
        c_loading = False
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub EditRecord(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' Opens the record by the ID in the clicked cell's row and reloads only when OpenMe
        ' returns True.
        Dim bio As New BankIO(CInt(sender.ParentRow.Cells("itmID").Value))
        If bio.OpenMe Then LoadItems()

    End Sub

    Private Sub cmbDateMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDateMode.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub BuildRS()
        Dim org As Organisation = cmbOrgs.SelectedItem
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[OrganisationRS] where [rsOrg] = " & org.ID)
        With cmbRS
            ' c_loading keeps cmbRS's change handler from reloading while the list is rebuilt; the
            ' caller reloads once afterwards.
            c_loading = True
            .Items.Clear()
            .Items.Add("Все расчетные счета")
            .SelectedIndex = 0
            .Enabled = True
            c_loading = False
        End With
        Do While reader.Read()
            cmbRS.Items.Add(New OrganisationRS(reader))
        Loop
        reader.Close()
    End Sub

    Private Sub cmbOrgs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrgs.SelectedIndexChanged
        If c_loading Then Exit Sub
        ' With a single organisation chosen, the organisation column is hidden since every row
        ' shares it; with all organisations, account selection is disabled.
        If TypeOf cmbOrgs.SelectedItem Is Organisation Then
            BuildRS()
            itmOrg.Visible = False
        Else
            itmOrg.Visible = True
            With cmbRS
                c_loading = True
                .Items.Clear()
                .Items.Add("Все расчетные счета")
                .SelectedIndex = 0
                .Enabled = False
                c_loading = False
            End With
        End If

        LoadItems()
    End Sub

    Private Sub cmbRS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRS.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub lnkLastMonth_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLastMonth.LinkClicked
        ' Without c_loading, the two ValueChanged events here would each trigger a reload; it is
        ' cleared before the single explicit reload.
        c_loading = True
        ' Covers the whole previous calendar month, from its first day to its last.
        calBegin.Value = Dates.GetMonthBegin(Today.AddMonths(-1))
        calEnd.Value = Dates.GetMonthEnd(Today.AddMonths(-1))
        calBegin.Checked = True
        calEnd.Checked = True
        c_loading = False
        LoadItems()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        c_loading = True
        calBegin.Value = Today.AddDays(-1)
        calEnd.Value = Today.AddDays(-1)
        calBegin.Checked = True
        calEnd.Checked = True
        c_loading = False
        LoadItems()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        c_loading = True
        calBegin.Value = Today
        calEnd.Value = Today
        calBegin.Checked = True
        calEnd.Checked = True
        c_loading = False
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Builds a comma list of the selected rows' IDs, e.g. "12,15,20".
            ids &= If(ids = "", "", ",") & row.Cells("itmID").Value
        Next
        If ids <> "" Then
            ' The loop runs once: Yes leaves the loop and goes on to delete, No leaves the method.
            Do While True
                If taa.ui.UI.Question("Вы действительно хотите удалить выбранные записи?") Then
                    Exit Do
                Else
                    Exit Sub
                End If
            Loop
            ' Only rows not yet accepted are deleted; selected accepted rows are left in place
            ' with no message.
            Program.Session.Execute("delete from [dbo].[BankIO] where [bioID] in (" & ids & ") and [bioAccepted] is null")
            ' Success is judged by the session's LastException rather than by a caught exception.
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error("Не удалось удалить записи: " & Program.Session.LastException.Message)
            End If
        End If
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text <> "" Then
            ' A non-empty search matches the text across the listed columns; an empty box clears
            ' slot 0.
            c_filter(0) = GetSearchConditionByMultyField(txtSearch.Text, "bioDescription,bioNumber,clName,clINN,bioCBNative,[bioSumm],bioID")
        Else
            c_filter(0) = ""
        End If
        LoadItems()
    End Sub
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled stops the key from reaching the text box.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnConvertTo_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnConvertTo.DropDownItemClicked
        Dim ids As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' Row Tag holds the same bioID as the itmID cell, set in LoadItems.
            ids &= If(ids = "", "", ",") & row.Tag
        Next
        If ids = "" Then Exit Sub
        If Not taa.ui.UI.Question("Вы действительно хотите сменить тип записи?") Then Exit Sub
        Dim fti As FinanceDocumentType = CType(e.ClickedItem.Tag, FinanceDocumentType)
        ' As with delete, only unaccepted rows get the new type.
        Program.Session.Execute("update [dbo].[BankIO] set [bioType] = " & fti.ID & " where [bioID] in (" & ids & ") and [bioAccepted] is null")
        If Program.Session.LastException Is Nothing Then
            LoadItems()
        Else
            taa.ui.UI.Error("Не удалось сменить тип записей: " & Program.Session.LastException.Message)
        End If
    End Sub

    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column18.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim p As Point = System.Windows.Forms.Cursor.Position
            ' Subtracting the mouse offset inside the cell gives the cell's top-left on screen;
            ' adding the row height puts the menu just below the row.
            p.X -= e.X
            p.Y -= e.Y - sender.ParentRow.Height
            With ctxItems
                ' The menu's Tag holds the clicked cell so its commands can find the row.
                .Tag = sender
                .Show(p)
            End With
        End If
    End Sub

    Private Sub cmbTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTypes.SelectedIndexChanged
        If c_loading Then Exit Sub
        ' The first type is selected during load while c_loading is set, so slot 3 stays empty
        ' until the user changes the selection.
        If TypeOf cmbTypes.SelectedItem Is FinanceDocumentType Then
            c_filter(3) = "bioType = " & cmbTypes.SelectedItem.ID
        Else
            c_filter(3) = ""
        End If
        LoadItems()
    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        ' The slot is saved before the c_loading check, so filter changes made during load still
        ' reach the first LoadItems.
        c_filter(4) = c_filterrow.GetCurrentFilter
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnPrintReestr_Click(sender As Object, e As EventArgs) Handles btnPrintReestr.Click
        ' Refreshes the date and organisation slots so the report gets the same WHERE clause the
        ' grid would use.
        SetFilter()
        Dim rptf As New soldaro.services.Reporting.frmReport
        Dim rptp As New Collection
        rptp.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("filter", GetFilter(c_filter)))
        With rptf
            .LoadReport(".\reports\repFinanceBankIO.rpt", Program.Session, rptp)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
End Class
