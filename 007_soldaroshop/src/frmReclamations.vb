' Shows a journal of reclamations in a grid and lets the user edit, mark as sent, annul or close
' them. Rows are narrowed by the user's rights, a status choice, a goods type, a date range for
' finished statuses and per-column filter cells. The pieces are kept in the five-slot c_filter
' array: slot 0 is the rights scope, 1 the status, 2 the goods type, 3 the filter-row text and 4
' the date range. SetFilter rebuilds every slot but 3, which only FilterUpdated sets. Every
' handler that changes data or a filter ends in LoadItems, and c_loading holds back reloads until
' Load has set up the controls.
Imports System.Data.Sql
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class frmReclamations

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds slots 0, 1, 2 and 4 from the current rights and controls; LoadItems calls it before
    ''' each query, so the grid always follows the controls as they are at that moment.
    ''' </summary>
    Private Sub SetFilter()
        Select Case soldaro.pos.Rights.GetRight("reclam_journal")
            Case "dev"
                ' "dev" limits rows to the current devision; "shop" widens this to every devision
                ' sharing the current devision's warehouse.
                c_filter(0) = "[recDevision] = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                c_filter(0) = "[recDevision] in (select otdID from Devision where [otdWarehouse] = " & DevisionServices.CurrentDevision.Warehouse & ")"
            Case "all"
                c_filter(0) = ""
            Case Else
                ' Any other right value, including a missing one, gives a condition no row meets,
                ' so the journal shows nothing.
                c_filter(0) = "1=2"
        End Select

        ' Cleared on each call so a date range left by an earlier finished-status choice does not
        ' stay in the query; only the Accepted, Discarded and Nulled branches set it again.
        c_filter(4) = ""

        ' Every status branch except Nulled excludes annulled records.
        If rbtAll.Checked Then
            c_filter(1) = "[recNulled] is null"
        ElseIf rbtNotWork.Checked Then
            c_filter(1) = "[recInWork] is null and [recNulled] is null"
        ElseIf rbtNotWorkAgo.Checked Then
            ' Worked example: a record not yet in work and dated 5 days ago matches, one dated 4
            ' days ago does not.
            c_filter(1) = "([recInWork] is null and datediff(day, recDate, getdate()) >= 5) and [recNulled] is null"
        ElseIf rbtNeedToClose.Checked Then
            c_filter(1) = "([recInWork] is not null and recSended is not null and recClosed is null and recDiscard is null and [recNulled] is null)"
        ElseIf rbtNeedToSend.Checked Then
            c_filter(1) = "([recInWork] is not null and recSended is null and [recNulled] is null)"
        ElseIf rbtNeedAnswer.Checked Then
            ' The range 35 to 45 days is inclusive, so a client record dated 45 days ago still
            ' shows here, and at 46 days it moves to the ClientDrop choice below.
            c_filter(1) = "([recInWork] is not null and recClosed is null and recDiscard is null and [recNulled] is null and [recRealisation] is not null and [recReplaceState] = 0 and datediff(day, recDate, getdate()) between 35 and 45)"
        ElseIf rbtClientDrop.Checked Then
            c_filter(1) = "([recInWork] is not null and recClosed is null and recDiscard is null and [recNulled] is null and [recRealisation] is not null and [recReplaceState] = 0 and datediff(day, recDate, getdate()) > 45)"
        ElseIf rbtAccepted.Checked Then
            c_filter(1) = "(recClosed is not null and recDiscard is null and [recNulled] is null)"
            ' The end date gets 23:59:59 appended so the whole last day counts; choosing the same
            ' day for both ends covers that full day.
            c_filter(4) = "recClosed between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        ElseIf rbtDiscarded.Checked Then
            c_filter(1) = "(recDiscard is not null and [recNulled] is null)"
            c_filter(4) = "recDiscard between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        ElseIf rbtNulled.Checked Then
            c_filter(1) = "([recNulled] is not null)"
            c_filter(4) = "recNulled between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"
        End If

        ' Index 0 means no type filter. The type column is hidden when one type is chosen, since
        ' every row would then show the same value.
        Select Case cmbType.SelectedIndex
            Case Is > 0
                itmType.Visible = False
                ' SelectedItem is late-bound here; the items added in Load are Good objects, which
                ' carry the ID.
                c_filter(2) = "tvGoodType = " & cmbType.SelectedItem.ID
            Case Else
                itmType.Visible = True
                c_filter(2) = ""
        End Select

    End Sub

    ''' <summary>
    ''' Runs the filtered query and refills the grid, one grid row per reclamation in recID order.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim rds As SessionReader
        rds = Program.Session.ExecuteReader("select * from dbo.shop_Reclamations " & mdlSQL.GetFilter(c_filter) & " order by recID", False, Nothing)
        ' The Finally block closes the reader and ends the grid update even if a cast on some row
        ' throws, so the grid is not left in its init state.
        Try
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While rds.Read
            row = grdItems.DataRows.AddNew
            ' The Tag holds recID; GetSelectedIDs, btnCloseIt_Click and EditReclam read it back to
            ' find the record behind a row.
            row.Tag = rds("recID")
            ' The goods type is looked up by its key as a string; its ShowCode flag decides
            ' whether the code cell is filled.
            Dim gt As Good = DirectCast(Program.GoodTypes(CStr(rds("tvGoodType"))), Good)
            row.Cells("itmType").Value = gt.Name
            row.Cells("itmID").Value = CInt(rds("recID"))
            row.Cells("itmDate").Value = CDate(rds("recDate"))
            If gt.ShowCode Then row.Cells("itmCode").Value = CInt(rds("recCode"))
            row.Cells("itmArt").Value = CStr(rds("recArt"))
            row.Cells("itmName").Value = CStr(rds("recName"))
            row.Cells("itmCount").Value = CDbl(rds("recCount"))
            row.Cells("itmWH").Value = CStr(rds("whName"))
            row.Cells("itmDevision").Value = CStr(rds("otdName"))
            row.Cells("itmAuthor").Value = CStr(rds("mngName"))
            If Not IsDBNull(rds("reeDocument")) Then
                ' A document number is shown only when it is above zero, so a zero value leaves
                ' the cell empty.
                If rds("reeDocument") > 0 Then row.Cells("itmNak").Value = CInt(rds("reeDocument"))
            End If

            ' The status cells are overwritten step by step, so the row ends up showing the
            ' furthest stage reached: in work, then sent, then closed, then discarded. Vendor and
            ' sum are filled only for records in work, and a missing vendor shows the fixed "none"
            ' text.
            If Not IsDBNull(rds("recInwork")) Then
                row.Cells("itmState").Value = "Принята снабжением"
                row.Cells("itmStatusDate").Value = CDate(rds("recInwork"))
                row.Cells("itmStatDesc").Value = ""
                row.Cells("itmStatAuth").Value = CStr(rds("mngInWorker"))
                If Not IsDBNull(rds("venName")) Then
                    row.Cells("itmVendor").Value = CStr(rds("venName"))
                Else
                    row.Cells("itmVendor").Value = "Нет"
                End If
                If Not IsDBNull(rds("reeSum")) Then
                    row.Cells("reeSum").Value = CDbl(rds("reeSum"))
                End If

                If Not IsDBNull(rds("recSended")) Then
                    row.Cells("itmState").Value = "Отправлена поставщику"
                    row.Cells("itmStatusDate").Value = CDate(rds("recSended"))
                    row.Cells("itmStatDesc").Value = ""
                    row.Cells("itmStatAuth").Value = CStr(rds("mngSender"))
                End If

                If Not IsDBNull(rds("recClosed")) Then
                    row.Cells("itmState").Value = "Отписана поставщику"
                    row.Cells("itmStatusDate").Value = CDate(rds("recClosed"))
                    row.Cells("itmStatDesc").Value = CStr(rds("recCloseReason"))
                    row.Cells("itmStatAuth").Value = CStr(rds("mngCloser"))
                End If

                If Not IsDBNull(rds("recDiscard")) Then
                    row.Cells("itmState").Value = "Отказ в возврате"
                    row.Cells("itmStatusDate").Value = CDate(rds("recDiscard"))
                    row.Cells("itmStatDesc").Value = CStr(rds("recDiscardReason"))
                    row.Cells("itmStatAuth").Value = CStr(rds("mngDiscarder"))
                End If
            End If

            ' Annulment is checked outside the in-work block and last, so it overrides any earlier
            ' status, even for records never taken into work.
            If Not IsDBNull(rds("recNulled")) Then
                row.Cells("itmState").Value = "Аннулирован"
                row.Cells("itmStatusDate").Value = CDate(rds("recNulled"))
                row.Cells("itmStatDesc").Value = CStr(rds("recNullReason"))
                row.Cells("itmStatAuth").Value = CStr(rds("mngNuller"))
            End If

            ' Marks client returns. With replace state 0, a record older than 35 days gets the
            ' whole row coloured, otherwise only this cell; at 36 days, for example, the full row
            ' is khaki. Replace state 1 gets its own label and no colour.
            If rds("recReplaceState") = 0 And Not IsDBNull(rds("recRealisation")) Then
                row.Cells("itmCliented").Value = "Клиентский"
                If DateDiff(DateInterval.Day, rds("recDate"), Now) > 35 Then
                    row.BackColor = Color.Khaki
                Else
                    row.Cells("itmCliented").BackColor = Color.Khaki
                End If
            ElseIf rds("recReplaceState") = 1 And Not IsDBNull(rds("recRealisation")) Then
                row.Cells("itmCliented").Value = "Клиентский с заменой"
            Else
                row.Cells("itmCliented").Value = ""
            End If

            If Not IsDBNull(rds("clname")) Then
                row.Cells("itmClient").Value = CStr(rds("clname"))
            End If

            row.Cells("itmComment").Value = CStr(rds("recComment"))
            ' Commits the cell values of the new row before the next record is read.
            row.EndEdit()
        End While
        Finally
        rds.Close()
        grdItems.EndInit()
        End Try
    End Sub

    ''' <summary>
    ''' Created in Load over grdItems; its FilterUpdated event feeds slot 3 of c_filter.
    ''' </summary>
    Private WithEvents c_filterrow As soldaro.exceed.FilterRow
    ''' <summary>
    ''' Slots: 0 rights scope, 1 status, 2 goods type, 3 filter row, 4 date range.
    ''' </summary>
    Private c_filter() As String = {"", "", "", "", ""}
    ''' <summary>
    ''' True until Load finishes, so control events raised during setup do not start extra reloads.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Shows the vendor columns and the send button only with the vendor-part right, and the annul
    ''' button only with the nulling right.
    ''' </summary>
    Private Sub frmManualReturns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        itmVendor.Visible = soldaro.pos.Rights.GetRight("reclam_vendorpart") = "True"
        reeSum.Visible = soldaro.pos.Rights.GetRight("reclam_vendorpart") = "True"
        btnSended.Visible = soldaro.pos.Rights.GetRight("reclam_vendorpart") = "True"
        btnDeleteRrecl.Visible = soldaro.pos.Rights.GetRight("reclam_nulling") = "True"

        ' Set before any goods types are added, so index 0 is the entry that already sits in the
        ' list; its change event is ignored while c_loading is True.
        cmbType.SelectedIndex = 0

        Dim gt As Good
        ' Only the Good and service types are offered in the type list.
        For Each gt In Program.GoodTypes
            Select Case gt.ID
                Case Good.Types.Good, Good.Types.service
                    cmbType.Items.Add(gt)
            End Select
        Next

        ' Maps grid columns to SQL expressions for the filter row. The vendor column goes through
        ' isnull so records without a vendor match as empty text.
        c_filterrow = New soldaro.exceed.FilterRow(grdItems)

        With c_filterrow
            .AddDirectInteger("itmID", "recID")
            .AddDirectInteger("itmNak", "[reeDocument]")
            .AddRangeDate("itmDate", "recDate")
            .AddTextField("itmWH", "whName")
            .AddTextField("itmDevision", "otdName")
            .AddDirectInteger("itmCode", "recCode")
            .AddTextField("itmArt", "recArt")
            .AddTextField("itmName", "recName")
            .AddTextField("itmComment", "recComment")
            .AddTextField("itmVendor", "isnull(venName, '')")
        End With

        ' Attaches a summary row to the grid for the reeSum column.
        soldaro.services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "reeSum")

        ' The first load runs while c_loading is still True; clearing the flag afterwards enables
        ' reloads from control events.
        LoadItems()
        c_loading = False
    End Sub


    ''' <summary>
    ''' Opens the editor for the double-clicked row. sender is late-bound, and its ParentRow Tag
    ''' gives the recID; the grid reloads only when Edit reports True.
    ''' </summary>
    Private Sub EditReclam(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        Dim c_reclam As soldaro.shop.Reclamations = New soldaro.shop.Reclamations(CInt(sender.ParentRow.Tag), Nothing)
        Dim f_edit As frmReclamation = New frmReclamation()
        If f_edit.Edit(c_reclam) Then LoadItems()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Joins the Tags of the selected data rows with commas and skips other row types; rows 12 and
    ''' 15 give "12,15". Callers treat the empty result as no selection.
    ''' </summary>
    Private Function GetSelectedIDs() As String
        Dim ids As String = ""
        For Each item As Object In grdItems.SelectedRows
            If TypeOf (item) Is Xceed.Grid.DataRow Then
                ids = ids & (If(ids = "", "", ",") & item.Tag)
            End If
        Next
        Return ids
    End Function

    Private Sub btnSended_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSended.Click
        Dim ids As String = GetSelectedIDs()

        If ids <> "" Then

            ' One annulled record in the selection blocks the whole batch.
            Dim idsCount As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[Reclamations] where recID in (" & ids & ") and [recNulled] is not null", False, Nothing)
            If idsCount > 0 Then
                lordetra.ui.UI.Error("Аннулированные рекламации невозможно пометить как отправленные", Nothing)
                Exit Sub
            End If

            If Not lordetra.ui.UI.Question("Вы действительно хотите пометить выбранные рекламации, как отправленные поставщику?", Nothing) Then Exit Sub

            ' Only records not yet sent are updated, so already sent ones keep their first send
            ' time and sender.
            Program.Session.Execute("update [dbo].[Reclamations] set [recSended] = getdate(), [recSender] = suser_sname() where recID in (" & ids & ") and recSended is null", False, Nothing)
            ' Success is judged by the session's LastException after Execute.
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                lordetra.ui.UI.Error("Не удалось обновить статус отправки: " & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Annuls the selected records after a series of checks. Any selected record that is closed,
    ''' discarded or tied to a client realisation blocks the whole batch, checked in that order.
    ''' </summary>
    Private Sub btnDeleteRrecl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRrecl.Click
        Dim ids As String = GetSelectedIDs()

        If ids <> "" Then
            Dim idsCount As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[Reclamations] where recID in (" & ids & ") and [recClosed] is not null", False, Nothing)
            If idsCount > 0 Then
                lordetra.ui.UI.Error("Аннулировать запущенные в работу рекламации невозможно", Nothing)
                Exit Sub
            End If

            idsCount = Program.Session.ExecuteScalar("select count(*) from [dbo].[Reclamations] where recID in (" & ids & ") and [recDiscard] is not null", False, Nothing)
            If idsCount > 0 Then
                lordetra.ui.UI.Error("Аннулировать рекламации с решением поставщика об отказе в возврате невозможно", Nothing)
                Exit Sub
            End If

            idsCount = Program.Session.ExecuteScalar("select count(*) from [dbo].[Reclamations] where recID in (" & ids & ") and [recRealisation] is not null", False, Nothing)
            If idsCount > 0 Then
                lordetra.ui.UI.Error("Аннулировать рекламации по клиентским возвратам невозможно. Их можно только закрыть отказом.", Nothing)
                Exit Sub
            End If

            ' Records already in work do not block annulment. They switch to the stronger
            ' confirmation, which quotes their count.
            idsCount = Program.Session.ExecuteScalar("select count(*) from [dbo].[Reclamations] where recID in (" & ids & ") and [recInWork] is not null", False, Nothing)
            If idsCount > 0 Then
                If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите аннулировать выбранные рекламации, среди которых <b>" & idsCount & "</b> запущены в работу?", Nothing) Then Exit Sub
            Else
                If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите аннулировать выбранные рекламации?", Nothing) Then Exit Sub
            End If

            'Запрашиваем причину аннулирования
            Dim reason As String = frmReclamationNullReason.GetReason()
            ' An empty reason, for example from a cancelled dialog, stops without changes.
            If reason = "" Then Exit Sub

            ' The reason is passed through GetSQLLikeValue before it is added to the statement.
            ' The recNulled is null condition keeps the earlier annulment time and user of records
            ' already annulled.
            Program.Session.Execute("update [dbo].[Reclamations] set [recNulled] = getdate(), [recNuller] = suser_sname(), [recNullReason] = " & classSQLCollection.GetSQLLikeValue(reason) & "  where recID in (" & ids & ") and [recNulled] is null", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadItems()
            Else
                lordetra.ui.UI.Error("Не удалось обновить статус отправки: " & Program.Session.LastException.Message, Nothing)
            End If
        End If

    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    ''' <summary>
    ''' Slot 3 is set only here, so SetFilter leaves the filter-row condition in place across other
    ''' reloads.
    ''' </summary>
    Private Sub c_filterrow_FilterUpdated(ByVal sender As soldaro.exceed.FilterRow) Handles c_filterrow.FilterUpdated
        c_filter(3) = c_filterrow.GetCurrentFilter()
        LoadItems()
    End Sub

    ''' <summary>
    ''' Shared by all status buttons. The date pickers are enabled only for the three statuses that
    ''' fill slot 4, and the close button appears only for the need-to-close view.
    ''' </summary>
    Private Sub rbtAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtNeedAnswer.CheckedChanged, rbtNeedToClose.CheckedChanged, rbtNeedToSend.CheckedChanged, rbtNotWork.CheckedChanged, rbtNotWorkAgo.CheckedChanged, rbtClientDrop.CheckedChanged, rbtAll.CheckedChanged, rbtDiscarded.CheckedChanged, rbtNulled.CheckedChanged, rbtAccepted.CheckedChanged
        If c_loading Then Exit Sub

        calBegin.Enabled = rbtAccepted.Checked Or rbtDiscarded.Checked Or rbtNulled.Checked
        calEnd.Enabled = calBegin.Enabled

        btnCloseIt.Visible = rbtNeedToClose.Checked

        LoadItems()
    End Sub

    Private Sub calBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Exit Sub
        ' Dates matter only when the pickers are enabled, so changing them otherwise does not
        ' reload.
        If calBegin.Enabled Then LoadItems()
    End Sub

    ''' <summary>
    ''' Closes the selected reclamations that belong to one document. The document number comes from
    ''' the first selected row that has one; if none has, it stays 0.
    ''' </summary>
    Private Sub btnCloseIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseIt.Click
        Dim ids As String = ""
        Dim nak As Integer = 0
        For Each item As Object In grdItems.SelectedRows
            If TypeOf (item) Is Xceed.Grid.DataRow Then
                If nak = 0 And item.Cells("itmNak").Value IsNot Nothing Then
                    nak = item.Cells("itmNak").Value
                End If
                ids = ids & (If(ids = "", "", ",") & item.tag)
            End If
        Next

        If ids = "" Then Exit Sub

        ' The query re-applies the need-to-close condition and keeps only reclamations with an
        ' entry on that document, so rows in other states or on other documents drop out.
        ' Selecting rows on documents 7, 7 and 9 passes only those on 7.
        Dim rds As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Reclamations] where [recID] in (" & ids & ") and ([recInWork] is not null and recSended is not null and recClosed is null and recDiscard is null and [recNulled] is null) and recID in (select [reeReclamation] from [dbo].[ReclamationEntry] where [reeDocument] = " & nak & ") order by [recName]", False, Nothing)
        Dim reclamList As List(Of Reclamations) = New List(Of Reclamations)
        While rds.Read
            ' Each matching record is built straight from the current reader row.
            reclamList.Add(New Reclamations(rds))
        End While
        rds.Close()

        Dim frm As frmReclamationClose = New frmReclamationClose
        ' The grid reloads only when the close form reports True.
        If frm.CloseReclamation(reclamList) Then
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Opens the document shown in the double-clicked document cell; an empty cell does nothing.
    ''' </summary>
    Private Sub OpenNak(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column119.DoubleClick
        If sender.Value IsNot Nothing Then
            Dim nakClass As WareDocument = New WareDocument(CInt(sender.Value), Nothing)
            nakClass.OpenMe()
        End If
    End Sub

End Class
