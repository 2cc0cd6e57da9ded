' Shows one inventory revision in a form with three parts: a grid of counted items with shortage
' and surplus columns, a grid of check tasks, and a tree of the warehouse's divisions with their
' places. OpenRevision must be called first, because it sets c_rev and slot 0 of both filter
' arrays, and every later query depends on them. LoadItems and RefreshTasks rebuild their grids
' from database views, using WHERE clauses built from three-slot filter arrays. Grid edits are
' written straight to the database, and the row's difference is recomputed in place. Menu commands
' open reports, lock or unlock the revision, close it or reopen it.
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.Reporting
Imports lordetra.ui

Public Class frmRevision
    ''' <summary>
    ''' Stays True until OpenRevision finishes, so the checkbox handlers skip reloading while
    ''' controls are being set up and c_rev may still be empty.
    ''' </summary>
    Private c_loading As Boolean = True
    Private WithEvents c_rev As Revision
    Private WithEvents c_taskfilterrow As FilterRow

    ''' <summary>
    ''' Item filter slots: 0 pins the revision, 1 holds the difference-only condition from
    ''' SetFilter, and 2 holds the current search, barcode or task condition. Each new selection
    ''' overwrites slot 2, so such conditions replace one another instead of piling up.
    ''' </summary>
    Private c_filter() As String = {"", "", ""}
    ''' <summary>
    ''' Task filter slots: 0 pins the revision, 1 holds the active-only condition, and 2 holds
    ''' whatever the task filter row produces.
    ''' </summary>
    Private c_taskfilter() As String = {"", "", ""}

    ''' <summary>
    ''' Открыть ревизию
    ''' </summary>
    ''' <param name="rev">Объект ревизии</param>
    Public Sub OpenRevision(ByVal rev As Revision)
        c_rev = rev

        ' Both revision conditions are set before any query runs. The item grid is not loaded
        ' here, so it stays empty until a refresh, search, barcode, task click or checkbox change.
        c_filter(0) = "reiRevision = " & c_rev.ID
        c_taskfilter(0) = "retRevision = " & c_rev.ID
        LoadInfo()

        ' The filter row is created after the revision ID is stored, because its FilterUpdated
        ' handler reloads tasks using slot 0.
        c_taskfilterrow = New FilterRow(grdTasks)
        With c_taskfilterrow
            .AddDirectInteger("taskID", "retNumber")
            .AddTextField("taskManager", "mngName")
        End With

        ' Rights are compared with CStr(True), which is the string "True". Any other value hides
        ' both sum columns and the summary row.
        If Rights.GetRight("rev_summ") = CStr(True) Then
            ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmDropSumm,itmOverSumm")
        Else
            itmDropSumm.Visible = False
            itmOverSumm.Visible = False
            SummaryRow1.Visible = False
        End If

        RefreshTasks()

        Me.MdiParent = soldaro.pos.Program.PrimaryWindow
        Me.Show()

        ' A short revision hides the monitor, the parameters and the documents menu, and shows
        ' only the blank-form button. A full revision hides the blank-form button instead. The
        ' default "False" makes a missing setting count as a full revision.
        If c_rev.GetEx("shortrevision", "False") = "True" Then
            btnMonitor.Visible = False
            ToolStripSeparator6.Visible = False
            btnRevisionInfo.Visible = False
            mnuDocuments.Visible = False
            ToolStripSeparator4.Visible = False
        Else
            btnBlank.Visible = False
        End If

        ' Enabling runs after the visibility changes and does not depend on them, so a hidden
        ' button may still end up enabled.
        btnMonitor.Enabled = (Rights.GetRight("rev_monitor") = CStr(True))
        btnRevisionInfo.Enabled = (Rights.GetRight("rev_changeparams") = CStr(True))
        toolTasks.Enabled = (Rights.GetRight("rev_tasks") = CStr(True))
        btnTaskAccept.Enabled = toolTasks.Enabled
        btnTaskPrint.Enabled = toolTasks.Enabled
        mnuDocuments.Enabled = (Rights.GetRight("rev_documents") = CStr(True))

        LoadPlaces()

        ' Cleared last, so checkbox changes from now on trigger a reload.
        c_loading = False
    End Sub

    ''' <summary>
    ''' Загрузить размещения
    ''' </summary>
    Private Sub LoadPlaces()
        ' Active divisions of the revision's warehouse are added under the tree's second top-level
        ' node (index 1), which must already exist. Each node's Tag holds its Devision, which
        ' FillPlaces reads. All places are then read in a single query and grouped in memory per
        ' division.
        Program.Session.ExecuteReader("select * from [dbo].[Devision] where otdWarehouse = " & _
                                      c_rev.Warehouse & " and [otdActive] = 1 order by [otdName]", _
                                      Sub(rdr)
                                          Dim den As Devision
                                          Do While rdr.Read
                                              den = New Devision(rdr)
                                              Dim node As New TreeNode(den.Name)
                                              node.Tag = den
                                              treePlaces.Nodes(1).Nodes.Add(node)
                                          Loop
                                      End Sub, 60)
        Dim places As New List(Of Places)
        ' Every place is loaded here regardless of division. FillPlaces picks the ones belonging
        ' to each division node.
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[Places] order by [plcTitle]")
        Do While reader.Read
            places.Add(New Places(reader))
        Loop
        reader.Close()

        treePlaces.BeginUpdate()
        ' Every child of node 1 must carry a Devision in its Tag, or the assignment in FillPlaces
        ' fails.
        For Each pn As TreeNode In treePlaces.Nodes(1).Nodes
            FillPlaces(pn, places)
        Next
        treePlaces.EndUpdate()

        places = Nothing
    End Sub

    ''' <summary>
    ''' Заполнить размещения
    ''' </summary>
    ''' <param name="node">Узел</param>
    ''' <param name="places">Список размещений</param>
    Private Sub FillPlaces(ByVal node As TreeNode, ByVal places As List(Of Places))
        ' Adds two group nodes under the division: one for top-level places (Parent = 0) with Mode
        ' 0, and one for those with Mode 1. Each top-level place gets its direct children, matched
        ' by Parent alone. Places with other modes are never shown, and nesting stops at two
        ' levels. For example, place 5 with division 3, Mode 1 and Parent 0 goes under the second
        ' group, and place 9 with Parent 5 appears beneath it.
        Dim dev As Devision = node.Tag

        Dim placesHall As TreeNode = node.Nodes.Add("Витрины")
        Dim lst = From en In places Where en.Devision = dev.ID And en.Mode = 0 _
                                                            And en.Parent = 0
        For Each pl In lst
            Dim tn As TreeNode = placesHall.Nodes.Add(pl.Title)
            tn.Tag = pl

            Dim childs = From enp In places Where enp.Parent = pl.ID

            For Each plc In childs
                Dim tnc As TreeNode = tn.Nodes.Add(plc.Title)
                tnc.Tag = plc
            Next
        Next

        Dim placesStelag As TreeNode = node.Nodes.Add("Стеллажи")
        lst = From en In places Where en.Devision = dev.ID And en.Mode = 1 _
                                                           And en.Parent = 0
        For Each pl In lst
            Dim tn As TreeNode = placesStelag.Nodes.Add(pl.Title)
            tn.Tag = pl

            Dim childs = From enp In places Where enp.Parent = pl.ID

            For Each plc In childs
                Dim tnc As TreeNode = tn.Nodes.Add(plc.Title)
                tnc.Tag = plc
            Next
        Next
    End Sub

    ''' <summary>
    ''' Обработка сканирования штрих-кода
    ''' </summary>
    ''' <param name="bd">Параметры сканирования</param>
    Public Sub OnBarcode(ByVal bd As GlobalBarcode.BarcodeDataEventArgs)
        ' A task label has the form "DE:RT:<number>". The third colon-separated part is parsed
        ' with CInt and matched against reiTask, so "DE:RT:42" gives "reiTask = 42". A non-numeric
        ' part throws.
        If bd.Barcode.StartsWith("DE:RT:") Then
            Dim v = Split(bd.Barcode, ":")
            Dim tsk As Integer = CInt(v(2))
            c_filter(2) = "reiTask = " & tsk
            LoadItems()
            bd.Handled = True
        ElseIf bd.Goods.Length > 0 Then
            c_filter(2) = "reiCode in (" & Join(bd.Goods, ",") & ")"
            LoadItems()
            bd.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Загрузка информации
    ''' </summary>
    Private Sub LoadInfo()
        Me.Text = "Ревизия №" & c_rev.ID
        ' Quantity entry and comments become read-only when the revision is either locked or
        ' closed. Unset dates equal Nothing, the default Date.
        If c_rev.LockChanges <> Nothing Then
            itmAdd.ReadOnly = True
            itmComment.ReadOnly = True
        Else
            If c_rev.Closed <> Nothing Then
                itmAdd.ReadOnly = True
                itmComment.ReadOnly = True
            Else
                itmAdd.ReadOnly = False
                itmComment.ReadOnly = False
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' LoadItems calls this first, so the checkbox state always applies. isnull counts items with
    ''' no entries as 0 counted.
    ''' </summary>
    Private Sub SetFilter()
        If chkDiff.Checked Then
            c_filter(1) = "reiCount <> isnull([recCount], 0)"
        Else
            c_filter(1) = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid from scratch. Each row's Tag holds reiID, which AddItem, EditComment,
    ''' ExpandDetails and btnNewTask use. The itmCount and itmDrop cell Tags keep reiCount and
    ''' recCount as numbers, so AddItem can update the row without querying again.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim reader = Program.Session.ExecuteReader("select * from shop_RevisionItems " & _
                                                   mdlSQL.GetFilter(c_filter) & _
                                                   " order by [reiName]", True)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While reader.Read
            Dim row = grdItems.DataRows.AddNew
            row.Tag = reader("reiID")
            ' The code cell stays empty when the code is 0 or negative.
            If reader("reiCode") > 0 Then _
                row.Cells("itmCode").Value = CInt(reader("reiCode"))
            row.Cells("itmArt").Value = CStr(reader("reiArt"))
            row.Cells("itmName").Value = CStr(reader("reiName"))
            row.Cells("itmPrice").Value = CDbl(Math.Round(reader("reiPrice"), 2, MidpointRounding.AwayFromZero))
            Dim count As Double = 0
            ' A zero count shows as a blank cell, but the Tag still holds 0 for later arithmetic.
            If reader("reiCount") <> 0 Then
                count = Math.Round(reader("reiCount"), 2, MidpointRounding.AwayFromZero)
                row.Cells("itmCount").Value = count
            End If
            row.Cells("itmCount").Tag = count
            Dim entry As Double = 0
            ' No counted entries (NULL) is treated as 0.
            If Not IsDBNull(reader("recCount")) Then _
                entry = Math.Round(reader("recCount"), 2, MidpointRounding.AwayFromZero)
            row.Cells("itmDrop").Tag = entry

            ' itmOver shows how far recCount exceeds reiCount, and itmDrop shows the reverse; each
            ' sum is that amount times the price. For example, reiCount 10, recCount 7.5 and price
            ' 4 give itmDrop 2.5 and itmDropSumm 10. When the two are equal, all four cells are
            ' empty.
            If count < entry Then
                row.Cells("itmDrop").Value = Nothing
                row.Cells("itmDropSumm").Value = Nothing
                row.Cells("itmOver").Value = Math.Round(entry - count, 2, MidpointRounding.AwayFromZero)
                row.Cells("itmOverSumm").Value = CDbl(row.Cells("itmOver").Value * row.Cells("itmPrice").Value)
            ElseIf count > entry Then
                row.Cells("itmDrop").Value = Math.Round(count - entry, 2, MidpointRounding.AwayFromZero)
                row.Cells("itmDropSumm").Value = CDbl(row.Cells("itmDrop").Value * row.Cells("itmPrice").Value)
                row.Cells("itmOver").Value = Nothing
                row.Cells("itmOverSumm").Value = Nothing
            Else
                row.Cells("itmDrop").Value = Nothing
                row.Cells("itmDropSumm").Value = Nothing
                row.Cells("itmOver").Value = Nothing
                row.Cells("itmOverSumm").Value = Nothing
            End If

            row.Cells("itmComment").Value = CStr(reader("reiComment"))
            ' The task cell is filled only for items linked to a task. Its Tag holds retID, and it
            ' turns gray once the task has an applied date.
            If Not IsDBNull(reader("reiTask")) Then
                With row.Cells("itmTask")
                    .Tag = reader("retID")
                    .Value = CInt(reader("retNumber"))
                    If Not IsDBNull(reader("retApplyed")) Then _
                        .ForeColor = Color.Gray
                End With
            End If

            row.EndEdit()
        Loop
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub chkDiff_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiff.CheckedChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub grdItems_CurrentColumnChanged(sender As Object, e As EventArgs) Handles grdItems.CurrentColumnChanged
        ' Moving to any column other than the two editable ones redirects focus to the quantity
        ' column. Any exception from that reassignment is ignored.
        If Not (grdItems.CurrentColumn Is itmAdd) And Not (grdItems.CurrentColumn Is itmComment) Then
            Try
                grdItems.CurrentColumn = itmAdd
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The search covers code, article and name at once and replaces slot 2, which drops any
        ' barcode or task filter. An empty box removes the condition.
        If txtSearch.Text.Trim <> "" Then
            c_filter(2) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text.Trim, "reiCode,reiArt,reiName")
        Else
            c_filter(2) = ""
        End If
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and marking it handled stops the key from being processed
        ' further.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user leaves the quantity cell. Only committed, non-zero values (rounded to 2
    ''' places) are stored, each as a new RevisionCount record for the row's item, so entries add up
    ''' rather than replace. Negative values lower the total. The cell is cleared in both outcomes,
    ''' so the next entry starts blank.
    ''' </summary>
    Private Sub AddItem(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column17.EditLeft
        If Not e.Commited Then Exit Sub

        Dim ent As Double = Math.Round(sender.Value, 2, MidpointRounding.AwayFromZero)
        If ent = 0 Then Exit Sub

        Dim rec As Integer = sender.ParentRow.Tag

        Dim fields As New SQL.classSQLCollection
        With fields
            .Add("[recEntry]", rec)
            .Add("[recCount]", ent)
        End With
        Program.Session.Execute("insert into [dbo].[RevisionCount] " & fields.InsertData)
        ' Execute reports failure only through LastException, so its being Nothing is the success
        ' test.
        If Program.Session.LastException Is Nothing Then
            Dim iCount As Double = sender.ParentRow.Cells("itmCount").Tag
            Dim dEntries As Double = sender.ParentRow.Cells("itmDrop").Tag
            ' The new total is compared with the stored reiCount without querying again. For
            ' example, count 10, previous entries 7 and new entry 5 give 12, so itmOver becomes 2
            ' and itmDrop is cleared. These differences are not re-rounded, unlike in LoadItems.
            dEntries += ent
            sender.ParentRow.Cells("itmDrop").Tag = dEntries

            With sender.ParentRow
                If iCount < dEntries Then
                    .Cells("itmDrop").Value = Nothing
                    .Cells("itmDropSumm").Value = Nothing
                    .Cells("itmOver").Value = dEntries - iCount
                    .Cells("itmOverSumm").Value = CDbl(.Cells("itmOver").Value * .Cells("itmPrice").Value)
                ElseIf iCount > dEntries Then
                    .Cells("itmDrop").Value = iCount - dEntries
                    .Cells("itmDropSumm").Value = CDbl(.Cells("itmDrop").Value * .Cells("itmPrice").Value)
                    .Cells("itmOver").Value = Nothing
                    .Cells("itmOverSumm").Value = Nothing
                Else
                    .Cells("itmDrop").Value = Nothing
                    .Cells("itmDropSumm").Value = Nothing
                    .Cells("itmOver").Value = Nothing
                    .Cells("itmOverSumm").Value = Nothing
                End If
            End With

            sender.Value = Nothing
        Else
            sender.Value = Nothing
            UI.Error("Не удалось внести изменения: " & Program.Session.LastException.Message)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user leaves the comment cell. A committed empty edit is saved as an empty
    ''' string on the item's RevisionItems row. On failure, the grid keeps the typed text and an
    ''' error is shown.
    ''' </summary>
    Private Sub EditComment(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column18.EditLeft
        If Not e.Commited Then Exit Sub

        Dim com As String = sender.Value
        If com = Nothing Then com = ""
        Dim rec As Integer = sender.ParentRow.Tag

        Dim fields As New SQL.classSQLCollection
        With fields
            .Add("[reiComment]", com)
        End With
        Program.Session.Execute("update [dbo].[RevisionItems] " & fields.UpdateData & _
                                " where reiID = " & rec)
        If Program.Session.LastException IsNot Nothing Then
            UI.Error("Не удалось сохранить комментарий: " & Program.Session.LastException.Message)
        End If
    End Sub

    Private Sub btnRevisionInfo_Click(sender As Object, e As EventArgs) Handles btnRevisionInfo.Click
        Dim revINfo As New frmRevisionParams
        revINfo.EditParams(c_rev)
    End Sub

    Private Sub btnLockUnlock_Click(sender As Object, e As EventArgs) Handles btnLockUnlock.Click
        ' Reloads first so the toggle works on the stored state, which another user may have
        ' changed. An unset date means unlocked, and locking stamps the current time.
        c_rev.Reload()
        Dim value As Date
        Dim none As Date
        If c_rev.LockChanges = none Then
            value = Now
        Else
            value = none
        End If

        c_rev.LockChanges = value
        If Not c_rev.Save Then UI.Warning("Не удалось сохранить флаг блокировки")
    End Sub

    ''' <summary>
    ''' Loads the item's entry history each time its detail grid expands, and does nothing on
    ''' collapse. The parent row's Tag (reiID) is matched to recEntry, and the place cell stays
    ''' empty when the entry has no place.
    ''' </summary>
    Private Sub ExpandDetails(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim detailGrid As Xceed.Grid.DetailGrid = sender
        If detailGrid.Collapsed Then Exit Sub
        Dim rec As Integer = detailGrid.ParentDataRow.Tag

        Dim reader = Program.Session.ExecuteReader("select * from shop_RevisionEntryHistory " & _
                                                   "where recEntry = " & rec & _
                                                   " order by recID")
        detailGrid.BeginInit()
        detailGrid.DataRows.Clear()
        Do While reader.Read
            Dim row = detailGrid.DataRows.AddNew
            row.Cells("itmRec").Value = CInt(reader("recID"))
            row.Cells("itmDate").Value = CDate(reader("recDate"))
            row.Cells("itmRecCount").Value = CDbl(Math.Round(reader("recCount"), 2, MidpointRounding.AwayFromZero))
            row.Cells("itmAuthor").Value = CStr(reader("mngName"))
            row.Cells("itmRecComment").Value = CStr(reader("recComment"))
            If Not IsDBNull(reader("placeName")) Then _
                row.Cells("itmPlace").Value = CStr(reader("placeName"))

            row.EndEdit()
        Loop
        reader.Close()
        detailGrid.EndInit()
    End Sub

    Private Sub mnuRevision_DropDownOpening(sender As Object, e As EventArgs) Handles mnuRevision.DropDownOpening
        ' Reloads so the menu reflects the current database state. Closing is possible only when
        ' the revision is locked and the user holds rev_close.
        c_rev.Reload()
        If c_rev.LockChanges = Nothing Then
            btnLockUnlock.Text = "Заблокировать ревизию"
            btnCloseRevision.Enabled = False
        Else
            btnLockUnlock.Text = "Разблокировать ревизию"
            btnCloseRevision.Enabled = True
        End If

        ' Without rev_documentsnotclosed, the three document reports are enabled only for a closed
        ' revision. With the right, their enabled state is left unchanged.
        If Rights.GetRight("rev_documentsnotclosed") <> CStr(True) Then
            btnINV3.Enabled = (c_rev.Closed <> Nothing)
            btnINV19.Enabled = (c_rev.Closed <> Nothing)
            btnActIO.Enabled = (c_rev.Closed <> Nothing)
        End If

        btnOpenRev.Enabled = (Rights.GetRight("rev_open") = CStr(True))

        If btnCloseRevision.Enabled Then btnCloseRevision.Enabled = (Rights.GetRight("rev_close") = CStr(True))

        ' Exactly one of Open and Close is visible, depending on whether the revision has a closed
        ' date.
        If c_rev.Closed = Nothing Then
            btnOpenRev.Visible = False
            btnCloseRevision.Visible = True
        Else
            btnOpenRev.Visible = True
            btnCloseRevision.Visible = False
        End If
    End Sub

    Private Sub btnCloseRevision_Click(sender As Object, e As EventArgs) Handles btnCloseRevision.Click
        ' Except for short revisions, closing is refused while dbo.revision_untasked reports any
        ' items whose differences have no task or whose task is not closed. The dialog then does
        ' the actual closing.
        If c_rev.GetEx("shortrevision", "") <> "True" Then
            Dim untasked As Integer = Program.Session.ExecuteScalar("select dbo.revision_untasked(" & c_rev.ID & ")")
            If untasked > 0 Then
                UI.Error("Имеется " & untasked & " позиций по которым не осуществлен разбор расхождений (не сформированы или не закрыты задачи проверки)")
                Exit Sub
            End If
        End If

        Dim frm As New frmRevisionClose
        frm.CloseRevision(c_rev)
    End Sub

    ''' <summary>
    ''' Each document button opens a report file resolved from the working directory, with a single
    ''' parameter "rev" set to the revision ID, as a child of the main window.
    ''' </summary>
    Private Sub btnPrikaz_Click(sender As Object, e As EventArgs) Handles btnPrikaz.Click
        Dim report As New frmReport()

        Dim params As New Collection
        params.Add(New frmReport.ReportSettings.ReportParams("rev", c_rev.ID))

        With report
            .LoadReport(".\reports\repRevisionPrikaz.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnINV3_Click(sender As Object, e As EventArgs) Handles btnINV3.Click
        Dim report As New frmReport()

        Dim params As New Collection
        params.Add(New frmReport.ReportSettings.ReportParams("rev", c_rev.ID))

        With report
            .LoadReport(".\reports\repRevisionINV3.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnINV19_Click(sender As Object, e As EventArgs) Handles btnINV19.Click
        Dim report As New frmReport()

        Dim params As New Collection
        params.Add(New frmReport.ReportSettings.ReportParams("rev", c_rev.ID))

        With report
            .LoadReport(".\reports\repRevisionINV19.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnActIO_Click(sender As Object, e As EventArgs) Handles btnActIO.Click
        Dim report As New frmReport()

        Dim params As New Collection
        params.Add(New frmReport.ReportSettings.ReportParams("rev", c_rev.ID))

        With report
            .LoadReport(".\reports\repRevisionActIO.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub btnMonitor_Click(sender As Object, e As EventArgs) Handles btnMonitor.Click
        Dim wnd As New frmRevisionMonitor
        wnd.ShowMonitor(c_rev)
    End Sub

    ''' <summary>
    ''' The task filter row's condition goes into slot 2, and the task list is reloaded right away.
    ''' </summary>
    Private Sub c_taskfilterrow_FilterUpdated(sender As FilterRow) Handles c_taskfilterrow.FilterUpdated
        c_taskfilter(2) = c_taskfilterrow.GetCurrentFilter
        RefreshTasks()
    End Sub

    ''' <summary>
    ''' The active-only checkbox fills slot 1 with "no applied date". Each row's Tag holds retID,
    ''' which the delete, print, accept and item-filter actions use, and applied tasks are shown in
    ''' gray.
    ''' </summary>
    Private Sub RefreshTasks()
        If chkActiveTask.Checked Then
            c_taskfilter(1) = "retApplyed is null"
        Else
            c_taskfilter(1) = ""
        End If

        Dim reader = Program.Session.ExecuteReader("select * from shop_RevisionTasks " & mdlSQL.GetFilter(c_taskfilter) & _
                                                   " order by retID", False)
        grdTasks.BeginInit()
        grdTasks.DataRows.Clear()
        Do While reader.Read
            Dim row = grdTasks.DataRows.AddNew
            row.Tag = reader("retID")
            row.Cells("taskID").Value = CInt(reader("retNumber"))
            row.Cells("taskManager").Value = CStr(reader("mngName"))
            If Not IsDBNull(reader("retApplyed")) Then
                row.ForeColor = Color.Gray
            End If
            row.EndEdit()
        Loop
        reader.Close()
        grdTasks.EndInit()
    End Sub

    Private Sub btnNewTask_Click(sender As Object, e As EventArgs) Handles btnNewTask.Click
        ' The selected rows' reiIDs are joined into a comma list; rows tagged 11 and 12 give
        ' "11,12". The task grid refreshes only when the dialog reports success. Item rows keep
        ' their old task cells until the next LoadItems.
        If grdItems.SelectedRows.Count = 0 Then
            UI.Warning("Укажите хотябы одну позицию для проверки")
            Exit Sub
        End If


        Dim ids As String = ""
        For Each row As Xceed.Grid.DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & row.Tag
        Next

        Dim task As New frmRevisionTask
        If task.CreateTask(ids, c_rev) Then
            RefreshTasks()
        End If
 
    End Sub

    Private Sub btnTaskDelete_Click(sender As Object, e As EventArgs) Handles btnTaskDelete.Click
        Dim slt As String = ""
        For Each row As Xceed.Grid.DataRow In grdTasks.SelectedRows
            slt &= If(slt = "", "", ",") & row.Tag
        Next
        If slt <> "" Then
            If Not UI.QuestionImportant("Вы действительно хотите удалить выбранную задачу?") Then
                Exit Sub
            End If

            ' Items are unlinked from the tasks in the same batch before the tasks are deleted, so
            ' no item keeps pointing at a removed task.
            Dim query As String = "update [dbo].[RevisionItems] set [reiTask] = null where [reiTask] in (" & slt & ")" & vbCrLf
            query &= "delete from [dbo].[RevisionTasks] where retID in (" & slt & ")"
            Program.Session.Execute(query)
            If Program.Session.LastException IsNot Nothing Then
                UI.Error("Ошибка при удалении задачи")
            Else
                RefreshTasks()
            End If
        End If
    End Sub

    Private Sub btnTaskRef_Click(sender As Object, e As EventArgs) Handles btnTaskRef.Click
        RefreshTasks()
    End Sub

    ''' <summary>
    ''' Clicking a task's number or manager cell filters the item grid to that task through slot 2,
    ''' replacing any search.
    ''' </summary>
    Private Sub ShowTask(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column1.Click, celldataRowTemplate3Column11.Click
        Dim task As Integer = sender.ParentRow.Tag
        c_filter(2) = "reiTask = " & task
        LoadItems()
    End Sub

    ''' <summary>
    ''' On a right click, the menu is placed at the cursor minus the click offset inside the cell,
    ''' plus the row height, so it opens just below the row. For example, cursor (500,300), offset
    ''' (20,5) and height 18 give (480,313). The menu's Tag keeps the clicked cell.
    ''' </summary>
    Private Sub ContextTask(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate3Column1.MouseUp, celldataRowTemplate3Column11.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pos As Point = System.Windows.Forms.Cursor.Position
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height

            With ctxTask
                .Tag = sender
                .Show(pos)
            End With
        End If
    End Sub

#Region "Menu tasks"
    ''' <summary>
    ''' The "rev" parameter here carries the comma list of selected task IDs, not the revision ID.
    ''' </summary>
    Private Sub btnTaskPrint_Click(sender As Object, e As EventArgs) Handles btnTaskPrint.Click
        Dim slt As String = ""
        For Each row As Xceed.Grid.DataRow In grdTasks.SelectedRows
            slt &= If(slt = "", "", ",") & row.Tag
        Next
        If slt <> "" Then
            Dim report As New frmReport()

            Dim params As New Collection
            params.Add(New frmReport.ReportSettings.ReportParams("rev", slt))

            With report
                .LoadReport(".\reports\repRevisionTasks.rpt", Program.Session, params)
                .MdiParent = soldaro.pos.Program.PrimaryWindow
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only data rows are collected. Tasks are stamped with server time, and their rows are removed
    ''' from the grid instead of reloading it, whether or not the active-only filter is on.
    ''' </summary>
    Private Sub btnTaskAccept_Click(sender As Object, e As EventArgs) Handles btnTaskAccept.Click
        If Not UI.Question("Вы действительно хотите пометить выбранные задачи как выполненныне (они будут скрыты)?") Then
            Exit Sub
        End If

        Dim slt As String = ""
        Dim rows As New List(Of Xceed.Grid.DataRow)
        For Each obj As Object In grdTasks.SelectedRows
            If TypeOf obj Is Xceed.Grid.DataRow Then
                slt &= If(slt = "", "", ",") & obj.Tag
                rows.Add(obj)
            End If
        Next

        If slt <> "" Then
            Program.Session.Execute("update [dbo].[RevisionTasks] set [retApplyed] = getdate() where retID in (" & slt & ")")
            If Program.Session.LastException Is Nothing Then
                For Each row In rows
                    row.Remove()
                Next
            Else
                UI.Error("Ошибка")
            End If
        End If
    End Sub
#End Region

    Private Sub btnOnlyRun_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveTask.CheckedChanged
        If c_loading Then Exit Sub
        RefreshTasks()
    End Sub

    ''' <summary>
    ''' The revision's inventory document is found by its GUID. If it exists and is completed, it is
    ''' uncompleted and reloaded to check; if it is still completed, an exception stops the process.
    ''' The document is then cleared. Either throw leaves the revision unchanged, and only after
    ''' that are its closed date and closer reset and saved.
    ''' </summary>
    Private Sub btnOpenRev_Click(sender As Object, e As EventArgs) Handles btnOpenRev.Click
        Dim iwr As New WareDocument(c_rev.GUID)
        If iwr.ID > 0 Then
            If iwr.IsCompleted Then
                iwr.UnCompleteDocument()
                iwr.Reload()
                If iwr.IsCompleted Then
                    Throw New Exception("Инвентаризационная ведомость №" & iwr.ID & " от " & iwr.Date.ToShortDateString & " уже проведена, перед повторным закрытием необходимо ее аннулировать.")
                End If
            End If

            If Not iwr.Clear Then
                Throw New Exception("Не удалось очистить ведомость")
            End If
        End If

        With c_rev
            .Closed = Nothing
            .Closer = Nothing

            If .Save() Then
                .Reload()
            Else
                UI.Alert("Не удалось открыть ревизию.")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Opens the blank counting form report. Its button is visible only for short revisions.
    ''' </summary>
    Private Sub btnBlank_Click(sender As Object, e As EventArgs) Handles btnBlank.Click
        Dim report As New frmReport()

        Dim params As New Collection
        params.Add(New frmReport.ReportSettings.ReportParams("rev", c_rev.ID))

        With report
            .LoadReport(".\reports\repRevisionBlank.rpt", Program.Session, params)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
End Class
