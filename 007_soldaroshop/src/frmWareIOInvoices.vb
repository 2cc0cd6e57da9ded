' A Windows Forms journal of warehouse receipt documents, which can also serve as a picker dialog
' for one document. Filter fragments gathered in the c_filter slots are joined by mdlSQL.GetFilter
' and appended to a select on the shop_wioInvoices view. LoadItems then fills the grid, marking
' rows where invoice and document sums differ or where a check or invoice is overdue. The
' c_loading flag keeps change handlers from reloading until the Load handler has done the first
' load. SelectInvoice and SetCondition must be called before the form is shown.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.Reporting
Imports soldaro.exceed
Imports soldaro.tasks
Imports lordetra.ui



Public Class frmWareIOInvoices
    ''' <summary>
    ''' Stays True until the Load handler finishes, so the control changes made during setup do not
    ''' each trigger a query; lnkPrevMonth raises it again briefly for the same reason.
    ''' </summary>
    Dim c_loading As Boolean = True


    ''' <summary>
    ''' Slots used here: 0 visible types, 2 warehouse, 3 external condition, 4 search, 5 document
    ''' type, 6 cleared, 8 status radio, 9 sum difference.
    ''' </summary>
    Dim c_filter() As String = {"", "", "", "", "", "", "", "", "", ""}
    Dim c_seletionmode As Boolean = False
    Dim c_selected As WareDocument
    ''' <summary>
    ''' A type list inserted into the SQL of the check-related status filters.
    ''' </summary>
    Dim checkable As String = WareIODocument.GetCheckableTypes

    ''' <summary>
    ''' When this condition is set, SetFilter disables every status radio and ignores the status
    ''' slot, so the external condition is the only restriction beyond the rest.
    ''' </summary>
    Public Sub SetCondition(ByVal c As String)
        c_filter(3) = c
    End Sub

    ''' <summary>
    ''' rbtNoDocs is checked before ShowDialog while c_loading is still True, so no reload happens
    ''' here and the first load still comes from the Load handler; the result is whatever
    ''' OpenDocument stored in c_selected.
    ''' </summary>
    Public Function SelectInvoice() As WareDocument
        rbtNoDocs.Checked = True
        Me.StartPosition = FormStartPosition.CenterScreen
        c_seletionmode = True
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DrawJournalRow(ByVal r As Xceed.Grid.DataRow, ByVal reader As SessionReader)
        With r
            .Cells("itmType").Value = CStr(reader.Item("wdcTypeName"))
            .Cells("itmID").Value = CInt(reader.Item("wdcID"))
            .Cells("itmDate").Value = CDate(reader.Item("wdcDate"))
            .Cells("itmCreated").Value = CDate(reader("wdcCreated"))
            .Cells("itmInNum").Value = CStr(reader("wdcNumber"))
            .Cells("itmVendor").Value = CStr(reader("clName"))
            .Cells("itmContract").Value = CInt(reader("contID"))
            .Cells("itmContType").Value = CStr(reader("contTypeName"))
            ' A zero sum leaves the cell empty instead of showing 0.
            If reader("wdcSumm") <> 0 Then .Cells("itmSumm").Value = CDbl(reader("wdcSumm"))
            .Cells("itmAuthor").Value = CStr(reader("wdcAuthorName"))
            .Cells("itmComment").Value = CStr(reader("wdcComment"))
            If IsDBNull(reader("wdcCompleted")) = False Then
                .Cells("itmCompleted").Value = CDate(reader("wdcCompleted"))
            Else
                ' A document with no completion date gets the whole row tinted instead of a date.
                .BackColor = Drawing.Color.Khaki
            End If
            ' This runs after LoadItems has set the invoice and check cells on the same row.
            .EndEdit()
        End With
    End Sub

    Private Sub SetFilter()
        ' Rebuilt on every call, so changes to the visible types show on the next refresh.
        c_filter(0) = "wdcType in (" + WareIODocument.GetVisibleTypes + ")"


        c_filter(6) = ""
        If c_filter(3) <> "" Then
            rbtAll.Enabled = False
            rbtNotCompleted.Enabled = False
            rbtNoCheck.Enabled = False
            rbtNoPacket.Enabled = False
            rbtNoDocs.Enabled = False
            rbtCompleted.Enabled = False
            c_filter(8) = ""
        Else
            If rbtAll.Checked Then
                c_filter(8) = ""
            ElseIf rbtNotCompleted.Checked Then
                c_filter(8) = "wdcCompleted is null"
            ElseIf rbtNoCheck.Checked Then
                c_filter(8) = "(wdcCompleted is not null and wdcID not in (select [wchSource] from [dbo].[WareCheck] where [wchReady] is not null) and wdcID in (select [wchSource] from [dbo].[WareCheck])) and wdcType in (" + checkable + ")"
            ElseIf rbtNoPacket.Checked Then
                c_filter(8) = "(wdcCompleted is not null and wdcID not in (select [wchSource] from [dbo].[WareCheck])) and wdcType in (" + checkable + ")"
            ElseIf rbtNoDocs.Checked Then
                c_filter(8) = "(indNumber is null and [wdcCompleted] is not null and wdcType not in (13))"
            ElseIf rbtCompleted.Checked Then
                ' The end date gets 23:59:59 so documents completed during the last day are
                ' included; the dates are written in the current culture's short format.
                c_filter(8) = String.Format("[wdcCompleted] is not null and [wdcCompleted] between '{0}' and '{1} 23:59:59'", calBegin.Value.ToShortDateString, calEnd.Value.ToShortDateString)
            End If
        End If

        ' A tolerance of 1 means, for example, a 0.50 difference is still marked in the grid but
        ' not picked by this filter.
        If chkDifferents.Checked Then c_filter(9) = "abs(indSumm - wdcSumm) > 1" Else c_filter(9) = ""
    End Sub

    Private Sub LoadItems()


        SetFilter()
        ' Newest document IDs come first; BeginInit/EndInit keep the grid from redrawing for each
        ' added row.
        Dim reader As sessionreader = Session.ExecuteReader("select * from shop_wioInvoices " & " " & mdlSQL.GetFilter(c_filter) & " order by wdcID desc ", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While reader.Read
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            With r
                ' The row Tag holds the document ID that OpenDocument and btnDelete_Click read
                ' back.
                .Tag = reader("wdcID")
                If IsDBNull(reader("indNumber")) = False Then
                    .Cells("itmSF").Value = CStr(reader("indNumber"))
                    With .Cells("itmSFSumm")
                        .Value = CDbl(reader("indSumm"))
                        ' Both sums are rounded to cents first: 100.004 and 100.001 match, while
                        ' 100.005 rounds away from zero to 100.01 and is flagged.
                        If Math.Round(.Value, 2, MidpointRounding.AwayFromZero) <> Math.Round(reader("wdcSumm"), 2, MidpointRounding.AwayFromZero) Then
                            .ErrorDescription = "Сумма не совпадает с приходным документом"
                            ' The difference is document minus invoice, e.g. 120.50 - 118.00 gives
                            ' 2.50.
                            .ParentRow.Cells("itmSFSummDiff").Value = CDbl(reader("wdcSumm") - .Value)
                        End If
                    End With
                Else
                    ' Counts whole calendar days, so a receipt dated 15 days ago is flagged and
                    ' one 14 days ago is not.
                    If DateDiff(DateInterval.Day, reader("wdcDate"), Today) > 14 Then
                        .Cells("itmSF").ErrorDescription = "Отсутствует счет-фактура более 14 дней после прихода."
                    End If
                End If
                If IsDBNull(reader("otdName")) = False Then .Cells("itmDevision").Value = CStr(reader("otdName"))
                If IsDBNull(reader("whName")) = False Then .Cells("itmWH").Value = CStr(reader("whName"))
                'Check
                If IsDBNull(reader("wchID")) = False Then
                    With .Cells("itmCheck")
                        .Value = CStr(reader("wchID") & " от " & CDate(reader("wchDate")).ToShortDateString)
                        ' The check ID kept in the cell Tag is what the check-cell double-click
                        ' opens.
                        .Tag = reader("wchID")
                    End With
                    If IsDBNull(reader("wchClosed")) = False Then
                        .Cells("itmChecComplete").Value = CDate(reader("wchClosed"))
                        ' A check that is closed while its document is still open has both cells
                        ' highlighted.
                        If IsDBNull(reader("wdcCompleted")) Then
                            .Cells("itmCompleted").BackColor = Drawing.Color.GreenYellow
                            .Cells("itmChecComplete").BackColor = Drawing.Color.GreenYellow
                        End If
                    Else
                        ' Flags checks still open more than two days after they started.
                        If DateDiff(DateInterval.Day, reader("wchDate"), Now) > 2 Then
                            .Cells("itmChecComplete").ErrorDescription = "Проверка идет более 2х суток"
                        End If
                    End If

                End If
            End With
            DrawJournalRow(r, reader)
        End While
        reader.Close()
        grdItems.EndInit()


    End Sub

    Private Sub LoadTypes()
        ' The program's type collection is non-generic, so it is cast to IEnumerable for the LINQ
        ' sort by name.
        For Each dti As WareIODocument In (From dti1 As WareIODocument In CType(Program.WareIODocumentTypes, System.Collections.IEnumerable) Order By dti1.Name)
            cmbType.Items.Add(dti)
        Next

        ' c_loading is still True here, so the selection change does not reload; at least one type
        ' must exist or setting index 0 throws.
        cmbType.SelectedIndex = 0


    End Sub

    Private Sub frmWareIOInvoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rights come back as strings and only the literal "True" grants them.
        If Rights.GetRight("wh_invoice_simple") = "True" Then
            itmContract.Visible = False
            itmContType.Visible = False
            itmVendor.Visible = False
            itmSumm.Visible = False
            rbtAll.Enabled = False
            rbtCompleted.Enabled = False
            rbtNoDocs.Enabled = False
        End If
        If Rights.GetRight("wh_invoice_onlynodocs") = "True" Then
            rbtNoDocs.Checked = True
        End If
        If Rights.GetRight("wh_invoice_level") = "True" Then
            ' Limits the journal to the current division's warehouse.
            c_filter(2) = "wdcWarehouse = " & DevisionServices.CurrentDevision.Warehouse
        End If
        ' Adds a summary row totalling the two invoice-sum columns and the document sum.
        ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSFSumm,itmSFSummDiff,itmSumm")
        btnDelete.Enabled = Rights.GetRight("wh_invoice_delete") = "True"
        LoadTypes()

        LoadItems()
        c_loading = False

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub OpenDocument(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' sender is late-bound; its ParentRow Tag carries the document ID set in LoadItems.
        Dim wdc As New WareDocument(CInt(sender.ParentRow.Tag), Nothing)

        ' In picker mode the double-click returns the document through SelectInvoice instead of
        ' opening it.
        If c_seletionmode Then
            c_selected = wdc
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            wdc.OpenMe()
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim id As String = ""
        ' Joins the selected rows' IDs into an SQL list such as "15, 17".
        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            id = id & If(id = "", "", ", ") & r.Tag
        Next
        If id <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then
                Session.Execute("delete from [dbo].[WareDocuments] where [wdcID] in (" & id & ")", False, Nothing)
                ' Failure is read from Session.LastException after the call, and the grid reloads
                ' only when the delete succeeded.
                If Session.LastException Is Nothing = False Then
                    UI.Error("При удалении возникла ошибка: " & Session.LastException.Message, Nothing)
                Else
                    LoadItems()
                End If
            Else
                Return
            End If
        End If
    End Sub

    Private Sub celldataRowTemplate1Column113_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column113.DoubleClick
        ' Rows without a check have no Tag on this cell, so the double-click does nothing.
        If sender.Tag Is Nothing Then Return
        Dim chk As New WareCheck(sender.Tag, Nothing)
        chk.Open()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click

        If txtSearch.Text <> "" Then
            ' One search text is matched across the ID, number, client name, INN and contract
            ' number columns.
            c_filter(4) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "wdcID,[wdcNumber],[clName],[clINN],[contInNumber]")
        Else
            c_filter(4) = ""
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter is consumed so it does not beep and runs the same search as the button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Return
        If TypeOf cmbType.SelectedItem Is WareIODocument Then
            ' A non-document selection clears the type restriction.
            c_filter(5) = "wdcType = " & cmbType.SelectedItem.ID
        Else
            c_filter(5) = ""
        End If
        LoadItems()
    End Sub

    Private Sub chkUnSF_CheckedChanged(sender As Object, e As EventArgs)
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub btnPrintSFDrop_Click(sender As Object, e As EventArgs) Handles btnPrintSFDrop.Click
        ' Refreshing the filter first makes the report use the same conditions as the grid's
        ' current controls.
        SetFilter()
        Dim frm As New frmReport
        Dim p As New Collection

        p.Add(New frmReport.ReportSettings.ReportParams("filter", mdlSQL.GetFilter(c_filter)))
        With frm
            .LoadReport(".\reports\repInvoicesReestr.rpt", Program.Session, p)
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub cmbCompleted_SelectedIndexChanged(sender As Object, e As EventArgs)
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub chkDifferents_CheckedChanged(sender As Object, e As EventArgs) Handles chkDifferents.CheckedChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub lnkPrevMonth_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPrevMonth.LinkClicked
        ' Setting both dates would fire two reloads through the ValueChanged handler; the flag
        ' turns them into one load below.
        c_loading = True
        calBegin.Value = Dates.GetMonthBegin(Today.AddMonths(-1))
        calEnd.Value = Dates.GetMonthEnd(Today.AddMonths(-1))
        c_loading = False
        LoadItems()
    End Sub

    Private Sub rbtChanged(sender As Object, e As EventArgs) Handles rbtNotCompleted.CheckedChanged, rbtCompleted.CheckedChanged, rbtAll.CheckedChanged, rbtNoDocs.CheckedChanged, rbtNoCheck.CheckedChanged, rbtNoPacket.CheckedChanged
        ' Date controls are enabled only for the completed-by-date filter, and this runs even
        ' while loading so the first state is right.
        calBegin.Enabled = rbtCompleted.Checked
        calEnd.Enabled = rbtCompleted.Checked
        lnkPrevMonth.Enabled = rbtCompleted.Checked
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub rbtNoPacket_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbType_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Return
    End Sub
End Class
