' Fills a work-order journal grid from dbo.works_Journal and lets the user filter it, annul
' orders, delete them for good or reassign their master. frmJournal_Load checks rights, loads
' masters, builds the column filter row, picks the first period preset and does the first load,
' and only then clears c_loading. Every reload goes through LoadItems, which rebuilds the rights
' and period slots of c_filter before querying; ExtractItems is the reader callback that refills
' the grid. The action buttons work on the comma-separated wknID list from GetSelectedIds, which
' reads the row tags that ExtractItems sets.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports soldaro.exceed
Imports soldaro.tasks.ext

Public Class frmJournal
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stays True until frmJournal_Load ends, so handlers that check it do not run extra queries
    ''' while controls are set up.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' The 13 slots are passed together to mdlSQL.GetFilter; slot 0 holds the rights condition, 1
    ''' the period preset, 4 the text search, 10 the caller's condition and 12 the column filter
    ''' row, and the rest stay empty.
    ''' </summary>
    Private c_filter() As String = New String() {"", "", "", "", "", "", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Stored in slot 10 and used from the next LoadItems on, including the first load if set
    ''' before the form loads.
    ''' </summary>
    Public Sub SetCondition(Cond As String)
        c_filter(10) = Cond
    End Sub
    Private Sub SetFilter()
        Dim s_filter As String = ""
        Dim s_filter_dev As String = ""
        Dim tRight As String
        Dim FS As String
        ' First right limits rows by where the work is done: "no" yields 1 = 2, which matches
        ' nothing; "all" also reveals the warehouse and work-at columns; any other value leaves
        ' the condition empty.
        tRight = GetRight("wrk_nar_journal")
        Select Case tRight
            Case "no"
                s_filter_dev = "1 = 2"
            Case "dev"
                s_filter_dev = String.Format("wknWorkAt = {0}", DevisionServices.CurrentDevision.ID)
            Case "shop"
                s_filter_dev = String.Format("watWhID = {0}", DevisionServices.CurrentDevision.Warehouse)
            Case "all"
                itmWH.Visible = True
                itmWorkAt.Visible = True
                s_filter_dev = ""
        End Select
        ' Second right limits rows by the issuing division; "shop" admits every division whose
        ' warehouse is the current one.
        tRight = GetRight("wrk_nar_journal_src")
        Select Case tRight
            Case "no"
                s_filter = "1 = 2"
            Case "dev"
                s_filter = String.Format("[wknDevision] = {0}", DevisionServices.CurrentDevision.ID)
            Case "shop"
                s_filter = String.Format("[wknDevision] in (select otdID from Devision where otdWarehouse = {0})", DevisionServices.CurrentDevision.Warehouse)
            Case "all"
                s_filter = ""
        End Select

        ' Two non-empty conditions are joined with OR, so a row shows if either right admits it;
        ' with dev for both and division 5 at warehouse 3 this gives "(wknDevision = 5 or
        ' wknWorkAt = 5)". When only one is non-empty, that one is used alone.
        If s_filter <> "" And s_filter_dev <> "" Then
            c_filter(0) = String.Format("({0} or {1})", s_filter, s_filter_dev)
        ElseIf s_filter = "" And s_filter_dev = "" Then
            c_filter(0) = ""
        ElseIf s_filter <> "" Then
            c_filter(0) = s_filter
        ElseIf s_filter_dev <> "" Then
            c_filter(0) = s_filter_dev
        End If

        ' Each rbtFilter item's Value is a format string in which {0} takes the begin date and {1}
        ' the end date; a date picker is enabled only when its placeholder appears.
        FS = CType(rbtFilter.Properties.Items(rbtFilter.SelectedIndex).Value, String)
        calBegin.Enabled = InStr(FS, "{0}") > 0
        calEnd.Enabled = InStr(FS, "{1}") > 0
        ' Dates go in as ToShortDateString, so their text follows the current culture's short date
        ' format.
        c_filter(1) = String.Format(FS, calBegin.Value.ToShortDateString, calEnd.Value.ToShortDateString)
        ' The discard reason column shows only for preset 4, and the master column is hidden only
        ' for preset 0.
        itmDiscReason.Visible = rbtFilter.SelectedIndex = 4
        itmMaster.Visible = rbtFilter.SelectedIndex <> 0
    End Sub
    ''' <summary>
    ''' Fills cmbMaster with Manager objects for managers flagged as workers whose UID has role 8 or
    ''' 9 in DevisionManagers, sorted by full name; only slots 1 and 3 of the filter array hold
    ''' conditions.
    ''' </summary>
    Private Sub LoadMasters()
        Dim reader As SessionReader
        Dim mng As Manager
        Dim filter(3) As String
        filter(0) = ""
        filter(1) = "[mngIsWorker] = 1"
        filter(2) = ""
        filter(3) = "mngUID in (select [devmManager] from [dbo].[DevisionManagers] where [devmRole] in (8, 9))"
        reader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[Managers] {0} order by [mngFullName]", GetFilter(filter)), False, Nothing)
        Do While reader.Read
            mng = New Manager(reader)
            cmbMaster.Items.Add(mng)
        Loop
        reader.Close()
        cmbMaster.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' SetFilter runs first each time, so changes of rights, preset or dates are picked up; rows
    ''' come newest first and are handed to ExtractItems.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        PublicData.Session.ExecuteReader(String.Format("select * from dbo.works_Journal {0} order by wknID desc", mdlSQL.GetFilter(c_filter)), AddressOf ExtractItems, 60)
    End Sub
    ''' <summary>
    ''' Declared WithEvents so c_frow_FilterUpdated receives FilterUpdated from the grid's filter
    ''' row.
    ''' </summary>
    Private WithEvents c_frow As FilterRow
    Private Sub frmJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights are compared as the text "True"; the summary row totals the sum, materials, total
        ' and time columns.
        If GetRight("wrk_jrn_sums") = "True" Then
            ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumm,itmMaterials,itmItog,itmTimes")
        End If
        btnDel.Visible = GetRight("naryad_annual") = "True"
        btnFullDelete.Visible = GetRight("naryad_delete") = "True"
        LoadMasters()

        ' Each entry maps a grid column to the SQL expression it filters on; the itmItog range
        ' uses the same isnull sum that ExtractItems shows, and every numeric range spans 0 to
        ' 10,000,000.
        c_frow = New FilterRow(grdItems)
        With c_frow
            .AddDirectInteger("itmID", "wknID")
            .AddDirectInteger("itmCont", "wknContract")
            .AddRangeDate("itmEnter", "wknDocBegin")
            .AddRangeDate("itmOut", "wknDocEnds")
            With .AddRangeDouble("wknCar", "wknCarRunned")
                .Min = 0.0
                .Max = 10000000.0
            End With
            .AddRangeDate("itmClosed", "wknCompleted")
            .AddRangeDate("itmAcc", "wknAcceptDate")
            .AddTextField("itmAuto", "cmkTitle")
            .AddTextField("itmGosNumber", "carGosNumber")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmMaster", "masterName")
            .AddTextField("itmWH", "whName")
            .AddTextField("itmWorkAt", "watName")
            With .AddRangeDouble("itmSumm", "sumwrkSumm")
                .Min = 0.0
                .Max = 10000000.0
            End With
            With .AddRangeDouble("itmMaterials", "summatSumm")
                .Min = 0.0
                .Max = 10000000.0
            End With
            With .AddRangeDouble("itmInWork", "inwCount")
                .Min = 0.0
                .Max = 10000000.0
            End With

            .AddTextField("itmAuthor", "authorName")
            .AddTextField("itmComment", "wknComment")
            With .AddRangeDouble("itmItog", "isnull(sumwrkSumm, 0) + isnull(summatSumm, 0)")
                .Min = 0.0
                .Max = 10000000.0
            End With
            .AddTextField("itmDiscReason", "wknDiscardReason")
            .AddTextField("itmType", "typeName")
        End With

        ' Set while c_loading is still True, so rbtFilter_SelectedIndexChanged does not load; the
        ' single load happens on the next line.
        rbtFilter.SelectedIndex = 0
        LoadItems()
        c_loading = False
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub OpenNaryad(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick, celldataRowTemplate1Column111.DoubleClick, celldataRowTemplate1Column112.DoubleClick, celldataRowTemplate1Column113.DoubleClick, celldataRowTemplate1Column114.DoubleClick, celldataRowTemplate1Column115.DoubleClick, celldataRowTemplate1Column116.DoubleClick, celldataRowTemplate1Column119.DoubleClick, celldataRowTemplate1Column120.DoubleClick, celldataRowTemplate1Column122.DoubleClick, celldataRowTemplate1Column123.DoubleClick
        ' The row Tag holds the wknID that ExtractItems stored; ParentRow is reached through late
        ' binding on sender.
        Dim wnd As New WorkNaryad(CInt(sender.ParentRow.Tag), Nothing)

        wnd.OpenMe()
    End Sub
    Private Sub cmbInWork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    ''' <summary>
    ''' Joins the tags of selected data rows with commas, e.g. tags 12 and 15 give "12,15"; other
    ''' row kinds are skipped, and no selection gives "", which every caller treats as nothing to
    ''' do.
    ''' </summary>
    Private Function GetSelectedIds() As String
        Dim s_ids As String = ""

        For Each obj In grdItems.SelectedRows
            If TypeOf (obj) Is Xceed.Grid.DataRow Then
                s_ids = s_ids & If(s_ids = "", "", ",") & obj.Tag
            End If
        Next
        Return s_ids

    End Function
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim s_ids As String = GetSelectedIds()
        If s_ids = "" Then Exit Sub
        ' First of three checks that stop annulment: any material entry with wnmType 2 on the
        ' chosen orders.
        Dim Cnt As Integer = CInt(PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadMaterials]
inner join [dbo].[WorkNaryadEntry] on wneID = wnmWork
where wneNaryad in ({0}) and wnmType = 2", s_ids), False, Nothing))

        If Cnt > 0 Then
            taa.ui.UI.Error("Заказ-наряды с покупными материалами аннулировать не возможно", Nothing)
            Exit Sub
        End If
        ' Counts materials issued by another division. For a warehouse whose whEx XML flag
        ' endsisolation is 'True' the material's division must differ from the current one;
        ' otherwise its warehouse must differ. With current division 7 at warehouse 3, material
        ' from division 9 at an isolated warehouse 3 counts, but from division 9 at a non-isolated
        ' warehouse 3 it does not.
        Cnt = CInt(PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadMaterials]
inner join [dbo].[WorkNaryadEntry] on wneID = wnmWork
where wneNaryad in ({0}) and wnmDevision in (select otdID from Devision
inner join Warehouse on whID = otdWarehouse
where (isnull(whEx.value('(data/endsisolation)[1]', 'varchar(5)'), '') = 'True' and otdID <> {1}) or (isnull(whEx.value('(data/endsisolation)[1]', 'varchar(5)'), '') <> 'True' and whID <> {2}))",
                                                              s_ids, DevisionServices.CurrentDevision.ID, DevisionServices.CurrentDevision.Warehouse), False, Nothing))
        If Cnt > 0 Then
            taa.ui.UI.Error("Заказ-наряды с материалами других подразделений аннулировать не возможно. Обратитесь в соответствующие подразделения для удаления материалов из работ и повторите поптыку.", Nothing)
            Exit Sub
        End If

        ' A non-null wknCompleted marks a closed order, which must be reopened first.
        Cnt = CInt(PublicData.Session.ExecuteScalar(String.Format("select count(*) from WorkNaryad where wknCompleted is not null and wknID in ({0})", s_ids), False, Nothing))
        If Cnt > 0 Then
            taa.ui.UI.Error("Закрытые заказ-наряды аннулировать не возможно. Перед аннулированием, необходимо открыть заказ наряд.", Nothing)
            Exit Sub
        End If
        Dim s_reason As String = ""
        If s_ids = "" Then Exit Sub
        Dim dlg As frmNaryadEntryDiscardReason = New frmNaryadEntryDiscardReason()
        Dim sqlcol As Specialized.StringCollection

        ' An empty reason is taken as cancel and nothing is written.
        s_reason = dlg.GetReason()

        If s_reason = "" Then Exit Sub
        sqlcol = New Specialized.StringCollection()
        ' Marks the orders annulled with the server time, the current login and the reason, then
        ' drops stock reservations linked through wknGUID; ExecuteCollection returns False on
        ' failure and LastException is shown.
        sqlcol.Add(String.Format("update [dbo].[WorkNaryad] set wknDiscarded = getdate(), wknDiscarder = suser_sname(), wknDiscardReason = {0} where wknID in ({1})",
                                 SQL.classSQLCollection.GetSQLLikeValue(s_reason), s_ids))
        sqlcol.Add(String.Format("delete from [dbo].[WareReserve] where [wresLink] in (select [wknGUID] from [dbo].[WorkNaryad] where wknID in ({0}))", s_ids))
        If PublicData.Session.ExecuteCollection(sqlcol, False) Then
            LoadItems()
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub btnFullDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullDelete.Click
        Dim s_ids As String = GetSelectedIds()

        If s_ids <> "" Then
            If Not taa.ui.UI.QuestionImportant("Вы действительно хотите безвозвратно удалить выбранные заказ-наряды?", Nothing) Then Exit Sub
            ' Triggers on WorkNaryadEntry and WorkNaryad are off for the whole batch and turned
            ' back on at its end. Orders of type 3 and reservations are deleted before the
            ' WorkNaryad rows because their subqueries find the GUIDs in WorkNaryad.
            PublicData.Session.Execute(String.Format("alter table [dbo].[WorkNaryadEntry] disable trigger all
alter table [dbo].WorkNaryad disable trigger all

delete from Orders 
where ordGUID in (select wknGUID from WorkNaryad where wknID in ({0})) and ordType = 3

delete from [dbo].[WareReserve] where [wresLink] In (Select [wknGUID] from [dbo].[WorkNaryad] where wknID In ({1}))

delete from WorkNaryad 
where wknID in ({2})


alter table [dbo].[WorkNaryadEntry] enable trigger all
alter table [dbo].WorkNaryad enable trigger all", s_ids, s_ids, s_ids), False, Nothing)
            ' Success is judged only by LastException being Nothing after Execute.
            If PublicData.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End If
    End Sub
    Private Sub rbtAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    Private Sub chkShowClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search; Handled keeps the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text = "" Then
            c_filter(4) = ""
        Else
            ' One search text is matched against the order number, plate, car make, client name
            ' and comment.
            c_filter(4) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "wknID,carGosNumber,cmkTitle,clName,[wknComment]")
        End If
        LoadItems()
    End Sub
    Private Sub cmbTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    ''' <summary>
    ''' Both date pickers share this handler, so either date change reloads.
    ''' </summary>
    Private Sub calBegin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub
    Private Sub btnChangeMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChangeMaster.Click
        Dim s_ids As String = GetSelectedIds()
        If s_ids = "" Then Exit Sub
        Dim dlg As New frmMasterSelect()
        ' The chooser is given the current division ID and returns Nothing when no master is
        ' picked.
        Dim mng As Manager = dlg.SelectMaster(DevisionServices.CurrentDevision.ID)
        If mng IsNot Nothing Then
            ' The manager UID is written as a quoted literal, while the IDs go in unquoted.
            PublicData.Session.Execute(String.Format("update [dbo].[WorkNaryad] set [wknManager] = '{0}' where wknID in ({1})", mng.UID, s_ids), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                ' On success only the master cells of the selected rows are changed, with no
                ' reload.
                For Each obj In grdItems.SelectedRows
                    If TypeOf (obj) Is Xceed.Grid.DataRow Then
                        obj.Cells("itmMaster").Value = mng.Name
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Right-click on the master column only; the change-master item is re-enabled from the right
    ''' on each opening.
    ''' </summary>
    Private Sub MasterContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column14.MouseUp
        Dim p_pos As Point
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        p_pos = Windows.Forms.Cursor.Position
        btnChangeMaster.Enabled = GetRight("wrk_jrn_changemaster") = "True"
        ' Moves the menu to the cell's left edge and just below the row: cursor (500, 300), e at
        ' (40, 10) and row height 20 give (460, 310).
        p_pos.X = p_pos.X - e.X
        p_pos.Y = p_pos.Y - (e.Y - sender.ParentRow.Height)
        With ctxItems
            .Tag = sender
            .Show(p_pos)
        End With
    End Sub
    Private Sub c_frow_FilterUpdated(ByVal sender As FilterRow) Handles c_frow.FilterUpdated
        c_filter(12) = sender.GetCurrentFilter()
        LoadItems()
    End Sub
    Private Sub rbtFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtFilter.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    ''' <summary>
    ''' Only toggles column visibility; no query is run.
    ''' </summary>
    Private Sub chkDetailSum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDetailSum.CheckedChanged
        itmSumm.Visible = chkDetailSum.Checked
        itmMaterials.Visible = chkDetailSum.Checked
        itmTimes.Visible = chkDetailSum.Checked

    End Sub
    ''' <summary>
    ''' Clears and refills the grid between BeginInit and EndInit; when the read fails the session's
    ''' last exception is shown and the grid keeps its rows.
    ''' </summary>
    Private Sub ExtractItems(ByVal e As Session.ReaderArgs)
        Dim d As Xceed.Grid.DataRow
        If e.IsOk Then
            grdItems.BeginInit()
            grdItems.DataRows.Clear()
            Do While e.Read
                d = grdItems.DataRows.AddNew()
                d.Tag = e.Values("wknID")
                d.Cells("itmID").Value = e.Values("wknID")
                d.Cells("itmCont").Value = e.Values("wknContract")
                If Not IsDBNull(e.Values("wknDocBegin")) Then
                    With d.Cells("itmEnter")
                        .Value = CDate(e.Values("wknDocBegin"))
                        ' Reception times today or tomorrow are shown as "today, HH:mm" or
                        ' "tomorrow, HH:mm" by comparing short date strings.
                        If .Value.ToShortDateString = Today.ToShortDateString Then
                            .FormatSpecifier = "сегодня, HH:mm"
                        ElseIf .Value.ToShortDateString = Today.AddDays(1).ToShortDateString Then
                            .FormatSpecifier = "завтра, HH:mm"
                        End If
                        ' Flags reception when the order has not started more than 15 minutes
                        ' after its reception time: 10:00 with now at 10:20 gives 20 - 15 = 5 > 0.
                        If IsDBNull(e.Values("wknRunned")) And DateDiff(DateInterval.Minute, CDate(.Value), Now) - 15 > 0 Then .ErrorDescription = "Не запущен в работу по завершению приемки"
                    End With
                Else
                    d.Cells("itmEnter").Value = Nothing
                End If

                If Not IsDBNull(e.Values("wknDocEnds")) Then
                    With d.Cells("itmOut")
                        .Value = CDate(e.Values("wknDocEnds"))
                        If .Value.ToShortDateString = Today.ToShortDateString Then
                            .FormatSpecifier = "сегодня, HH:mm"
                        ElseIf .Value.ToShortDateString = Today.AddDays(1).ToShortDateString Then
                            .FormatSpecifier = "завтра, HH:mm"
                        End If
                        ' Flags issue when an order that has started is not completed more than 15
                        ' minutes after its issue time.
                        If IsDBNull(e.Values("wknCompleted")) And DateDiff(DateInterval.Minute, CDate(.Value), Now) - 15 > 0 And Not IsDBNull(e.Values("wknRunned")) Then .ErrorDescription = "Не закрыт по завершению выдачи"
                    End With
                Else
                    d.Cells("itmOut").Value = Nothing
                End If
                ' Mileage is shown only when positive.
                If e.Values("wknCarRunned") > 0 Then d.Cells("wknCar").Value = e.Values("wknCarRunned")


                d.Cells("itmDate").Value = CDate(e.Values("wknCreated"))
                ' The age warning over 14 days applies only to presets 0 and 1.
                If {0, 1}.Contains(rbtFilter.SelectedIndex) Then
                    If DateDiff(DateInterval.Day, CDate(e.Values("wknCreated")), Today) > 14 Then
                        With d.Cells("itmDate")
                            .ErrorDescription = "Возвраст наряд-заказа более 14 дней"
                        End With
                    End If
                End If
                If Not IsDBNull(e.Values("wknRunned")) Then d.Cells("itmWorkIn").Value = CDate(e.Values("wknRunned"))

                If Not IsDBNull(e.Values("wknCompleted")) Then d.Cells("itmClosed").Value = "Да"
                ' Acceptance shows "Yes"; an order that is completed but has no acceptance date is
                ' flagged instead.
                If Not IsDBNull(e.Values("wknAcceptDate")) Then
                    d.Cells("itmAcc").Value = "Да"
                ElseIf Not IsDBNull(e.Values("wknCompleted")) Then
                    d.Cells("itmAcc").ErrorDescription = "Закрыт, но не отписан"
                End If
                If Not IsDBNull(e.Values("cmkTitle")) Then d.Cells("itmAuto").Value = e.Values("cmkTitle") & " " & e.Values("cmdTitle")
                ' A wknCar of 0 or less shows the text for a preliminary order instead of a plate.
                If e.Values("wknCar") > 0 Then d.Cells("itmGosNumber").Value = CStr(e.Values("carGosNumber")) Else d.Cells("itmGosNumber").Value = "Предварительный"
                d.Cells("itmClient").Value = CStr(e.Values("clName"))
                d.Cells("itmMaster").Value = CStr(e.Values("masterName"))
                d.Cells("itmType").Value = CStr(e.Values("typeName"))
                d.Cells("itmWH").Value = CStr(e.Values("whName"))

                ' When the issuing division equals the work-at division the cell shows "the same";
                ' otherwise an arrow icon and the work-at name are shown.
                If e.Values("otdID") = e.Values("watID") Then
                    d.Cells("itmWorkAt").Value = "Он же"
                Else
                    d.Cells("itmExt").Value = My.Resources.bullet_go
                    d.Cells("itmWorkAt").Value = CStr(e.Values("watName"))
                End If
                If Not IsDBNull(e.Values("sumwrkSumm")) Then
                    d.Cells("itmSumm").Value = CDbl(e.Values("sumwrkSumm"))
                    If Not IsDBNull(e.Values("sumwrkTime")) Then d.Cells("itmTimes").Value = Math.Round(e.Values("sumwrkTime"), 2, MidpointRounding.AwayFromZero)
                    Dim progress As Double = 0.0
                    If Not IsDBNull(e.Values("compCount")) Then
                        ' Percentage of finished work entries, e.g. compCount 3 of sumrkCount 4
                        ' gives 75; Nothing assigned to a Double becomes 0.
                        progress = Math.Round(e.Values("compCount") / e.Values("sumrkCount") * 100, 0, MidpointRounding.AwayFromZero)
                    Else
                        progress = Nothing
                    End If
                    d.Cells("itmProgress").Value = progress
                End If
                If Not IsDBNull(e.Values("summatSumm")) Then d.Cells("itmMaterials").Value = CDbl(e.Values("summatSumm"))
                If Not IsDBNull(e.Values("inwCount")) Then d.Cells("itmInWork").Value = CInt(e.Values("inwCount"))
                If Not IsDBNull(e.Values("wknDiscarded")) Then d.ForeColor = Color.Gray
                d.Cells("itmAuthor").Value = CStr(e.Values("authorName"))
                d.Cells("itmComment").Value = CStr(e.Values("wknComment"))
                With d.Cells("itmItog")
                    ' Total is work sum plus materials read back from the cells; a total of 0 is
                    ' shown empty.
                    .Value = CDbl(.ParentRow.Cells("itmSumm").Value + .ParentRow.Cells("itmMaterials").Value)
                    If .Value = 0 Then .Value = Nothing
                End With
                If Not IsDBNull(e.Values("wknDiscardReason")) Then d.Cells("itmDiscReason").Value = CStr(e.Values("wknDiscardReason"))
                ' Commits the row built from AddNew before the next one is read.
                d.EndEdit()
            Loop
            grdItems.EndInit()
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
