''' <summary>
''' Shows one contract's money movements for a date range as a grid with a running balance.
''' ShowMovings must be called first: it stores the contract, sets the contract slot of the filter,
''' moves the start date two months back, loads once, and only then clears c_loading so later
''' calendar changes trigger reloads. LoadItems builds the WHERE clause from the four-slot c_filter
''' array, seeds the balance from a server-side function at the start date, and adds each movement's
''' sum to it row by row. Create, edit, delete, refresh, search and date changes all end by calling
''' LoadItems again, so the grid is rebuilt from the database each time.
''' </summary>
Public Class frmContractDetails
    ''' <summary>
    ''' Slots are fixed by index: 0 the contract, 1 the date range, 2 a fixed state condition, 3 the
    ''' text search; all four are handed to GetFilter as they stand.
    ''' </summary>
    Private ReadOnly c_filter As String() = {"", "", "pioState = 1", ""}

    Private c_contract As soldaro.shop.Contract
    ''' <summary>
    ''' Starts True so UpdateDateFilter ignores calendar changes made while ShowMovings sets the
    ''' form up.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Sub ShowMovings(ByVal c As soldaro.shop.Contract)

        c_contract = c
        Me.Text = "Бухгалтерский баланс (" & c.ID & ")"
        c_filter(0) = "pioContract = " & c.ID
        ' This assignment raises ValueChanged, but UpdateDateFilter returns early because
        ' c_loading is still True, so LoadItems runs only once, on the next line.
        calBegin.Value = Today.AddMonths(-2)
        Me.LoadItems()
        c_loading = False

    End Sub

    Private Sub LoadItems()

        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        ' Opening balance as of the start date; when it is zero no opening row is added, but the
        ' value still seeds the running total below.
        Dim balance As Double = Program.Session.ExecuteScalar("select dbo.shop_getmoneyiosaldo(" & c_contract.ID & ", '" & calBegin.Value.ToShortDateString & "')", False, Nothing)
        If balance <> 0 Then
            Dim row As Xceed.Grid.DataRow
            row = grdItems.DataRows.AddNew()
            row.Cells("itmBalance").Value = balance
            row.Cells("itmDescription").Value = "Сальдо на начало периода"
            row.EndEdit()
        End If
        ' The end date is padded with 23:59:59 so movements later in the day on the last day are
        ' included.
        c_filter(1) = "pioDate between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        Dim data As soldaro.services.SessionReader
        data = Program.Session.ExecuteReader("select * from shop_ContractDetails " & soldaro.services.mdlSQL.GetFilter(c_filter) & " order by pioDate", False, Nothing)
        Dim ctr_props As ContractType = c_contract.GetDefinition()
        Dim current_printed As Boolean = False
        Do While data.Read
            ' Rows arrive ordered by pioDate, so the first row dated after Now marks where a
            ' single current-balance row is inserted, carrying the total accumulated up to that
            ' point; if no row is in the future, none is added.
            If Not current_printed And data("pioDate") > Now Then
                current_printed = True
                Dim row As Xceed.Grid.DataRow
                row = grdItems.DataRows.AddNew()
                row.Cells("itmBalance").Value = balance
                row.Cells("itmDescription").Value = "Текущий баланс"
            End If
            Dim work_row As Xceed.Grid.DataRow
            work_row = grdItems.DataRows.AddNew
            work_row.Tag = data("pioID")
            work_row.Cells("itmID").Value = CInt(data("pioID"))
            If data("pioManual") = True Then
                work_row.Cells("itmManual").Value = "Да"
            End If

            ' Round-trips through a short date string to drop the time of day.
            work_row.Cells("itmDate").Value = CDate(CDate(data("pioDate")).ToShortDateString)
            work_row.Cells("itmPayDate").Value = CDate(data("pioPayDate"))
            If data("pioState") = 0 Then
                work_row.Cells("itmOfficial").Value = "Нет"
            End If


            If data("pioIsInput") = 0 Then
                work_row.Cells("itmInternal").Value = "Нет"
            End If
            If data("pioState") = 0 Then
                work_row.ForeColor = Color.Gray
            End If
            ' Positive sums fill the incoming column, negative ones the outgoing column as a
            ' positive amount, and zero fills neither; for example, a pioSum of -150 shows 150 in
            ' itmOut.
            If CDbl(data("pioSum")) > 0 Then
                work_row.Cells("itmIn").Value = CDbl(data("pioSum"))
            ElseIf CDbl(data("pioSum")) < 0 Then
                work_row.Cells("itmOut").Value = CDbl(-data("pioSum"))
            End If

            ' Only rows with pioState above zero move the running total: with a balance of 1000, a
            ' -150 row in state 1 gives 850, while the same row in state 0 leaves 1000 and is
            ' drawn gray.
            If data("pioState") > 0 Then
                balance += data("pioSum")
            Else
                work_row.ForeColor = Color.Gray
            End If
            work_row.Cells("itmBalance").Value = balance
            ' Payment type text is filled only for rows flagged as input; a pioType other than 0,
            ' 1 or 2 leaves the cell empty.
            If CBool(data("pioIsInput")) = True Then
                If data("pioType") = 0 Then
                    work_row.Cells("itmType").Value = "Наличный"
                ElseIf data("pioType") = 1 Then
                    work_row.Cells("itmType").Value = "Безналичный"
                ElseIf data("pioType") = 2 Then
                    work_row.Cells("itmType").Value = "Карта"
                End If
            End If
            work_row.Cells("itmDescription").Value = CStr(data("pioDescription"))
            work_row.Cells("itmCreated").Value = CDate(data("pioCreated"))
            work_row.Cells("itmAuthor").Value = CStr(data("mngName"))
            work_row.EndEdit()

        Loop
        data.Close()
        grdItems.EndInit()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click


        Me.Close()

    End Sub

    Private Sub UpdateDateFilter(ByVal sender As Object, ByVal e As System.EventArgs) Handles calEnd.ValueChanged, calBegin.ValueChanged
        If c_loading Then Return
        ' An end date before the start is pulled up to the start; c_loading is raised around the
        ' assignment so the ValueChanged it fires does not reload, and LoadItems runs once below.
        If calEnd.Value < calBegin.Value Then
            c_loading = True
            calEnd.Value = calBegin.Value
            c_loading = False
        End If

        Me.LoadItems()

    End Sub

    Private Sub bntRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntRefresh.Click

        Me.LoadItems()

    End Sub

    Private Sub EditMIO(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, _
        celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, _
        celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick, celldataRowTemplate1Column111.DoubleClick

        ' The right is compared as the string "True"; any other value blocks editing.
        If pos.Rights.GetRight("cont_directio") <> "True" Then
            lordetra.ui.UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If

        ' The row Tag holds the pioID set in LoadItems; the grid reloads only when the dialog's
        ' Edit returns True.
        Dim obj As New soldaro.shop.MoneyIO(CInt(sender.ParentRow.Tag), Nothing)
        Dim frm As New frmContractBalanceCorrect
        If frm.Edit(obj) Then
            Me.LoadItems()
        End If
    End Sub

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        ' ID 0 with today's dates, the current division and IsManual set prefills a new manual
        ' movement for this contract.
        Dim obj As New soldaro.shop.MoneyIO(0, Nothing)
        obj.Contract = c_contract.ID
        obj.Date = Today
        obj.PayDate = Today
        obj.Description = ""
        obj.Devision = DevisionServices.CurrentDevision.ID
        obj.IsManual = True
        Dim frm As New frmContractBalanceCorrect
        If frm.Edit(obj) Then
            Me.LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        Dim row As Xceed.Grid.DataRow
        ' The selected rows' Tags are joined into a comma list such as "12,15" for the IN clause;
        ' an empty selection exits without asking.
        For Each row In grdItems.SelectedRows()
            ids &= If(ids = "", "", ",") & row.Tag
        Next
        If ids = "" Then Exit Sub
        If lordetra.ui.UI.Question("Удалить выбранные записи?", Nothing) Then
            Program.Session.Execute("delete from MoneyIO where pioID in (" & ids & ")", False, Nothing)
            ' On failure the exception is shown and the grid is left as it was.
            If Not Program.Session.LastException Is Nothing Then
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                Exit Sub
            End If
            Me.LoadItems()
        End If

    End Sub

    Private Sub frmContractDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Users without the right cannot create or delete, and EditMIO refuses them as well.
        If pos.Rights.GetRight("cont_directio") <> "True" Then
            btnCreate.Visible = False
            btnDelete.Visible = False
        End If
        Dim t As New soldaro.services.ExceedEx.SelectedSummaryRow(grdItems, "itmIn,itmOut")
    End Sub

    Private Sub btnActFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActFull.Click

        Dim params As New Collection
        With params
            .Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("contract", c_contract.ID))
            .Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("begin", calBegin.Value.ToShortDateString))
            ' The report's end date uses the same 23:59:59 padding as the grid's date filter.
            .Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("end", (calEnd.Value.ToShortDateString & " 23:59:59")))
        End With
        Dim frm As New soldaro.services.Reporting.frmReport
        With frm
            .Receivers.AddRange(c_contract.GetContacts(Nothing))
            ' Report receivers are taken from the contract's contacts and cannot be changed in the
            ' report window.
            .ReceiversFixed = True
            .MdiParent = pos.Program.PrimaryWindow
            .LoadReport(".\reports\repContractMoneyIO.rpt", Program.Session, params)
            .Show()
        End With
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' A blank search clears slot 3; otherwise the condition searches both pioDescription and
        ' pioSum.
        If txtSearch.Text.Trim = "" Then
            c_filter(3) = ""
        Else
            c_filter(3) = soldaro.services.mdlSQL.GetSearchConditionByMultyField(txtSearch.Text.Trim, "pioDescription,pioSum")
        End If
        Me.LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search; setting Handled keeps the key from being processed further by the
        ' text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub GrdItems_CurrentRowChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdItems.CurrentRowChanged
        ' Only reacts when the current cell is a data cell, and passes the row's Tag as the ID.
        If grdItems.CurrentCell IsNot Nothing AndAlso TypeOf grdItems.CurrentCell Is Xceed.Grid.DataCell Then
            Me.CtrlQuickSaleImages1.SetID(CInt(grdItems.CurrentRow.Tag), "", "")
        End If
    End Sub
End Class
