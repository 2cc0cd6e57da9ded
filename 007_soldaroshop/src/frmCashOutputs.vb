' Lists cash operations from the cash_Outputs view in a grid and lets the user add, edit, delete,
' apply, un-apply and collect them. The query's WHERE clause comes from the seven-slot c_filter
' array: SetFilter refills most slots from user rights and the form's controls, while the type
' tree and the search box set their own slots. LoadItems always calls SetFilter before it queries,
' so every change handler only needs to call LoadItems. BuildModes fills the type tree and the Add
' menu, and BuildWarehouses fills the shop list. The shared c_loading flag makes change handlers
' return early while controls are being filled from code.
Imports soldaro.pos
Imports soldaro.services
Imports System.Collections.Specialized
Imports taa.ui
Imports Xceed.Grid


Public Class frmCashOutputs
    ''' <summary>
    ''' Slots: 0 scope (division, warehouse or author), 1 type-tree choice, 2 unapplied only, 3 date
    ''' range, 4 real/not-real view, 5 hide collected, 6 search text. An empty slot is how the code
    ''' expresses "no condition". Slot 2's initial text is overwritten by SetFilter before the first
    ''' query runs.
    ''' </summary>
    Dim c_filter() As String = {"", "", "[outApply] is null", "", "", "", ""}
    ''' <summary>
    ''' Starts True so change events raised while the form is being filled do not each reload the
    ''' grid. Load clears it at the end.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Rebuilds slots 0, 2, 3, 4 and 5 and leaves slots 1 and 6 unchanged, because FilterBy and
    ''' txtSearch_KeyPress own those. It also applies rights to control states on every call.
    ''' </summary>
    Private Sub SetFilter()
        ' "self" limits rows to the current division and "my" limits them to rows written by the
        ' current manager, and both lock the combo boxes. Any other value takes the scope from the
        ' shop and division combos.
        Select Case Rights.GetRight("cash_scope")
            Case "self"
                cmbShop.Enabled = False
                cmbDevision.Enabled = False
                c_filter(0) = "otdID = " & CurrentDevision.ID
            Case "my"
                cmbShop.Enabled = False
                cmbDevision.Enabled = False
                ' Single quotes are doubled so that the UID text stays a valid SQL string literal.
                c_filter(0) = "outAuthor = '" & ManagersService.CurrentManager.UID.ToString().Replace("'", "''") & "'"
            Case Else
                ' The first shop entry is not a Warehouse, because BuildWarehouses only appends
                ' Warehouse objects after it. Choosing that entry therefore means "all shops".
                If TypeOf cmbShop.SelectedItem Is Warehouse Then
                    cmbDevision.Enabled = True
                    If TypeOf cmbDevision.SelectedItem Is Devision Then
                        ' A chosen division takes precedence over its shop. The "Все отделы"
                        ' string entry is not a Devision, so it falls back to the warehouse
                        ' filter.
                        c_filter(0) = "otdID = " & cmbDevision.SelectedItem.ID
                    Else
                        c_filter(0) = "whID = " & cmbShop.SelectedItem.ID
                    End If
                Else
                    c_filter(0) = ""
                    ' The division reset runs under c_loading so that cmbDevision's change handler
                    ' does not call LoadItems again from inside SetFilter. Afterwards the flag is
                    ' set to False whatever its earlier value was.
                    c_loading = True
                    cmbDevision.SelectedIndex = 0
                    cmbDevision.Enabled = False
                    c_loading = False
                End If
        End Select
        If chkUnApllyed.Checked Then
            c_filter(2) = "[outApply] is null"
        Else
            c_filter(2) = ""
        End If
        ' The end date gets 23:59:59 so that operations made during the last chosen day are
        ' included. Both dates use the culture-independent yyyyMMdd format.
        c_filter(3) = "outCreated between '" & calBegin.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "' and '" & calEnd.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59'"

        ' "no" always hides the sum row and "all" always shows it. Any other value shows it only
        ' while the unapplied-only box is checked: for example, "own" with the box unchecked hides
        ' it.
        If Rights.GetRight("cash_viewsumm") <> "no" Then
            If chkUnApllyed.Checked = False And Rights.GetRight("cash_viewsumm") <> "all" Then
                rowSum.Visible = False
            Else
                rowSum.Visible = True
            End If
        Else
            rowSum.Visible = False
        End If

        ' Index 0 shows every row, index 1 shows only rows with outtReal = 1, and index 2 shows
        ' only rows with outtReal = 0.
        Select Case cmbView.SelectedIndex
            Case 1
                c_filter(4) = "outtReal = 1"
            Case 2
                c_filter(4) = "outtReal = 0"
            Case Else
                c_filter(4) = ""
        End Select

        ' When this right is set, the hide-collected box is forced on and locked. This is
        ' re-applied on every call, so the user cannot turn it off.
        If Rights.GetRight("kkm_notcassedonly") = "True" Then
            chkHideIncassed.Checked = True
            chkHideIncassed.Enabled = False
        End If

        If chkHideIncassed.Checked Then
            c_filter(5) = "[outIncassation] is null"
        Else
            c_filter(5) = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds a "Специальные" branch tagged "&lt;EX&gt;" that holds one child per special type,
    ''' sorted by name. Each special type also gets an Add-menu entry, enabled only by its own
    ''' cashex_&lt;ID&gt; right. The type IDs those special types handle are gathered so the
    ''' ordinary list below can exclude them.
    ''' </summary>
    Private Sub BuildModes()
        Dim modes As String = ""
        Dim exModes As TreeNode = treeTypes.Nodes.Add("Специальные")
        exModes.Tag = "<EX>"
        For Each et As CashExType In (From ct In CashEx.CashExTypes Order By ct.Name Select CType(ct, CashExType))
            Dim etNode As TreeNode = exModes.Nodes.Add(et.Name)
            etNode.Tag = et
            etNode = Nothing
            Dim mi As ToolStripItem = mnuAdd.DropDownItems.Add(et.Name)
            mi.Tag = et
            mi.Image = et.Icon
            mi.Enabled = Rights.GetRight("cashex_" & et.ID) = "True"
            mi = Nothing
            For Each i As Integer In et.HandledIDs
                modes &= If(modes = "", "", ",") & i
            Next
        Next
        ' With no handled IDs, -1 is put in the list so that "not outtID in (-1)" is still valid
        ' SQL.
        If modes = "" Then
            modes = -1
        End If

        mnuAdd.DropDownItems.Add(New ToolStripSeparator)

        ' Slot 1 keeps only types for the current division's point type or general types, and the
        ' cash_fulllist right removes that limit. Slot 2 excludes the types that special handlers
        ' own, and slot 3 keeps only visible types.
        Dim filters() As String = {"", "([outtPointType] = " & CurrentDevision.Type & " or [outtPointType] is null)", "not outtID in (" & modes & ")", "outtVisible=1"}
        If Rights.GetRight("cash_fulllist") = "True" Then
            filters(1) = ""
        End If
        ' Sorting by ISNULL(outtPointType, -2) keeps types of the same point type next to each
        ' other. The grouping loop below relies on this, because it starts a new node only when
        ' PointType changes.
        Dim sqlTypes As SessionReader = Session.ExecuteReader("select * from [dbo].[CashOutputsType]  " & _
              mdlSQL.GetFilter(filters) & _
                " order by ISNULL(outtPointType, -2), [outtTitle]", False, Nothing)
        ' g holds the current group's point type. A group node is added to the tree only once the
        ' next group starts, or after the loop for the last one.
        Dim g As Integer = -2
        Dim n As TreeNode = Nothing
        While sqlTypes.Read
            Dim t As New CashOutputsType(sqlTypes)
            If t.PointType <> g Then
                g = t.PointType
                If n IsNot Nothing Then
                    treeTypes.Nodes.Add(n)
                End If
                ' General types go under "Общее" with a Nothing tag, which FilterBy turns into
                ' "outtPointType is null". Every other group is tagged with its PointType, looked
                ' up by its ID as a string key.
                If t.PointType = -1 Then
                    n = New TreeNode("Общее")
                    n.Tag = Nothing
                Else
                    Dim po As PointType = CType(PointTypes(CStr(t.PointType)), PointType)
                    n = New TreeNode(po.Name)
                    n.Tag = po
                End If
            End If

            Dim i As New TreeNode(t.Title)
            i.Tag = t
            n.Nodes.Add(i)

            ' All listed types appear in the tree, but external types never get an Add entry.
            ' Other types get one only for the division's own point type, for general types, or
            ' with the full-list right.
            If t.External = False Then
                If t.PointType = CurrentDevision.Type Or t.PointType = -1 Or Rights.GetRight("cash_fulllist") = "True" Then
                    mnuAdd.DropDownItems.Add(t.Title).Tag = t
                End If
            End If
        End While
        sqlTypes.Close()
        If n IsNot Nothing Then
            treeTypes.Nodes.Add(n)
        End If
    End Sub
    ''' <summary>
    ''' With the "shop" scope, only the current division's warehouse is loaded. Count = 2 means
    ''' exactly one warehouse was added after the first entry, so it is preselected and locked.
    ''' </summary>
    Private Sub BuildWarehouses()
        Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
             If(Rights.GetRight("cash_scope") = "shop", "where whID = " & CurrentDevision.Warehouse, "") & _
             " order by [whName]", _
             Sub(sqlRead)
                 While sqlRead.Read
                     Me.cmbShop.Items.Add(New Warehouse(sqlRead))
                 End While
             End Sub, 60)
        If cmbShop.Items.Count = 2 Then
            cmbShop.SelectedIndex = 1
            cmbShop.Enabled = False
        Else
            cmbShop.SelectedIndex = 0
        End If
    End Sub
    Private Sub LoadItems()
        SetFilter()
        ' Ordered by creation time. The old rows are cleared only after the query has run.
        Dim rd As SessionReader = Session.ExecuteReader("select * from cash_Outputs " & mdlSQL.GetFilter(c_filter) & " order by outCreated", False, Nothing)
        grdItems.DataRows.Clear()
        Do While rd.Read
            Dim drCash As DataRow = grdItems.DataRows.AddNew()
            ' The row's Tag holds outID. Editme, delete, apply, un-apply and collection all read
            ' selected IDs from here.
            drCash.Tag = rd!outID
            ' The lock icon marks rows of external types or locked rows. These are the same
            ' conditions the delete query uses to refuse rows.
            If rd!outtExternal Or rd!outLocked Then
                drCash.Cells("itmLock").Value = My.Resources.lock
            End If
            drCash.Cells("itmID").Value = CInt(rd!outID)
            ' Converting to a short date string and back drops the time of day, so the cell holds
            ' midnight of the creation date.
            drCash.Cells("itmDate").Value = CDate(CDate(rd!outCreated).ToShortDateString)
            If IsDBNull(rd!whName) = False Then
                drCash.Cells("itmWarehouse").Value = CStr(rd!whName)
            End If
            If IsDBNull(rd!otdName) = False Then
                drCash.Cells("itmDevision").Value = CStr(rd!otdName)
            End If
            If IsDBNull(rd!contID) = False Then
                drCash.Cells("itmCont").Value = CInt(rd!contID)
            End If
            ' The amount goes to one of three columns. outtIO 0 with outtReal 0 goes to
            ' itmFakeSumm, and IO 1 with real 0 goes to itmOuts. Real 1 with IO 1, and every other
            ' combination, goes to itmSumm, shown in blue when IO is 0. The summary row created in
            ' Load totals these three columns.
            If rd!outtIO = 0 And rd!outtReal = 0 Then

                drCash.Cells("itmFakeSumm").Value = CDbl(rd!outSumm)
            ElseIf rd!outtReal = 0 And rd!outtIO = 1 Then
                drCash.Cells("itmOuts").Value = CDbl(rd!outSumm)
            ElseIf rd!outtReal = 1 And rd!outtIO = 1 Then
                drCash.Cells("itmSumm").Value = CDbl(rd!outSumm)
            Else
                If rd!outtIO = 0 Then
                    drCash.Cells("itmSumm").ForeColor = Color.RoyalBlue
                End If
                drCash.Cells("itmSumm").Value = CDbl(rd!outSumm)
            End If

            drCash.Cells("itmMode").Value = CStr(rd!outtTitle)
            drCash.Cells("itmComment").Value = CStr(rd!outComment)
            drCash.Cells("itmAuthor").Value = CStr(rd!mngName)
            If IsDBNull(rd!outIncassation) = False Then
                drCash.Cells("itmIncass").Value = CInt(rd!outIncassation)
            End If
            If IsDBNull(rd!outApply) = False Then
                drCash.Cells("itmApply").Value = CDate(rd!outApply)
                drCash.Cells("itmWho").Value = CStr(rd!appName)
            End If
            drCash.EndEdit()
            drCash = Nothing
        Loop
        rd.Close()

    End Sub
    ''' <summary>
    ''' The first LoadItems runs before the tree and the shop list are built. The rest of the setup
    ''' applies rights to the controls.
    ''' </summary>
    Private Sub frmCashOutputs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
        BuildModes()
        BuildWarehouses()
        Dim selrows As New ExceedEx.SelectedSummaryRow(grdItems, "itmSumm,itmOuts,itmFakeSumm")
        If Rights.GetRight("cash_unapled") <> "True" Then
            chkUnApllyed.Enabled = False
        End If
        cmbView.SelectedIndex = 0
        ' "all" leaves the start date open, while "30days" and "5days" set the earliest allowed
        ' start date. Any other value keeps the start at today or later and locks both date
        ' pickers.
        Select Case Rights.GetRight("cash_collapsed")
            Case "all"

            Case "30days"
                calBegin.MinDate = Today.AddDays(-30)
            Case "5days"
                calBegin.MinDate = Today.AddDays(-5)
            Case Else
                calBegin.MinDate = Today
                calBegin.Enabled = False
                calEnd.Enabled = False
        End Select
        If Rights.GetRight("cash_directapply") = "True" Then
            btnApply.Visible = True
            btnUnAccept.Visible = True
        Else
            btnApply.Visible = False
            btnUnAccept.Visible = False
        End If
        ' From this point on, each control change handler reloads the grid.
        c_loading = False
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    ''' <summary>
    ''' The clicked item's Tag chooses the editor. The separator and other untagged items match
    ''' neither branch and do nothing. The grid is reloaded only when the editor reports success.
    ''' </summary>
    Private Sub mnuAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAdd.DropDownItemClicked
        If TypeOf e.ClickedItem.Tag Is CashOutputsType Then
            Dim coType As CashOutputsType = CType(e.ClickedItem.Tag, CashOutputsType)
            Dim c As New frmCashoutputCreate
            If c.CreateNew(coType) Then
                LoadItems()
            End If
        ElseIf TypeOf e.ClickedItem.Tag Is CashExType Then
            Dim et As CashExType = CType(e.ClickedItem.Tag, CashExType)
            ' Passing Nothing asks the special type to create a new operation rather than edit an
            ' existing one.
            If et.Edit(Nothing) Then
                LoadItems()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Index 0 is the string "Все отделы", which SetFilter treats as "whole warehouse". Selecting
    ''' it raises cmbDevision's change event, so callers hold c_loading True while this runs.
    ''' </summary>
    Private Sub LoadDevisions()
        cmbDevision.Items.Clear()
        cmbDevision.Items.Add("Все отделы")
        Session.ExecuteReader("select * from [dbo].[Devision] where [otdWarehouse] = " & cmbShop.SelectedItem.ID, _
                              Sub(sqlRead)
                                  While sqlRead.Read
                                      Dim nd As New Devision(sqlRead)
                                      Me.cmbDevision.Items.Add(nd)
                                  End While
                              End Sub, 60)
        cmbDevision.SelectedIndex = 0
    End Sub
    Private Sub cmbShop_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShop.SelectedIndexChanged
        If c_loading Then
            Exit Sub
        End If
        ' The divisions are refilled under c_loading so that the division handler does not reload
        ' the grid. The grid is then reloaded once, including when the "all shops" entry was
        ' chosen.
        c_loading = True
        If TypeOf cmbShop.SelectedItem Is Warehouse Then
            LoadDevisions()
        End If
        c_loading = False
        LoadItems()
    End Sub
    Private Sub cmbDevision_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDevision.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub
    ''' <summary>
    ''' A double-click on the number cell opens the editor. Handler 0 means the standard form; any
    ''' other value is the ID of the special type that handles it.
    ''' </summary>
    Private Sub Editme(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' sender is the clicked cell, and its row's Tag is the outID set in LoadItems. The
        ' operation's type is loaded to read its Handler.
        Dim co As New CashOutputs(CType(sender.ParentRow.Tag, Integer), Nothing)
        Dim ct As New CashOutputsType(co.Type, Nothing)
        If ct.Handler = 0 Then
            Dim c As New frmCashoutputCreate
            If c.Edit(co) Then
                LoadItems()
            End If
        Else
            ' Special types are keyed by their handler ID as a string.
            Dim et As CashExType = CType(CashEx.CashExTypes(CStr(ct.Handler)), CashExType)
            If et.Edit(co) Then
                LoadItems()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletion has two steps. First it reads the selected rows that meet the same conditions as
    ''' the final delete. Then it gathers each matching special type's delete script, and the plain
    ''' delete is added last. For example, if rows 5 and 7 are selected and 7 is already applied,
    ''' only row 5 gets scripts and is deleted.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If UI.QuestionImportant("Вы уверены что хотите удалить выбранные операции?", Nothing) = False Then
            Exit Sub
        End If
        Dim toDel As String = ""
        For Each drCash As DataRow In grdItems.SelectedRows
            toDel &= If(toDel = "", "", ",") & drCash.Tag
        Next
        If toDel = "" Then
            Exit Sub
        End If
        Dim cos As New List(Of CashOutputs)
        ' A row qualifies only if it is unapplied, not collected, not locked (or written by the
        ' current login), and not of an external type. Without cash_delall it must also be the
        ' current login's own row.
        Dim rd As SessionReader = Session.ExecuteReader("select * from [dbo].[CashOutputs] where [outID] in (" & toDel & ") and [outApply] is null and [outIncassation] is null and (outLocked = 0 or outAuthor = suser_sname()) and outType not in (select [outtID] from [dbo].[CashOutputsType] where [outtExternal] = 1)" & If(Rights.GetRight("cash_delall") <> "True", " and [outAuthor] = '" & Session.CurrentLogin.Login.ToString().Replace("'", "''") & "'", ""), False, Nothing)
        Do While rd.Read
            cos.Add(New CashOutputs(rd))
        Loop
        rd.Close()

        Dim s As New StringCollection
        For Each co As CashOutputs In cos
            For Each ta As CashExType In CashEx.CashExTypes
                ' Every special type whose HandledIDs contain the row's type adds its script, and
                ' an empty script adds nothing.
                If ta.HandledIDs.Contains(co.Type) Then
                    Dim txtDelete As String = ta.DeleteScript(co)
                    If txtDelete <> "" Then s.Add(txtDelete)
                End If
            Next

        Next

        Dim filters() As String

        ' Slot 2 stays empty, and so adds no condition, when the user has cash_delall.
        filters = New String() {"[outID] in (" & toDel & ")", "outType not in (select [outtID] from [dbo].[CashOutputsType] where [outtExternal] = 1)", "", _
                                "[outApply] is null", "[outIncassation] is null", "(outLocked = 0 or outAuthor = suser_sname())"}
        If Rights.GetRight("cash_delall") <> "True" Then
            filters(2) = "[outAuthor] = '" & Session.CurrentLogin.Login.ToString().Replace("'", "''") & "'"
        End If


        s.Add("delete from [dbo].[CashOutputs]  " & mdlSQL.GetFilter(filters))

        ' On failure the message shows Session.LastException, and the grid keeps its old rows.
        If Session.ExecuteCollection(s, False) Then
            LoadItems()
        Else
            UI.Error("Не удалось удалить выбранные операции: " & Session.LastException.Message, Nothing)
        End If
    End Sub
    Private Sub chkUnApllyed_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnApllyed.CheckedChanged
        If c_loading Then
            Exit Sub
        End If
        LoadItems()
    End Sub
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' The right is checked again here, not only through the button's visibility.
        If Rights.GetRight("cash_directapply") <> "True" Then
            UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim ids As String = ""
        For Each d As DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & d.Tag
        Next
        If ids = "" Then Exit Sub
        If Not UI.Question("Принять выбранные документы?", Nothing) Then
            Exit Sub
        End If
        ' Only rows that are still unapplied are changed, so rows already applied keep their
        ' original time and applier.
        Session.Execute("update [dbo].[CashOutputs] set [outApply] = getdate(), [outApplyer] = suser_sname() " & _
                        "where [outID] in (" & ids & ") and  outApply is null", False, Nothing)
        If Session.LastException IsNot Nothing Then
            UI.Warning("Ошибка установки флага принятия документа", Nothing)
            Exit Sub
        Else
            LoadItems()
        End If
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        If Rights.GetRight("cash_directapply") <> "True" Then
            UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim ids As String = ""
        For Each d As DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & d.Tag
        Next
        If ids = "" Then Exit Sub
        If Not UI.Question("Вернуть выбранные документы?", Nothing) Then
            Exit Sub
        End If
        ' The reverse of btnApply_Click: it clears both the apply time and the applier on applied
        ' rows.
        Session.Execute("update [dbo].[CashOutputs] set [outApply] = NULL, [outApplyer] = NULL " & _
                        "where [outID] in (" & ids & ") and  outApply is not null", False, Nothing)
        If Session.LastException IsNot Nothing Then
            UI.Warning("Ошибка установки флага принятия документа", Nothing)
            Exit Sub
        Else
            LoadItems()
        End If
    End Sub
    Private Sub cmbView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbView.SelectedIndexChanged
        If c_loading Then
            Exit Sub
        End If
        LoadItems()
    End Sub
    Private Sub btnIncass_Click(sender As Object, e As EventArgs) Handles btnIncass.Click
        If grdItems.SelectedRows.Count = 0 Then
            UI.Warning("Необходимо выбрать записи (реальные денежные средства), чтобы инкассировать их.", Nothing)
            Exit Sub
        End If
        Dim ids As String = ""
        For Each d As DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & d.Tag
        Next
        If ids = "" Then Exit Sub
        Dim countIncass As Integer
        ' The count uses the same conditions as the later update (real, not collected, unapplied),
        ' so a collection package is created only when at least one row will join it.
        countIncass = CInt(Session.ExecuteScalar("select count(*) from cash_Outputs where outID in (" & ids & ") and outtReal = 1 and outIncassation is null and outApply is null", False, Nothing))

        If countIncass = 0 Then
            UI.Warning("Среди выбранных записей нет ни одной которую можно инкассировать", Nothing)
            Exit Sub
        End If
        ' Saving the new collection gives it an ID, and the qualifying selected rows are then
        ' linked to that ID. For example, if three rows are selected and one is not real and one
        ' is applied, one package is created and one row is linked.
        Dim inc As New CashIncassation(0, Nothing)
        If inc.Save(Nothing) Then
            Session.Execute("update CashOutputs set outIncassation = " & inc.ID & _
                " where outID in (select outID from cash_Outputs where outID in (" & ids & ") and outtReal = 1 and outIncassation is null and outApply is null)", False, Nothing)

            If Session.LastException IsNot Nothing Then
                UI.Warning("Ошибка при прикрелении записей к инкассации", Nothing)
                Exit Sub
            Else
                LoadItems()
            End If
        Else
            UI.Error("Не удалось создать пакет инкассации, попробуйте поздее", Nothing)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Shared by both date pickers.
    ''' </summary>
    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        If c_loading Then
            Exit Sub
        End If
        LoadItems()
    End Sub
    Private Sub ShowInc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column110.DoubleClick
        If sender.Value <> Nothing Then
        End If
    End Sub
    Private Sub chkHideIncassed_CheckedChanged(sender As Object, e As EventArgs) Handles chkHideIncassed.CheckedChanged
        If c_loading Then
            Exit Sub
        End If
        LoadItems()
    End Sub
    ''' <summary>
    ''' Uses the node under the mouse pointer rather than the tree's selection. A click on empty
    ''' space clears slot 1, so all types are shown.
    ''' </summary>
    Private Sub FilterBy(sender As Object, e As MouseEventArgs) Handles treeTypes.MouseUp
        Dim n As TreeNode = treeTypes.GetNodeAt(e.X, e.Y)

        Dim filter As String = ""
        If n IsNot Nothing Then
            If n.Tag Is Nothing Then
                filter = "outtPointType is null"
            ElseIf TypeOf n.Tag Is String AndAlso n.Tag = "<EX>" Then
                Dim ids As String = ""
                For Each ct As CashExType In (From ect In CashEx.CashExTypes Order By ect.Name Select CType(ect, CashExType))
                    For Each i In ct.HandledIDs
                        ids &= If(ids = "", "", ",") & i
                    Next
                Next
                If ids <> "" Then
                    filter = "outtID in (" & ids & ")"
                End If
            ElseIf TypeOf n.Tag Is CashExType Then
                Dim ct As CashExType = CType(n.Tag, CashExType)
                Dim ids As String = ""
                For Each i In ct.HandledIDs
                    ids &= If(ids = "", "", ",") & i
                Next
                If ids <> "" Then
                    filter = "outtID in (" & ids & ")"
                End If
            ElseIf TypeOf n.Tag Is PointType Then
                filter = "outtPointType = " & n.Tag.ID
            ElseIf TypeOf n.Tag Is CashOutputsType Then
                filter = "outtID = " & n.Tag.ID
            End If
        Else
            filter = ""
        End If
        ' The grid is reloaded only when the condition changes, so clicking the same node again
        ' does not query again.
        If filter <> c_filter(1) Then
            c_filter(1) = filter
            LoadItems()
        End If
    End Sub
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Only Enter applies the search, and marking the key as handled stops it from reaching the
        ' text box. An empty box clears slot 6, and other text is matched against outID and
        ' outComment.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If txtSearch.Text = "" Then
                c_filter(6) = ""
            Else
                c_filter(6) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "outID,[outComment]")
            End If
            LoadItems()
        End If
    End Sub
End Class
