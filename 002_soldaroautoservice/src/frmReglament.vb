' Edits one work reglament in an MDI child form. Open stores the record, fills the header fields,
' builds the maintenance-visit (TO) grid and loads the group tree, then shows the form; header
' edits are written back and saved on each change once c_loading is cleared. Material packs become
' dynamic PACK_<id> price columns in four grids, and TOs become TO_<id> check columns in the works
' list, so each loader rebuilds those columns before filling rows. Every loader reads a joined
' query whose rows repeat per parent record: it starts a grid row only when the parent id changes
' and fills pack or TO cells from the repeats. Context-menu and double-click handlers find their
' database record through the clicked cell's ParentRow.Tag, which holds the row's id.
Imports soldaro.pos
Imports taa.ui

Public Class frmReglament
    ''' <summary>
    ''' Stays True until LoadInfo has filled the header controls, so the change handlers below do
    ''' not save while values are being populated; chkOnlyWithMat_CheckedChanged also waits on it.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' The reglament being edited; its ID filters every query on the form and is the parent of new
    ''' TOs and works.
    ''' </summary>
    Private c_r As WorkReglament
    ''' <summary>
    ''' c_r must be assigned before LoadInfo and LoadItems because both read it; LoadItems calls
    ''' LoadPacks first, so the PACK_ columns exist before TO rows are filled.
    ''' </summary>
    Public Sub Open(r As WorkReglament)
        c_r = r
        LoadInfo()
        LoadItems()
        ctrlGroups.LoadGroups(r.ID)
        Me.MdiParent = DirectCast(soldaro.pos.Program.PrimaryWindow, Form)
        Me.Show()
    End Sub
    Private Sub LoadInfo()
        ' The work_to_edit right is compared with the string "True"; any other value leaves the
        ' header fields, the edit buttons and both context menus disabled or read-only.
        btnManagePacks.Enabled = Rights.GetRight("work_to_edit") = "True"
        txtName.ReadOnly = Rights.GetRight("work_to_edit") <> "True"
        txtDescription.ReadOnly = Rights.GetRight("work_to_edit") <> "True"
        cmbType.Enabled = Rights.GetRight("work_to_edit") = "True"
        chkActive.Enabled = Rights.GetRight("work_to_edit") = "True"
        btnAddTo.Enabled = Rights.GetRight("work_to_edit") = "True"
        btnAddWork.Enabled = Rights.GetRight("work_to_edit") = "True"
        btnDelete.Enabled = Rights.GetRight("work_to_edit") = "True"
        If Rights.GetRight("work_to_edit") <> "True" Then
            For Each itm In ctxWork.Items
                itm.Enabled = "False"
            Next
            For Each itm In ctxMaterial.Items
                itm.Enabled = "False"
            Next
        End If
        With c_r
            txtName.Text = .Title
            txtDescription.Text = .Description
            chkActive.Checked = .Active
            ' The combo gets every known type, and the one whose ID equals NaryadType is
            ' preselected; if none matches, nothing is selected. Because c_loading is still True,
            ' this selection does not trigger a save.
            For Each itm As WorkNaryadType In WorkNaryadType.Types
                cmbType.Items.Add(itm)
                If itm.ID = .NaryadType Then cmbType.SelectedItem = itm
            Next
        End With
        ' Cleared only here, after all header controls hold the record's values, so from now on
        ' each change handler writes to c_r and saves.
        c_loading = False
    End Sub
    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As System.EventArgs) Handles txtName.TextChanged
        ' Each keystroke saves the whole record with the trimmed text, so the stored title can
        ' differ from what the box shows while typing.
        If c_loading Then Exit Sub
        With c_r
            .Title = txtName.Text.Trim
            .Save()
        End With
    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As System.EventArgs) Handles txtDescription.TextChanged
        If c_loading Then Exit Sub
        With c_r
            .Description = txtDescription.Text.Trim
            .Save()
        End With
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If c_loading Then Exit Sub
        With c_r
            ' Stores the ID of the selected WorkNaryadType, the same objects LoadInfo put in the
            ' combo.
            .NaryadType = cmbType.SelectedItem.ID
            .Save()
        End With
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then Exit Sub
        With c_r
            .Active = chkActive.Checked
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' Removes every pack-tagged column from the four grids, then reads this reglament's packs and
    ''' adds one numeric column per pack to each grid, named PACK_&lt;pack id&gt; and tagged with
    ''' the pack. Loops run from the last index down so RemoveAt does not shift columns not yet
    ''' checked. Loaders address cells by this name: pack 7 gives column PACK_7.
    ''' </summary>
    Private Sub LoadPacks()
        'чистка колонок
        For i = grdTOs.Columns.Count - 1 To 0 Step -1
            If TypeOf (grdTOs.Columns(i).Tag) Is WorkReglamentPacks Then
                grdTOs.Columns.RemoveAt(i)
            End If
        Next
        For i = grdTOWorks.Columns.Count - 1 To 0 Step -1
            If TypeOf (grdTOWorks.Columns(i).Tag) Is WorkReglamentPacks Then
                grdTOWorks.Columns.RemoveAt(i)
            End If
        Next
        For i = grdWorksList.Columns.Count - 1 To 0 Step -1
            If TypeOf (grdWorksList.Columns(i).Tag) Is WorkReglamentPacks Then
                grdWorksList.Columns.RemoveAt(i)
            End If
        Next
        For i = grdWorkMaterials.Columns.Count - 1 To 0 Step -1
            If TypeOf (grdWorkMaterials.Columns(i).Tag) Is WorkReglamentPacks Then
                grdWorkMaterials.Columns.RemoveAt(i)
            End If
        Next
        Dim l As New List(Of WorkReglamentPacks)
        Dim sr = PublicData.Session.ExecuteReader($"select * from [dbo].[WorkReglamentPacks] where [wrpReglament] = {c_r.ID}")
        While sr.Read
            Dim p As New WorkReglamentPacks(sr)
            l.Add(p)
            Dim colTO As New Xceed.Grid.Column($"PACK_{p.ID}", GetType(Double))
            With colTO
                .Width = 80
                .FormatSpecifier = "n"
                .Tag = p
                .Title = p.Title
            End With
            grdTOs.Columns.Add(colTO)
            Dim colTOWork As New Xceed.Grid.Column($"PACK_{p.ID}", GetType(Double))
            With colTOWork
                .Width = 80
                .FormatSpecifier = "n"
                .Tag = p
                .Title = p.Title
            End With
            grdTOWorks.Columns.Add(colTOWork)
            Dim colWork As New Xceed.Grid.Column($"PACK_{p.ID}", GetType(Double))
            With colWork
                .Width = 80
                .FormatSpecifier = "n"
                .Tag = p
                .Title = p.Title
            End With
            grdWorksList.Columns.Add(colWork)
            Dim colMaterial As New Xceed.Grid.Column($"PACK_{p.ID}", GetType(Double))
            With colMaterial
                .Width = 80
                .FormatSpecifier = "n"
                .Tag = p
                .Title = p.Title
            End With
            grdWorkMaterials.Columns.Add(colMaterial)
        End While
        sr.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the pack columns, then refills the TO grid. The view returns one row per TO and
    ''' pack, ordered by run then id so a TO's rows arrive together; the first row of a new wrtoID
    ''' creates the grid row, and each row carrying a material sum fills that pack's cell.
    ''' </summary>
    Private Sub LoadItems()
        LoadPacks()
        Dim sr = PublicData.Session.ExecuteReader($"select * from dbo.works_ReglamentTOs where [wrtoReglament] = {c_r.ID} order by [wrtoRun], [wrtoID]")
        grdTOs.BeginInit()
        grdTOs.DataRows.Clear()
        ' Starting at -1 makes the first record open a new row; row stays the current TO while
        ' later records repeat its wrtoID.
        Dim lastID As Integer = -1
        Dim row As Xceed.Grid.DataRow = Nothing
        While sr.Read
            If sr("wrtoID") <> lastID Then
                lastID = sr("wrtoID")

                row = grdTOs.DataRows.AddNew()
                With row
                    .Tag = sr("wrtoID")
                    .Cells("toID").Value = CInt(sr("wrtoID"))
                    .Cells("itmMonths").Value = CInt(sr("wrtoMonths"))
                    .Cells("toRun").Value = CInt(sr("wrtoRun"))
                    .Cells("toName").Value = CStr(sr("wrtoName"))
                    .Cells("toTitle").Value = CStr(sr("wrtoDocName"))
                    Dim workCost As Double = 0
                    ' Price cells are hours times wrtoCost: mustTimes 2.5 with wrtoCost 1000 gives
                    ' txtPrice 2500. A null total leaves both its hours cell and its price cell
                    ' empty.
                    If IsDBNull(sr("mustTimes")) = False Then
                        workCost = workCost + CDbl(sr("mustTimes"))
                        .Cells("itmMustWorks").Value = CDbl(sr("mustTimes"))
                        .Cells("txtPrice").Value = CDbl(sr("mustTimes") * sr("wrtoCost"))
                    End If
                    If IsDBNull(sr("optTimes")) = False Then
                        workCost = workCost + CDbl(sr("optTimes"))
                        .Cells("itmOptWorks").Value = CDbl(sr("optTimes"))
                        .Cells("txtOptional").Value = CDbl(sr("optTimes") * sr("wrtoCost"))
                    End If
                    .Cells("itmCost").Value = CDbl(sr("wrtoCost"))
                    .EndEdit()
                End With
            End If
            ' The sum goes into the current TO's row; the column is chosen by wmlPack and must be
            ' one of the PACK_ columns LoadPacks created.
            If IsDBNull(sr("matsSumm")) = False Then
                With row
                    .Cells("PACK_" & sr("wmlPack")).Value = CDbl(sr("matsSumm"))
                    .EndEdit()
                End With
            End If
        End While
        sr.Close()
        grdTOs.EndInit()

    End Sub
    Private Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAddTo.Click
        ' ID 0 marks a new TO; it is attached to this reglament, and the grid is reloaded only
        ' when Edit returns True.
        Dim newTO As New WorkReglamentTOs(0) With {.Reglament = c_r.ID}
        If newTO.Edit Then
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a TO row opens the TO editor for the id in the row's Tag; on success the row
    ''' is updated in place rather than reloaded, and both price cells are recomputed from the hour
    ''' cells already shown and the new cost.
    ''' </summary>
    Private Sub EditTO(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        If Rights.GetRight("work_to_edit") <> "True" Then Exit Sub
        Dim t As New WorkReglamentTOs(sender.ParentRow.Tag)
        If t.Edit Then
            With CType(sender.ParentRow, Xceed.Grid.DataRow)
                .Cells("itmMonths").Value = t.Months
                .Cells("toRun").Value = t.Run
                .Cells("toName").Value = t.Name
                .Cells("toTitle").Value = t.DocName
                .Cells("itmCost").Value = t.Cost
                ' With itmMustWorks at 3 and a new cost of 1200 the price becomes 3600.
                .Cells("txtPrice").Value = CDbl(.Cells("itmMustWorks").Value * t.Cost)
                .Cells("txtOptional").Value = CDbl(.Cells("itmOptWorks").Value * t.Cost)
                .EndEdit()
            End With
        End If
    End Sub

    Private Sub btnTOaddWork_Click(sender As Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' When a detail grid expands, refills it with the works whose wreParent equals the parent
    ''' row's Tag; collapsing does nothing, so data is read again on every expansion. Repeated wreID
    ''' records add their pack material sums to the same detail row.
    ''' </summary>
    Private Sub grdWorks_CollapsedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dg As Xceed.Grid.DetailGrid = CType(sender, Xceed.Grid.DetailGrid)
        If dg.Collapsed Then Exit Sub
        Dim sr = PublicData.Session.ExecuteReader("select * from [dbo].[works_ReglamentTOEntry] where wreParent = " & dg.ParentDataRow.Tag)
        dg.BeginInit()
        dg.DataRows.Clear()
        Dim dr As Xceed.Grid.DataRow = Nothing
        Dim itm As Integer = -1
        While sr.Read
            ' itm starts at -1 so the first record opens a row; each later change of wreID opens
            ' the next one.
            If itm <> sr("wreID") Then
                itm = sr("wreID")
                dr = dg.DataRows.AddNew
                With dr
                    .Tag = sr("wreID")
                    .Cells("workID").Value = CStr(sr("wreCode"))
                    .Cells("workName").Value = CStr(sr("wreTitle"))
                    .Cells("workTime").Value = CDbl(sr("wreTime"))
                    .Cells("workCount").Value = CDbl(sr("wreCount"))
                    .Cells("workOptinal").Value = CBool(sr("wreOptinal"))
                    .EndEdit()
                End With
            End If
            If IsDBNull(sr("matSum")) = False Then
                dr.Cells("PACK_" & sr("wmlPack")).Value = CDbl(sr("matSum"))
            End If
        End While
        sr.Close()
        dg.EndInit()
    End Sub

    ''' <summary>
    ''' After the packs dialog, LoadPacks rebuilds the pack columns in all four grids; the new
    ''' columns hold no values until the grids are reloaded.
    ''' </summary>
    Private Sub btnManagePacks_Click(sender As Object, e As System.EventArgs) Handles btnManagePacks.Click
        Dim pf As New frmReglamentPackets
        pf.EditPacks(c_r)
        LoadPacks()
    End Sub

    ''' <summary>
    ''' Fills a work's materials when its detail grid expands. Materials are joined to their pack
    ''' links and to Goods, so one material repeats per link; each link with a good price sets its
    ''' pack cell to count times sale price, e.g. 2 units at 350 gives 700. Links without a price
    ''' leave the cell empty.
    ''' </summary>
    Private Sub grdMaterials_CollapsedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdWorkMaterials.CollapsedChanged
        Dim dg As Xceed.Grid.DetailGrid = CType(sender, Xceed.Grid.DetailGrid)
        If dg.Collapsed Then Exit Sub
        Dim sr = PublicData.Session.ExecuteReader("select * from [dbo].[WorkReglamentMaterials] 
        left outer join [dbo].[WorkReglamentMaterialsLinks] on [wmlMaterial] = [wrmID]
        left outer join Goods on tvCode = [wmlCode]
where [wrmEntry] = " & dg.ParentDataRow.Tag & " order by wrmTitle, [wrmID]")
        dg.BeginInit()
        dg.DataRows.Clear()
        Dim dr As Xceed.Grid.DataRow = Nothing
        Dim id As Integer = 0
        While sr.Read
            ' The first record always differs from id 0 once its wrmID is non-zero, so it opens
            ' the first row; later records with the same wrmID only add pack cells.
            If id <> sr("wrmID") Then
                id = sr("wrmID")
                dr = dg.DataRows.AddNew
                With dr
                    .Tag = sr("wrmID")
                    .Cells("matName").Value = CStr(sr("wrmTitle"))
                    .Cells("matOptional").Value = CBool(sr("wrmOptional"))
                    .EndEdit()
                End With
            End If
            If IsDBNull(sr("wmlID")) = False AndAlso IsDBNull(sr("tvSalePrice")) = False Then
                dr.Cells("PACK_" & sr("wmlPack")).Value = CDbl(sr("wmlCount") * sr("tvSalePrice"))
                dr.EndEdit()
            End If
        End While
        dg.EndInit()
        sr.Close()
    End Sub


    ''' <summary>
    ''' A right-click on a work cell shows ctxWork at the cell's left edge just below the row: the
    ''' click offset within the cell is subtracted from the cursor and the row height added. Cursor
    ''' (500,300), click at (20,8), row height 18 gives (480,310). The cell is kept in the menu's
    ''' Tag for the menu handlers.
    ''' </summary>
    Private Sub WorkContext(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate2Column2.MouseUp, celldataRowTemplate2Column21.MouseUp, celldataRowTemplate2Column12.MouseUp, celldataRowTemplate2Column11.MouseUp, celldataRowTemplate2Column1.MouseUp, celldataRowTemplate4Column14.MouseUp, celldataRowTemplate4Column12.MouseUp, celldataRowTemplate4Column11.MouseUp, celldataRowTemplate4Column1.MouseUp, celldataRowTemplate4Column15.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As System.Drawing.Point = Windows.Forms.Cursor.Position
            pt.X = pt.X - e.X
            pt.Y = pt.Y - (e.Y - sender.ParentRow.Height)
            With ctxWork
                .Tag = sender
                .Show(pt)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a material to the work behind ctxWork. A good is chosen first and only a positive id
    ''' proceeds; the material is saved to obtain its ID, a stored procedure links it to the good,
    ''' and the material editor opens. On success the row's expander is forced on and its first
    ''' detail grid is refilled by calling the expand handler directly.
    ''' </summary>
    Private Sub btnMatAdd_Click(sender As Object, e As System.EventArgs) Handles btnMatAdd.Click
        Dim en As New WorkReglamentTOEntry(ctxWork.Tag.ParentRow.Tag)
        Dim mat As New WorkReglamentMaterials(0)
        mat.Entry = en.ID
        Dim wfrm As New frmWorkReglamentMaterialAssign()
        Dim ng As Integer = wfrm.SelectGood
        If ng > 0 Then
            If mat.Save Then
                Dim cmd As New soldaro.services.SQL.classSQLCollection()
                With cmd
                    .Add("mat", mat.ID)
                    .Add("good", ng)
                End With
                PublicData.Session.Execute($"exec dbo.reglament_materialling_startup {cmd.GetSPParameters}")
                ' An error from the procedure is shown, but the material editor still opens
                ' afterwards.
                If PublicData.Session.LastException IsNot Nothing Then UI.Error(PublicData.Session.LastException)
                If mat.Edit Then
                    CType(ctxWork.Tag.ParentRow, Xceed.Grid.DataRow).ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Always
                    grdMaterials_CollapsedChanged(CType(ctxWork.Tag.ParentRow, Xceed.Grid.DataRow).DetailGrids(0), Nothing)
                End If
            Else
                UI.Error(PublicData.Session.LastException)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a material row opens its editor by the row's Tag and copies the new title
    ''' and optional flag into the row in place.
    ''' </summary>
    Private Sub EditMaterial(sender As Object, e As System.EventArgs) Handles celldataRowTemplate5Column11.DoubleClick, celldataRowTemplate5Column1.DoubleClick
        If Rights.GetRight("work_to_edit") <> "True" Then Exit Sub
        Dim mat As New WorkReglamentMaterials(sender.ParentRow.Tag)
        If mat.Edit Then
            With CType(sender, Xceed.Grid.DataCell).ParentRow
                .Cells("matName").Value = mat.Title
                .Cells("matOptional").Value = mat.Optional
            End With
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a works-list row opens the work editor; on success the row is updated in
    ''' place. Months of zero or less clear the months cell, as LoadWorksList leaves it empty for a
    ''' null value.
    ''' </summary>
    Private Sub EditWork(sender As Object, e As System.EventArgs) Handles celldataRowTemplate4Column14.DoubleClick, celldataRowTemplate4Column12.DoubleClick, celldataRowTemplate4Column11.DoubleClick, celldataRowTemplate4Column1.DoubleClick
        If Rights.GetRight("work_to_edit") <> "True" Then Exit Sub
        Dim w As New WorkReglamentTOEntry(sender.ParentRow.Tag)
        If w.Edit Then
            With CType(sender.ParentRow, Xceed.Grid.DataRow)
                .Cells("wrkCode").Value = w.Code
                .Cells("wrkName").Value = w.Title
                .Cells("wrkTime").Value = w.Time
                .Cells("wrkCount").Value = w.Count
                If w.Months > 0 Then
                    .Cells("wrkMonths").Value = w.Months
                Else
                    .Cells("wrkMonths").Value = Nothing
                End If
                .Cells("wrkOptional").Value = w.Optinal
            End With
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As System.EventArgs) Handles btnRefreshTO.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' The grid row is removed only when the delete raised no exception, so the grid stays in step
    ''' with the database.
    ''' </summary>
    Private Sub btnDeleteWork_Click(sender As Object, e As System.EventArgs) Handles btnDeleteWork.Click
        If UI.QuestionImportant("Вы действительно хотите удалить выбранную работу из регламента") = False Then Exit Sub
        Dim w As New WorkReglamentTOEntry(ctxWork.Tag.ParentRow.Tag)
        PublicData.Session.Execute($"delete from [dbo].[WorkReglamentTOEntry] where [wreID] = {w.ID}")
        If PublicData.Session.LastException Is Nothing Then
            ctxWork.Tag.ParentRow.Remove()
        Else
            UI.Error(PublicData.Session.LastException)
        End If
    End Sub
    Private Sub btnDelMaterial_Click(sender As Object, e As System.EventArgs) Handles btnDelMaterial.Click
        If UI.QuestionImportant("Вы действительно хотите удалить выбранный материал из работы") = False Then Exit Sub
        ' The material id is the Tag of the row whose cell opened ctxMaterial.
        PublicData.Session.Execute("delete from [dbo].[WorkReglamentMaterials] where [wrmID] = " & ctxMaterial.Tag.ParentRow.Tag)
        If PublicData.Session.LastException Is Nothing Then
            ctxMaterial.Tag.ParentRow.Remove()
        Else
            UI.Error(PublicData.Session.LastException)
        End If
    End Sub
    ''' <summary>
    ''' Same positioning as WorkContext, for material cells and ctxMaterial.
    ''' </summary>
    Private Sub MatCont(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate5Column11.MouseUp, celldataRowTemplate5Column1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As System.Drawing.Point = Windows.Forms.Cursor.Position
            pt.X = pt.X - e.X
            pt.Y = pt.Y - (e.Y - sender.ParentRow.Height)
            With ctxMaterial
                .Tag = sender
                .Show(pt)
            End With
        End If
    End Sub
    Private Sub btnDeleteTO_Click(sender As Object, e As System.EventArgs)
        If UI.QuestionImportant("Вы действительно хотите удалить выбранное ТО?") = False Then Exit Sub
        PublicData.Session.Execute("delete from [dbo].[WorkReglamentMaterials] where [wrmID] = " & ctxMaterial.Tag.ParentRow.Tag)
        If PublicData.Session.LastException Is Nothing Then
            ctxMaterial.Tag.ParentRow.Remove()
        Else
            UI.Error(PublicData.Session.LastException)
        End If
    End Sub
    ''' <summary>
    ''' Removes the TO-tagged columns from the works list, then adds one Boolean column per TO of
    ''' this reglament, ordered by run then months, named TO_&lt;TO id&gt; and titled with the TO
    ''' name. Each new column's template cell gets ToLinkClick, so cells of rows added later raise
    ''' it.
    ''' </summary>
    Private Sub BuildTos()
        Dim sr = PublicData.Session.ExecuteReader($"select * from [dbo].[WorkReglamentTOs] where [wrtoReglament] = {c_r.ID} order by [wrtoRun], [wrtoMonths]")
        Dim i As Integer
        For i = grdWorksList.Columns.Count - 1 To 0 Step -1
            If TypeOf (grdWorksList.Columns(i).Tag) Is WorkReglamentTOs Then
                grdWorksList.Columns.RemoveAt(i)
            End If
        Next
        While sr.Read
            Dim wt As New WorkReglamentTOs(sr)
            Dim col As New Xceed.Grid.Column($"TO_{wt.ID}", GetType(Boolean))
            With col
                .Width = 50
                .Tag = wt
                .Title = wt.Name
            End With
            grdWorksList.Columns.Add(col)
            AddHandler dataRowTemplate4.Cells(col.FieldName).Click, AddressOf ToLinkClick
        End While
        sr.Close()
    End Sub
    ''' <summary>
    ''' Cycles a work's link to a TO through three cell states: False means no link, True a
    ''' mandatory link and Nothing an optional one. ank encodes the state before the click (Nothing
    ''' 0, False 1, True 2) and is passed to work_reglament_linktoTO; on success the cell advances
    ''' False to True to Nothing to False. A cell showing False sends 1 and becomes True.
    ''' </summary>
    Private Sub ToLinkClick(sender As Object, e As System.EventArgs)
        If Rights.GetRight("work_to_edit") <> "True" Then Exit Sub
        Dim t As WorkReglamentTOs = sender.ParentColumn.Tag
        Dim entryID As Integer = sender.ParentRow.Tag

        Dim wr As New WorkReglamentTOEntry(entryID)

        ' A work with Months above zero is tied to a time interval, so it cannot be linked to a
        ' single TO; the warning is shown and nothing changes.
        If wr.Months > 0 Then
            UI.Warning("Данная работа привязана к временному интервалу. Привязка такой работы к конкретному ТО не доспустима")
        Else
            Dim ank As Integer = 0
            If sender.Value Is Nothing Then
                ank = 0
            ElseIf sender.Value = True Then
                ank = 2
            ElseIf sender.Value = False Then
                ank = 1
            End If
            PublicData.Session.Execute($"exec work_reglament_linktoTO {entryID}, {t.ID}, {ank}")
            If PublicData.Session.LastException Is Nothing Then
                If ank = 0 Then
                    sender.Value = False
                ElseIf ank = 1 Then
                    sender.Value = True
                ElseIf ank = 2 Then
                    sender.Value = Nothing
                End If
            Else : UI.Error(PublicData.Session.LastException)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the TO columns, then refills the works list. Filters: no selected group shows all
    ''' groups and the group column; a group id above zero limits to that group; any other id shows
    ''' ungrouped works, and the column is hidden because every row shares the group. Works are
    ''' always limited to this reglament, and optionally to works that have materials.
    ''' </summary>
    Private Sub LoadWorksList()
        BuildTos()
        Dim additionalFilters As String() = {"", "", ""}
        If ctrlGroups.SelectedGroup Is Nothing Then
            additionalFilters(0) = ""
            wrkGroup.Visible = True
        Else
            If ctrlGroups.SelectedGroup.ID > 0 Then
                additionalFilters(0) = $"[wreGroup] = {ctrlGroups.SelectedGroup.ID}"
            Else : additionalFilters(0) = "[wreGroup] is null"
            End If
            wrkGroup.Visible = False
        End If
        additionalFilters(1) = $"[wreParent] = {c_r.ID}"
        If chkOnlyWithMat.Checked Then
            additionalFilters(2) = "wrmCount is not null"
        Else
            additionalFilters(2) = ""
        End If
        ' The joins give one record per work, TO link and pack, so a work repeats; ordering by
        ' title then id keeps its records adjacent.
        Dim sr = PublicData.Session.ExecuteReader($"select * from [dbo].[works_ReglamentTOEntry] 
left outer join [dbo].[WorkReglamentGroups] on [wrgID] = [wreGroup]
left outer join [dbo].[WorkReglamentsLinks] on [wrtlEntry] = wreID
left outer join (select [wrmEntry], count(*) as [wrmCount]  from [dbo].[WorkReglamentMaterials] group by [wrmEntry]) mats on mats.wrmEntry = [wreID]
{soldaro.services.mdlSQL.GetFilter(additionalFilters)} order by wreTitle, wreID")
        grdWorksList.BeginInit()
        grdWorksList.DataRows.Clear()
        Dim lastID As Integer = -1
        Dim row As Xceed.Grid.DataRow = Nothing
        While sr.Read
            If lastID <> sr("wreID") Then
                lastID = sr("wreID")
                row = grdWorksList.DataRows.AddNew()
                With row
                    .Tag = sr("wreID")
                    .Cells("wrkCode").Value = CStr(sr("wreCode"))
                    .Cells("wrkName").Value = CStr(sr("wreTitle"))
                    .Cells("wrkTime").Value = CDbl(sr("wreTime"))
                    .Cells("wrkCount").Value = CDbl(sr("wreCount"))
                    If IsDBNull(sr("wreMonths")) = False Then .Cells("wrkMonths").Value = CInt(sr("wreMonths"))
                    .Cells("wrkOptional").Value = CBool(sr("wreOptinal"))
                    If IsDBNull(sr("wrgName")) = False Then .Cells("wrkGroup").Value = CStr(sr("wrgName"))
                    ' Every TO cell starts as False, meaning no link, before link records of this
                    ' work overwrite it.
                    For i = grdWorksList.Columns.Count - 1 To 0 Step -1
                        If TypeOf (grdWorksList.Columns(i).Tag) Is WorkReglamentTOs Then
                            .Cells(grdWorksList.Columns(i).FieldName).Value = False
                        End If
                    Next
                    .EndEdit()
                End With
            End If
            If IsDBNull(sr("matSum")) = False Then
                row.Cells.Item("PACK_" & sr("wmlPack")).Value = CDbl(sr("matSum"))
                row.EndEdit()
            End If
            ' wrtlOptional True is shown as Nothing and False as True, the encoding ToLinkClick
            ' cycles through.
            If IsDBNull(sr("wrtlOptional")) = False Then
                If CBool(sr("wrtlOptional")) = True Then
                    row.Cells("TO_" & sr("wrtlTO")).Value = Nothing
                Else
                    row.Cells("TO_" & sr("wrtlTO")).Value = True
                End If
            End If
            ' The expander is shown only for works that have at least one material, as counted by
            ' the mats subquery.
            If IsDBNull(sr("wrmCount")) Then
                row.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Never
            Else
                row.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Always
            End If
        End While
        sr.Close()
        grdWorksList.EndInit()
    End Sub

    Private Sub btnRefreshWorks_Click(sender As Object, e As System.EventArgs) Handles btnRefreshWorks.Click
        LoadPacks()
        LoadWorksList()
    End Sub

    Private Sub btnAddWork_Click(sender As Object, e As System.EventArgs) Handles btnAddWork.Click
        ' The new work belongs to this reglament; group 0 is used when no group is selected.
        Dim wNew As New WorkReglamentTOEntry(0) With {.Parent = c_r.ID}
        If ctrlGroups.SelectedGroup Is Nothing Then
            wNew.Group = 0
        Else : wNew.Group = ctrlGroups.SelectedGroup.ID
        End If

        If wNew.Edit Then
            LoadWorksList()
        End If

    End Sub

    ''' <summary>
    ''' Collects the Tags of selected rows that belong to grdWorksList itself, skipping rows of its
    ''' detail grids, as a comma list such as "12,15,20". Nothing happens when none are selected;
    ''' otherwise the chosen group is written to all of them in one update and the list is reloaded.
    ''' </summary>
    Private Sub btnMoveToGroup_Click(sender As Object, e As System.EventArgs) Handles btnMoveToGroup.Click
        Dim ids As String = ""
        For Each row In grdWorksList.SelectedRows
            If TypeOf (row) Is Xceed.Grid.DataRow Then
                Dim dr As Xceed.Grid.DataRow = row
                If dr.GridControl Is grdWorksList Then
                    ids = ids & If(ids = "", "", ",") & row.Tag
                End If
            End If
        Next
        If ids = "" Then Exit Sub
        Dim wfrm As New frmWorkReglamentGroupSelect
        Dim g As WorkReglamentGroups = wfrm.SelectGroup(c_r.ID)
        If g IsNot Nothing Then
            PublicData.Session.Execute($"update [dbo].[WorkReglamentTOEntry] set [wreGroup] = {g.ID} where [wreID] in ({ids})")
            If PublicData.Session.LastException Is Nothing Then
                LoadWorksList()
            End If
        End If
    End Sub
    Private Sub ctrlGroups_GroupChanged(ng As WorkReglamentGroups) Handles ctrlGroups.GroupChanged
        LoadWorksList()
    End Sub

    ''' <summary>
    ''' Opening the works tab reloads the works list; switching to any other tab reloads the TO
    ''' grid.
    ''' </summary>
    Private Sub tabPrimary_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        If tabPrimary.SelectedTabPage Is tapWorks Then
            LoadWorksList()
        Else
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Fills the works linked to the parent TO row, using the same repeat-per-work pattern as the
    ''' works detail grid above.
    ''' </summary>
    Private Sub grdTOWorks_CollapsedChanged(sender As Object, e As System.EventArgs) Handles grdTOWorks.CollapsedChanged
        Dim dg As Xceed.Grid.DetailGrid = CType(sender, Xceed.Grid.DetailGrid)
        If dg.Collapsed Then Exit Sub
        Dim sr = PublicData.Session.ExecuteReader("select * from dbo.works_reglament_to_works
where [wrtlTO] = " & dg.ParentDataRow.Tag & "
order by wreTitle, wreID")
        dg.BeginInit()
        dg.DataRows.Clear()
        Dim dr As Xceed.Grid.DataRow = Nothing
        Dim itm As Integer = -1
        While sr.Read
            If itm <> sr("wreID") Then
                itm = sr("wreID")
                dr = dg.DataRows.AddNew
                With dr
                    .Tag = sr("wreID")
                    .Cells("workID").Value = CStr(sr("wreCode"))
                    .Cells("workName").Value = CStr(sr("wreTitle"))
                    .Cells("workTime").Value = CDbl(sr("wreTime"))
                    .Cells("workCount").Value = CDbl(sr("wreCount"))
                    .Cells("workOptinal").Value = CBool(sr("wreOptinal"))
                    .EndEdit()
                End With
            End If
            If IsDBNull(sr("matSum")) = False Then
                dr.Cells("PACK_" & sr("wmlPack")).Value = CDbl(sr("matSum"))
            End If
        End While
        sr.Close()
        dg.EndInit()
    End Sub

    Private Sub EditWorkFromTO(sender As Object, e As System.EventArgs) Handles celldataRowTemplate2Column2.DoubleClick, celldataRowTemplate2Column21.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column1.DoubleClick

    End Sub
    ''' <summary>
    ''' The report receives the reglament id and the current division id and opens as an MDI child
    ''' of the main window.
    ''' </summary>
    Private Sub btnPrintReglament_Click(sender As Object, e As System.EventArgs) Handles btnPrintReglament.Click
        Dim rf As New soldaro.services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("regid", c_r.ID))
        params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("devid", soldaro.shop.DevisionServices.CurrentDevision.ID))
        With rf
            .DoubleSidePriority = True
            .LoadReport(".\reports\repWorkReglamentPrice.rpt", PublicData.Session, params)
            .MdiParent = DirectCast(soldaro.pos.Program.PrimaryWindow, Form)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Collects the Tags of all selected TO rows as a comma list, asks for confirmation, deletes
    ''' those TOs in one statement and reloads the TO grid, or shows the error.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each row As Xceed.Grid.DataRow In grdTOs.SelectedRows
            ids = ids & If(ids = "", "", ",") & row.Tag
        Next
        If ids = "" Then Exit Sub
        If UI.Question("Вы действительно хотите удалить выбранный регламент?") Then
            PublicData.Session.Execute($"delete from [dbo].[WorkReglamentTOs] where [wrtoID] in ({ids})")
            If PublicData.Session.LastException Is Nothing Then LoadItems() Else UI.Error(PublicData.Session.LastException) : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Ignored while loading; afterwards each toggle reloads the works list with or without the
    ''' materials filter.
    ''' </summary>
    Private Sub chkOnlyWithMat_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkOnlyWithMat.CheckedChanged
        If c_loading Then Exit Sub
        LoadWorksList()

    End Sub

End Class
