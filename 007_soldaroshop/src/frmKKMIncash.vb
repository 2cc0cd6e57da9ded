' Lists cash collection records in a grid, filtered by checkboxes, access rights and a per-column
' filter row, and opens, voids and prints them. The three slots of c_filter are the shared state:
' SetFilter fills slots 0 and 1 from the checkboxes, the filter row fills slot 2, and LoadItems
' turns all of them into the WHERE clause of its query. Each grid row's Tag holds incID, which the
' open, void, print and detail-grid handlers read back. The c_loading flag blocks reloads while
' the load handler sets up controls, and is cleared only after the first load.
Imports Xceed.Grid
Imports soldaro.services
Imports soldaro.services.Reporting
Imports soldaro.pos
Imports lordetra.ui
Public Class frmKKMIncash

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stays True until the form's first load ends, so the checkbox and filter-row events fired
    ''' during setup do not start extra queries.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Slot 0 holds the unchecked-only condition, slot 1 the own-records condition and slot 2 the
    ''' filter-row expression; an empty string marks an unused slot.
    ''' </summary>
    Dim c_filter() As String = {"", "", ""}
    Private Sub SetFilter()

        If chkUnChecked.Checked Then c_filter(0) = "[incApplyed] is null" Else c_filter(0) = ""
        ' Quotes in the login are doubled so it stays one SQL literal; a login a'b becomes 'a''b'.
        If chkOnlyMy.Checked Then c_filter(1) = "incAuthor = '" & Replace(Program.Session.CurrentLogin.Login, "'", "''") & "'" Else c_filter(1) = ""

    End Sub
    ''' <summary>
    ''' Rebuilds every grid row from the database, so any change to the filter or the data needs a
    ''' call here.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim c_reader As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[cash_Incassations] " & mdlSQL.GetFilter(c_filter) & " order by [incID]", False, Nothing)
        grdItems.DataRows.Clear()
        Dim c_outRow As DataRow
        Try
        While c_reader.Read
            c_outRow = grdItems.DataRows.AddNew
            c_outRow.Tag = c_reader("incID")
            c_outRow.Cells("itmID").Value = CInt(c_reader("incID"))
            c_outRow.Cells("itmDate").Value = CDate(c_reader("incCreateDate"))
            c_outRow.Cells("itmAuthor").Value = CStr(c_reader("mngName"))
            c_outRow.Cells("itmSumm").Value = CDbl(c_reader("incSumm"))
            If Not IsDBNull(c_reader("incRealSumm")) Then
                ' The real sum is shown only when it differs from the recorded sum, so a blank
                ' cell means they match or no real sum was recorded.
                If c_reader("incRealSumm") <> c_reader("incSumm") Then
                    c_outRow.Cells("itmRealAccepted").Value = CDbl(c_reader("incRealSumm"))
                End If
            End If
            If Not IsDBNull(c_reader("incApplyed")) Then
                c_outRow.Cells("itmAcceptor").Value = CStr(c_reader("mngApplyer"))
                c_outRow.Cells("itmAcceptDate").Value = CDate(c_reader("incApplyed"))
                With c_outRow.Cells("itmAccepted")
                    ' A missing accepted sum counts as 0, so with a sum of 500 and no accepted
                    ' sum, 0 differs from 500 and the cell turns orange-red.
                    .Value = CDbl(DatabaseServices.IsNull(c_reader("incApplySumm"), 0))
                    If .Value <> c_reader("incSumm") Then
                        .BackColor = Color.OrangeRed
                        .ForeColor = Color.White
                    End If
                End With

            End If
            ' The town, warehouse and department cells are filled only when a town title is
            ' present.
            If Not IsDBNull(c_reader("townTitle")) Then
                c_outRow.Cells("itmTown").Value = CStr(c_reader("townTitle"))
                c_outRow.Cells("itmWh").Value = CStr(c_reader("whName"))
                c_outRow.Cells("itmDev").Value = CStr(c_reader("otdName"))

            End If
            c_outRow.Cells("itmSafe").Value = CStr(c_reader("incSafeID"))
            c_outRow.EndEdit()
        End While
        Finally
            ' The reader is closed even when a cast fails on a row partway through.
            c_reader.Close()
        End Try
    End Sub
    Private Sub btnFresresh_Click(sender As Object, e As EventArgs) Handles btnFresresh.Click
        LoadItems()
    End Sub

    Private WithEvents c_filterrow As soldaro.exceed.FilterRow

    Private Sub frmKKMIncash_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' These rights lock the checkboxes in the checked state. Setting Checked here fires
        ' CheckedChanged, which c_loading still ignores.
        If soldaro.pos.Rights.GetRight("kkm_incass_onlymy") = "True" Then
            chkOnlyMy.Enabled = False
            chkOnlyMy.Checked = True
        End If

        If soldaro.pos.Rights.GetRight("kkm_incass_onlyunch") = "True" Then
            chkUnChecked.Enabled = False
            chkUnChecked.Checked = True
        End If
        btnReturn.Enabled = soldaro.pos.Rights.GetRight("kkm_incass_del") = "True"
        c_filterrow = New soldaro.exceed.FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            .AddDirectInteger("itmID", "incID")
            ' The date filter starts with a lower bound seven days before today, so the first load
            ' shows only the last week.
            With .AddRangeDate("itmDate", "[incCreateDate]")
                .HaveMin = True
                .ValueMin = Today.AddDays(-7)
            End With
            With .AddRangeDouble("itmSumm", "[incSumm]")
                .Min = 0
                .Max = 100000000
            End With
            .AddTextField("itmAcceptor", "mngApplyer")
            .AddTextField("itmAuthor", "mngName")
            .AddTextField("itmTown", "townTitle")
            .AddTextField("itmWh", "whName")
            .AddTextField("itmDev", "otdName")
            .AddTextField("itmSafe", "incSafeID")
            .BatchEnd(True)
        End With
        ' The filter row's starting expression is read once here because its update handler skips
        ' work while c_loading is True.
        c_filter(2) = c_filterrow.GetCurrentFilter

        LoadItems()
        c_loading = False
    End Sub

    Private Sub OpenInc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        ' The clicked cell's parent row Tag supplies the record ID. The list reloads only when the
        ' edit form returns True.
        Dim c_inc As New CashIncassation(CInt(sender.ParentRow.Tag), Nothing)
        Dim c_frm As New frmIncassationAccept
        If c_frm.Edit(c_inc) Then LoadItems()

    End Sub

    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        Dim c_incs As String = ""
        ' The Tags of the selected rows are joined into a comma-separated ID list for the IN
        ' clause. With no selection, nothing is asked or deleted.
        For Each c_row As Xceed.Grid.DataRow In grdItems.SelectedRows
            c_incs = c_incs & If(c_incs = "", "", ", ") & c_row.Tag
        Next
        If c_incs = "" Then Exit Sub
        If UI.Question("Вы действительно хотите ануллировать выбранные инкассации? После аннулирования, будут сняты все отметки о принятии.", Nothing) Then
            Program.Session.Execute("delete from [dbo].[CashIncassation] where [incID] in (" & c_incs & ")", False, Nothing)
            ' The list reloads only when the session reports no exception from the delete.
            If Program.Session.LastException Is Nothing Then LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Both checkboxes share this handler, and each change triggers a full reload.
    ''' </summary>
    Private Sub chkUnChecked_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnChecked.CheckedChanged, chkOnlyMy.CheckedChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Only the first selected row's ID is passed to the report as the cashid parameter.
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim c_frm As New frmReport
        Dim c_params As New Collection
        c_params.Add(New frmReport.ReportSettings.ReportParams("cashid", grdItems.SelectedRows(0).Tag))
        With c_frm
            .LoadReport(".\reports\rptCashIncassation.rpt", Program.Session, c_params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub detailGridTemplate1_CollapsedChanged(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim c_group As DetailGrid = sender
        ' Detail rows load lazily on expand. The query runs only when the detail grid is open and
        ' empty, so a record with no outputs queries again on each expand.
        If c_group.Collapsed Then Exit Sub
        If c_group.DataRows.Count > 0 Then Exit Sub
        ' The inner joins drop outputs that have no matching type or author row. The outer join
        ' keeps outputs with no contract, and their contract cells stay blank.
        Dim c_reader As SessionReader = Program.Session.ExecuteReader("select * from CashOutputs 
inner join CashOutputsType on outtID = outType 
inner join Managers on mngUID = outAuthor 
left outer join Contract on contID = outContract 
where outIncassation = " & c_group.ParentDataRow.Tag, False, Nothing)
        Dim c_row As DataRow
        Try
        While c_reader.Read
            c_row = c_group.DataRows.AddNew
            c_row.Cells("outID").Value = CInt(c_reader("outID"))
            c_row.Cells("outDate").Value = CDate(c_reader("outCreated"))
            If Not IsDBNull(c_reader("contID")) Then
                c_row.Cells("outCount").Value = CInt(c_reader("contID"))
                c_row.Cells("outContTitle").Value = CStr(c_reader("contTitle"))
            End If

            c_row.Cells("outType").Value = CStr(c_reader("outtTitle"))
            c_row.Cells("outSumm").Value = CDbl(c_reader("outSumm"))
            c_row.Cells("outComment").Value = CStr(c_reader("outComment"))
            c_row.Cells("outAuthor").Value = CStr(c_reader("mngName"))
            c_row.EndEdit()
        End While
        Finally
            c_reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Called when the user edits the filter row. Slot 2 is refreshed first so the reload uses the
    ''' new expression.
    ''' </summary>
    Private Sub c_filterrow_FilterUpdated(sender As exceed.FilterRow) Handles c_filterrow.FilterUpdated
        If c_loading Then Exit Sub
        c_filter(2) = c_filterrow.GetCurrentFilter
        LoadItems()
    End Sub
End Class
