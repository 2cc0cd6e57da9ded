' Shows the asset journal: a tree of warehouses and their divisions on one side and a grid of
' assets on the other, with menus to add, edit, copy, delete, move and retype assets and to print
' reports. The asset query's WHERE clause is assembled by services.GetFilter from the five slots
' of c_filter, and each slot has its own owner: SetFilter sets slots 0 and 1, the filter row sets
' slot 2, LoadTypes sets slot 3 and a tree click sets slot 4. LoadItems rebuilds the grid from
' that array, so every action that changes data or filters ends by calling it. The form's Load
' handler fills every slot before the first LoadItems, and c_loading holds back event-driven
' reloads until setup is done. Each grid row's Tag holds the asset's actID, and the context menu
' keeps the clicked cell in ctxEntry.Tag, which is how the menu handlers find their asset.
Imports soldaro.pos
Imports soldaro.shop

Public Class frmJournal

    ' Загрузка допустимых типов активов
    Private Sub LoadTypes()
        ' Builds the add menus, the change-type menu and the visible-types condition from the
        ' per-type rights. A type with a create right goes to the root menu, the child menu or
        ' both, depending on DevicePosition. Every type is offered in btnChangeType, whatever
        ' rights the user has.
        Dim c_accessTypes As String = ""
        For Each curtype As DeviceType In DeviceType.DeviceTypes
            If Rights.GetRight("act_create_" & curtype.ID) = "True" Then
                If curtype.DevicePosition = DeviceType.DevicePositions.posRootOnly _
                    Or curtype.DevicePosition = DeviceType.DevicePositions.posBoth _
                    Then
                    btnAdd.DropDownItems.Add(curtype.Name).Tag = curtype
                End If
                If curtype.DevicePosition = DeviceType.DevicePositions.posChildOnly _
                    Or curtype.DevicePosition = DeviceType.DevicePositions.posBoth _
                    Then
                    btnAddChild.DropDownItems.Add(curtype.Name).Tag = curtype
                End If
            End If

            ' The IDs of visible types are joined with commas, for example types 2 and 5 give
            ' "2,5", which becomes "actType in (2,5)".
            If Rights.GetRight("act_visible_" & curtype.ID) = "True" Then
                c_accessTypes &= If(c_accessTypes = "", "", ",") & curtype.ID
            End If

            btnChangeType.DropDownItems.Add(curtype.Name).Tag = curtype
        Next

        If c_accessTypes <> "" Then
            c_filter(3) = "actType in (" & c_accessTypes & ")"
        Else
            ' With no visible type, slot 3 becomes a condition that no row can meet, so the grid
            ' stays empty.
            c_filter(3) = "1=2"
        End If
        If Rights.GetRight("act_nodriectadd") = "True" Then
            btnAdd.Enabled = False
            btnAddChild.Enabled = False
        End If
    End Sub

    ' Построение дерева объектов
    Private c_filter() As String = {"actParent is null", "", "", "", ""}
    ''' <summary>
    ''' c_filter slots: 0 is the hierarchy condition, 1 the journal level, 2 the filter row, 3 the
    ''' visible types and 4 the tree selection. c_selectedobj holds the Tag of the last clicked tree
    ''' node, either a Warehouse or a Devision, and is used to pre-fill new assets.
    ''' </summary>
    Private c_selectedobj As Object = Nothing
    ''' <summary>
    ''' Fills treeObject with one node per warehouse and one child node per division. It only adds
    ''' nodes, so calling it a second time would duplicate them.
    ''' </summary>
    Private Sub BuildTree()
        Dim conds() As String = {
            "",
            "otdActive = 1"
        }
        ' The journal-level right limits the divisions shown. "self" gives a condition no row
        ' meets, so the tree is empty. A value not listed here leaves the condition empty.
        Select Case Rights.GetRight("act_journallevel")
            Case "self" : conds(0) = "1 = 2"
            Case "dev" : conds(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop" : conds(0) = "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : conds(0) = ""
        End Select

        ' The sa login sees every division, including inactive ones, because both conditions are
        ' cleared.
        If publicdata.Session.CurrentLogin.Login = "sa" Then
            conds(0) = ""
            conds(1) = ""
        End If

        Dim ord As services.SessionReader = publicdata.Session.ExecuteReader("select * from [dbo].[Warehouse]
            inner join [dbo].[Devision] on otdWarehouse = whID 
            " & services.GetFilter(conds) & "
            order by [whShotName], otdName", True)
        Dim wnode As TreeNode = Nothing, curwh As Integer = 0
        Do While ord.Read
            Dim curdev As shop.Devision
            ' Rows arrive sorted by warehouse, so a change of whID starts a new warehouse node,
            ' and the finished previous node is added to the tree first. This grouping needs all
            ' rows of one warehouse to arrive together.
            If ord("whID") <> curwh Then
                curwh = ord("whID")
                If Not wnode Is Nothing Then treeObject.Nodes.Add(wnode)
                Dim zWh As New Warehouse(ord)
                Dim zNode As New TreeNode(ord("whName"))
                zNode.Tag = zWh
                wnode = zNode
            End If
            curdev = New shop.Devision(ord)
            Dim curnode As New TreeNode(curdev.Name)
            curnode.Tag = curdev
            wnode.Nodes.Add(curnode)
        Loop
        ord.Close()
        ' The last warehouse node is never closed by a whID change inside the loop, so it is added
        ' here.
        If Not wnode Is Nothing Then treeObject.Nodes.Add(wnode)
    End Sub

    ' ЗАКРЫТЬ
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Dim WithEvents c_filterrow As exceed.FilterRow

    ''' <summary>
    ''' True until the Load handler ends. The filter-row and flat-mode handlers check it so they do
    ''' not reload the grid while setup is still running.
    ''' </summary>
    Dim c_loading As Boolean = True
    Private Sub frmJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctrlImges.Scope = 1

        ' Нарисовка дерева объектов
        services.TreeViewEx.AttachHighlighter(treeObject)
        ' The tree is built before any filtering. It is independent of c_filter and is built only
        ' once.
        BuildTree()

        ' Настройка фильтрации
        c_filterrow = New exceed.FilterRow(grdItems)
        With c_filterrow
            .BatchBegin()
            ' Each call maps a grid column to the SQL expression used for its condition. The count
            ' range compares isnull(aioEnds,0), so an asset with no balance row counts as 0.
            .AddDirectInteger("itmID", "actID")
            .AddTextField("itmNumber", "[actExternalNumber]")
            .AddTextField("itmTitle", "[actTitle]")
            .AddTextField("itmSerial", "[actSerial]")
            With .AddRangeDouble("itmCount", "isnull(aioEnds,0)")
                .Min = 0
                .ValueMin = 0.01
                .HaveMin = True
                .Max = 1000000
            End With
            .ChangeDouble("itmCount")
            .AddTextField("itmShop", "[whName]")
            .AddTextField("itmDevision", "[otdName]")
            .AddTextField("itmManager", "[molName]")
            .AddTextField("itmAuthor", "[mngName]")
            .AddTextField("itmComment", "[actComment]")
            .AddTextField("itmType", "[dscName]")
            .AddTextField("itmPlace", "[actPlace]")
            .AddBoolean("itmFree", "actFree")
            .ChangeDouble("itmCount")
            ' Slot 2 is read once here, after the batch ends. Later changes reach it through
            ' FilterUpdated, which is ignored until c_loading is cleared.
            .BatchEnd(False)
        End With
        c_filter(2) = c_filterrow.GetCurrentFilter()

        ' Добавление суммирования
        If Rights.GetRight("act_journal_summ") = "True" Then services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmCost,itmCount,itmIncluded,itmSumm")

        ' Загрузка допустимых типов активов
        LoadTypes()

        LoadItems()

        btnChangeType.Enabled = Rights.GetRight("act_changetype") = "True"
        btnPrint.Enabled = Rights.GetRight("act_prints") = "True"
        btnDelete.Enabled = Rights.GetRight("act_delete") = "True"

        c_loading = False
    End Sub

    ''' <summary>
    ''' Rewrites slots 0 and 1 on every load. Slot 1 follows the same journal-level right as the
    ''' tree, but here any other value, including "self", gives no rows. Flat mode drops "actParent
    ''' is null", so nested assets are listed as well.
    ''' </summary>
    Private Sub SetFilter()
        Select Case Rights.GetRight("act_journallevel")
            Case "dev" : c_filter(1) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop" : c_filter(1) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            Case "all" : c_filter(1) = ""
            Case Else : c_filter(1) = "1=2"

        End Select
        If chkFlat.Checked Then
            c_filter(0) = ""
        Else
            c_filter(0) = "actParent is null"
        End If
    End Sub

    ' Загрузка списка активов
    Private Sub LoadItems()
        ' Fills the grid with one row per asset. In hierarchy mode only root assets are shown, and
        ' their children are loaded when a row is expanded.
        SetFilter()
        Dim ord As services.SessionReader = publicdata.Session.ExecuteReader("select * from active_Actives 
                                                                        left outer join active_IncludedSum on incID = actID " & services.GetFilter(c_filter) &
                                                                       " order by actTitle", False)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While ord.Read
            Dim curRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The row Tag keeps actID. The edit, context-menu, delete, retype and image handlers
            ' all read it.
            curRow.Tag = ord("actID")
            curRow.Cells("itmID").Value = CInt(ord("actID"))
            Dim curType As DeviceType = DeviceType.DeviceTypes(CStr(ord("actType")))
            curRow.Cells("itmType").Value = curType.Name
            curRow.Cells("itmTitle").Value = CStr(ord("actTitle"))
            curRow.Cells("itmNumber").Value = CStr(ord("actExternalNumber"))
            curRow.Cells("itmSerial").Value = CStr(ord("actSerial"))
            ' Count, unit cost and sum are filled only when the balance is present and non-zero,
            ' which avoids dividing by zero. For example, aioPrice 1500 and aioEnds 3 give count
            ' 3, cost 500 and sum 1500.
            If Not IsDBNull(ord("aioEnds")) AndAlso ord("aioEnds") <> 0 Then
                curRow.Cells("itmCount").Value = CDbl(ord("aioEnds"))
                curRow.Cells("itmCost").Value = CDbl(ord("aioPrice") / ord("aioEnds"))
                curRow.Cells("itmSumm").Value = CDbl(ord("aioPrice"))
            End If
            If Not chkFlat.Checked Then
                ' In hierarchy mode the included sum is added to the row's own sum, so 1500 plus
                ' an incSumm of 200 shows 1700. In flat mode each child has its own row, and
                ' itmIncluded is left empty.
                If Not IsDBNull(ord("incSumm")) AndAlso ord("incSumm") <> 0 Then
                    curRow.Cells("itmIncluded").Value = CDbl(ord("incSumm"))
                    curRow.Cells("itmSumm").Value += curRow.Cells("itmIncluded").Value
                End If
            End If
            If Not IsDBNull(ord("whID")) Then curRow.Cells("itmShop").Value = CStr(ord("whName"))
            If Not IsDBNull(ord("otdID")) Then curRow.Cells("itmDevision").Value = CStr(ord("otdName"))
            If Not IsDBNull(ord("molUID")) Then curRow.Cells("itmManager").Value = CStr(ord("molName"))
            curRow.Cells("itmRegistred").Value = CDate(ord("actCreateDate"))
            curRow.Cells("itmAuthor").Value = CStr(ord("mngName"))
            curRow.Cells("itmComment").Value = CStr(ord("actComment"))
            curRow.Cells("itmPlace").Value = CStr(ord("actPlace"))
            curRow.Cells("itmFree").Value = CBool(ord("actFree"))
            ' The expand button appears only for root rows that report children. Flat rows never
            ' expand, because their children are already listed.
            If Not chkFlat.Checked Then
                If ord("chldCount") > 0 Then
                    curRow.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Always
                Else
                    curRow.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Never
                End If
            Else
                curRow.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Never
            End If
            curRow.EndEdit()

        Loop
        grdItems.EndInit()
        ord.Close()
    End Sub

    ' ДОБАВИТЬ АКТИВ
    Private Sub btnAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        ' The menu item's Tag holds the DeviceType that LoadTypes attached to it.
        Dim curType As DeviceType = e.ClickedItem.Tag
        Dim c_item As New Actives(0) With {
            .Type = curType.ID}
        If Not c_selectedobj Is Nothing Then
            ' A division selected in the tree supplies the division, its warehouse and, if one is
            ' set, the manager UID of its main worker. A selected warehouse supplies only the
            ' warehouse, with division 0.
            If TypeOf c_selectedobj Is shop.Devision Then
                c_item.Devision = c_selectedobj.ID
                c_item.Warehouse = c_selectedobj.Warehouse
                If c_selectedobj.MainWorker > 0 Then
                    Dim c_mol As Manager = ManagersService.ManagerByID(c_selectedobj.MainWorker)
                    c_item.Manager = c_mol.UID
                End If
            ElseIf TypeOf c_selectedobj Is Warehouse Then
                c_item.Devision = 0
                c_item.Warehouse = c_selectedobj.ID
            End If
        End If
        ' The list is reloaded only when the editor reports that the asset was saved.
        If c_item.Edit() Then LoadItems()
    End Sub

    ' ИЗМЕНИТЬ
    Private Sub EditItems(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column111.DoubleClick
        ' The double-clicked cell's parent row Tag gives the asset ID to open in the editor.
        If New Actives(CInt(sender.ParentRow.Tag)).Edit() Then LoadItems()
    End Sub

    ' СКЛАДСКИЕ ДВИЖЕНИЯ
    Private Sub btnWareMoves_Click(sender As Object, e As EventArgs) Handles btnWareMoves.Click
        Dim c_item As New Actives(CInt(ctxEntry.Tag.ParentRow.Tag))
        Dim c_mvmfrm As New frmWareMovings
        c_mvmfrm.ShowMovings(c_item)
    End Sub

    ' КОНТЕКСТНОЕ МЕНЮ СПИСКА
    Private Sub ShowContext(sender As Object, e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column13.MouseUp, celldataRowTemplate1Column14.MouseUp, celldataRowTemplate1Column15.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp, celldataRowTemplate1Column111.MouseUp, celldataRowTemplate1Column112.MouseUp, celldataRowTemplate2Column1.MouseUp, celldataRowTemplate2Column11.MouseUp, celldataRowTemplate2Column12.MouseUp, celldataRowTemplate2Column13.MouseUp, celldataRowTemplate2Column14.MouseUp, celldataRowTemplate2Column15.MouseUp
        ' Shows the context menu for a right click on a cell of a top-level or nested row.
        If e.Button = MouseButtons.Right Then
            Dim c_pt As Point = Cursor.Position
            ' Subtracting the mouse offset inside the cell gives the cell's top-left corner on
            ' screen, and the row height moves the menu just below the row. For example, cursor Y
            ' 400, e.Y 5 and height 20 give Y 415.
            c_pt.X -= e.X
            c_pt.Y -= e.Y - sender.ParentRow.Height
            With ctxEntry
                ' The clicked cell is stored in the menu's Tag. Every context-menu handler reads
                ' the asset ID from Tag.ParentRow.Tag.
                .Tag = sender
                .Show(c_pt)
            End With
        End If
    End Sub

    ' ОБНОВИТЬ
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ' ДОБАВЛЕН ФИЛЬТР
    Private Sub c_filterrow_FilterUpdated(sender As exceed.FilterRow) Handles c_filterrow.FilterUpdated
        If c_loading Then Return
        ' Only slot 2 changes here, and the reload combines it with the other, unchanged slots.
        c_filter(2) = c_filterrow.GetCurrentFilter
        LoadItems()
    End Sub

    ' ОТКРЫТИЕ КОНТЕКСТНОГО МЕНЮ
    Private Sub ctxEntry_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxEntry.Opening
        ' Loads the clicked asset so that the child types and the exclude item can be matched to
        ' it.
        Dim curitem As New Actives(CInt(ctxEntry.Tag.ParentRow.Tag))
        Dim canAddChild As Boolean = False
        ' Each child type is shown only if CanBeChildFor accepts this asset. If none is accepted,
        ' the whole add-child submenu is hidden.
        For Each subitem As ToolStripMenuItem In btnAddChild.DropDownItems
            Dim [ctype] As DeviceType = subitem.Tag
            If [ctype].CanBeChildFor(curitem) Then
                canAddChild = True
                subitem.Visible = True
            Else
                subitem.Visible = False
            End If
        Next
        ' Exclude appears only for an asset that currently has a parent.
        btnExclude.Visible = curitem.Parent > 0
        btnAddChild.Visible = canAddChild
    End Sub

    ' РАСКРЫТИЕ ВЛОЖЕННОГО СПИСКА
    Private Sub ExpandChilds(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        ' Runs on every expand or collapse of a nested grid. A collapse is ignored, and each
        ' expand reloads the children from the parent row's actID.
        Dim curGrid As Xceed.Grid.DetailGrid = sender
        If curGrid.Collapsed Then Return
        Dim dReader As services.SessionReader = publicdata.Session.ExecuteReader("select * from active_Actives where [actParent] = " & curGrid.ParentDataRow.Tag & " order by actTitle", False)
        curGrid.BeginInit()
        curGrid.DataRows.Clear()
        Do While dReader.Read
            Dim curRow As Xceed.Grid.DataRow = curGrid.DataRows.AddNew
            curRow.Tag = dReader("actID")
            curRow.Cells("subID").Value = CInt(dReader("actID"))
            Dim curType As DeviceType = DeviceType.DeviceTypes(CStr(dReader("actType")))
            curRow.Cells("subType").Value = curType.Name
            curRow.Cells("subTitle").Value = CStr(dReader("actTitle"))
            curRow.Cells("subSerial").Value = CStr(dReader("actSerial"))
            ' Uses the same divide-by-zero guard and cost formula as LoadItems.
            If Not IsDBNull(dReader("aioEnds")) AndAlso dReader("aioEnds") <> 0 Then
                curRow.Cells("subCount").Value = CDbl(dReader("aioEnds"))
                curRow.Cells("subCost").Value = CDbl(dReader("aioPrice") / dReader("aioEnds"))
                curRow.Cells("subSumm").Value = CDbl(dReader("aioPrice"))
            End If
            curRow.EndEdit()
        Loop
        curGrid.EndInit()
        dReader.Close()
    End Sub

    ' ДОБАВИТЬ ВЛОЖЕННЫЙ АКТИВ
    Private Sub btnAddChild_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAddChild.DropDownItemClicked
        Dim curType As DeviceType = e.ClickedItem.Tag
        ' The parent ID comes from the right-clicked row, taken from ctxEntry.Tag as set by
        ' ShowContext.
        Dim cTParent As Integer = ctxEntry.Tag.ParentRow.Tag
        Dim curActive As New Actives(cTParent)
        ' The new child copies its parent's warehouse, division and manager, so it starts in the
        ' same place as the parent.
        Dim c_item As New Actives(0) With {
            .Type = curType.ID,
            .Parent = cTParent,
            .Warehouse = curActive.Warehouse,
            .Devision = curActive.Devision,
            .Manager = curActive.Manager
        }
        If c_item.Edit() Then LoadItems()

    End Sub

    ' ИЗМЕНИТЬ ВЛОЖЕННЫЙ АКТИВ
    Private Sub celldataRowTemplate2Column1_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick, celldataRowTemplate2Column15.DoubleClick
        ' Opens the nested asset in the editor. The outcome is not used, and no list is reloaded
        ' here.
        If New Actives(CInt(sender.ParentRow.Tag)).Edit() Then
        End If
    End Sub

    ' УДАЛИТЬ
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim c_ids As String = ""
        ' Only DataRow items add their Tag to the comma list. Other kinds of selected rows are
        ' skipped.
        For Each curitem As Object In grdItems.SelectedRows
            If TypeOf curitem Is Xceed.Grid.DataRow Then c_ids &= If(c_ids = "", "", ",") & curitem.Tag
        Next
        If c_ids <> "" Then
            If Not taa.ui.UI.QuestionImportant("Вы действительно хотите удалить выбранные активы?") Then Return
            ' The delete is soft: it stamps the time and the SQL login. The second statement
            ' clears actParent on the children of deleted assets, so they become root assets
            ' instead of pointing to a deleted parent.
            publicdata.Session.Execute("update [dbo].[Actives] set actDeleted = getdate(), actDeleter = suser_sname() where actID in (" & c_ids & ")
update [dbo].[Actives] set actParent = null where actParent in (" & c_ids & ")", False)
            ' Session.Execute reports failure through LastException, so it is checked before
            ' reloading.
            If publicdata.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error(publicdata.Session.LastException)
            End If
        End If
    End Sub

    ' СТАТУС БЕЗ ИЕРАРХИИ
    Private Sub chkFlat_CheckedChanged(sender As Object, e As EventArgs) Handles chkFlat.CheckedChanged
        ' The visibility is set before the c_loading check, so the included-sum column follows the
        ' checkbox even during load. That column is filled only in hierarchy mode.
        itmIncluded.Visible = Not chkFlat.Checked
        If c_loading Then Return
        LoadItems()
    End Sub

    ' СМЕНА ТЕКУЩЕЙ ЗАПИСИ - загрузка изображений
    Private Sub grdItems_CurrentRowChanged(sender As Object, e As EventArgs) Handles grdItems.CurrentRowChanged
        If TypeOf grdItems.CurrentRow Is Xceed.Grid.DataRow Then
            Dim c_row As Xceed.Grid.DataRow = grdItems.CurrentRow
            ' Shows the images stored for the current asset, using the actID from the row Tag.
            ctrlImges.SetID(c_row.Tag, "", "")
        End If
    End Sub

    ' РЕЕСТР АКТИВОВ
    Private Sub btnReestr_Click(sender As Object, e As EventArgs) Handles btnReestr.Click
        Dim rfrm As New services.Reporting.frmReport
        Dim cparams As New Collection
        ' The report gets the same combined condition as the grid, so it lists the assets
        ' currently shown.
        cparams.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cond", services.GetFilter(c_filter)))
        With rfrm
            .LoadReport(".\reports\repActives.rpt", publicdata.Session, cparams)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ' ПЕЧАТЬ АКТА ПРИЕМА-ПЕРЕДАЧИ ТМЦ
    Private Sub btnPrintAct_Click(sender As Object, e As EventArgs) Handles btnPrintAct.Click
        Dim rfrm As New services.Reporting.frmReport
        Dim cparams As New Collection
        ' Same condition as the grid. The print dropdown enables this report only in flat mode.
        cparams.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cond", services.GetFilter(c_filter)))
        With rfrm
            .LoadReport(".\reports\repActivesActForMOL.rpt", publicdata.Session, cparams)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ' Получение идентификаторов выбранных записей
    Private Function GetSelected() As String
        ' Builds the same comma-separated actID list as btnDelete, from the selected DataRows
        ' only. It returns an empty string when nothing is selected.
        GetSelected = ""
        For Each curitem As Object In grdItems.SelectedRows
            If TypeOf curitem Is Xceed.Grid.DataRow Then GetSelected &= If(GetSelected = "", "", ",") & curitem.Tag
        Next
    End Function

    ' ИЗМЕНИТЬ ТИП
    Private Sub btnChangeType_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnChangeType.DropDownItemClicked
        Dim c_ids As String = GetSelected()
        If c_ids <> "" Then
            Dim c_newtype As DeviceType = e.ClickedItem.Tag
            ' The new type ID comes from the DeviceType attached to the clicked item. A failure is
            ' shown with the session's exception message.
            publicdata.Session.Execute("update [dbo].[Actives] set [actType] = " & c_newtype.ID & " where actID in (" & c_ids & ")", False)
            If publicdata.Session.LastException Is Nothing Then
                LoadItems()
            Else
                taa.ui.UI.Error("Ошибка при смене типа актива: " & publicdata.Session.LastException.Message)
            End If
        End If
    End Sub

    ' ОТОБРАЖЕНИЕ ВСПЛЫВАЮЩИХ МЕНЮ ПЕЧАТИ
    Private Sub btnPrint_DropDownOpening(sender As Object, e As EventArgs) Handles btnPrint.DropDownOpening
        btnPrintAct.Enabled = chkFlat.Checked
    End Sub

    ' ВЫБОР В ДЕРЕВЕ ОБЪЕКТОВ
    Private Sub treeObject_MouseUp(sender As Object, e As MouseEventArgs) Handles treeObject.MouseUp
        ' A click on empty space clears the tree selection and the location condition. A Warehouse
        ' node filters by actWarehouse and a Devision node by actDevision.
        Dim curnode As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
        Dim c_cond As String = ""
        If Not curnode Is Nothing Then
            Dim curobj As Object = curnode.Tag
            c_selectedobj = curobj
            If TypeOf curobj Is Warehouse Then
                c_cond = "actWarehouse = " & curobj.ID
            ElseIf TypeOf curobj Is shop.Devision Then
                c_cond = "actDevision = " & curobj.ID
            End If
        Else
            c_cond = ""
            c_selectedobj = Nothing
        End If
        ' Returns early when the location condition is unchanged, so clicking the same node again
        ' does not reload the grid.
        If c_cond = c_filter(4) Then Return
        c_filter(4) = c_cond
        LoadItems()
    End Sub

    Private Sub btnAddChild_Click(sender As Object, e As EventArgs) Handles btnAddChild.Click

    End Sub

    ' ИЗЪЯТЬ
    Private Sub btnExclude_Click(sender As Object, e As EventArgs) Handles btnExclude.Click
        ' Setting Parent to 0 and saving detaches the asset from its parent. The outcome is
        ' reported in a message, and the grid is not reloaded.
        Dim curItem As New Actives(CInt(ctxEntry.Tag.ParentRow.Tag))
        With curItem
            .Parent = 0
            If .Save() Then taa.ui.UI.Alert("Актив извлечен из вложений") Else taa.ui.UI.Error("Ошибка при извлечении")
        End With

    End Sub

    Private Sub btnReestGrouped_Click(sender As Object, e As EventArgs) Handles btnReestGrouped.Click
        Dim rfrm As New services.Reporting.frmReport
        Dim cparams As New Collection
        ' Uses the same combined grid condition as the plain register report.
        cparams.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cond", services.GetFilter(c_filter)))
        With rfrm
            .LoadReport(".\reports\repActivesGrouped.rpt", publicdata.Session, cparams)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ' ДУБЛИРОВАТЬ АКТИВ
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Dim c_item As New Actives(CInt(ctxEntry.Tag.ParentRow.Tag))
        ' SetNew turns the loaded copy into a new asset before the editor opens. The list reloads
        ' only if the copy is saved.
        c_item.SetNew()
        If c_item.Edit() Then LoadItems()
    End Sub

    Private Sub btnChangeType_Click(sender As Object, e As EventArgs) Handles btnChangeType.Click

    End Sub

    ' ПЕРЕДАЧА В ПОДРАЗДЕЛЕНИЕ
    Private Sub btnToDev_Click(sender As Object, e As EventArgs) Handles btnToDev.Click
        Dim c_ids As String = GetSelected()
        If c_ids <> "" Then
            Dim c_seldev As shop.Devision = New shop.frmDevisionSelect().SelectDevision()
            ' Moves the selected assets to the chosen division. Nothing happens if the dialog
            ' returns no division.
            If Not c_seldev Is Nothing Then publicdata.Session.Execute("update [dbo].[Actives] set [actDevision] = " & c_seldev.ID &
                                                                       " where [actID] in (" & c_ids & ")", False)
        End If

    End Sub

    ' ПЕРЕДАЧА СОТРУДНИКУ
    Private Sub btnToMan_Click(sender As Object, e As EventArgs) Handles btnToMan.Click
        Dim c_ids As String = GetSelected()
        If c_ids <> "" Then
            Dim c_sel As pos.Manager = New pos.frmManagerSelect().SelectManager()
            ' Single quotes in the manager UID are doubled so the value stays inside its SQL
            ' string literal.
            If Not c_sel Is Nothing Then publicdata.Session.Execute("update [dbo].[Actives] set [actManager] = '" & Replace(c_sel.UID, "'", "''") &
                                                                    "' where [actID] in (" & c_ids & ")", False)
        End If

    End Sub
End Class
