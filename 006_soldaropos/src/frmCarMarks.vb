' Shows a three-level list of car marks, their models and each model's variations, with a further
' detail level of modifications under each variation, all read straight from the database into
' Xceed grids. The top grid is rebuilt by LoadItems whenever the filter row changes, a mark is
' saved or Refresh is clicked. Each detail level is filled lazily by its CollapsedChanged handler
' when expanded, and the same handler is called again after an edit to reload just that level.
' Right-click handlers put the clicked DataRow into a context menu's Tag, and that menu's commands
' read the parent ID from that row's Tag.
Imports soldaro.services
Imports soldaro.exceed
Imports lordetra.ui
Imports Xceed.Grid

Public Class frmCarMarks

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub LoadItems()
        ' Filter text from GetFilter is pasted directly in front of "order by", so the whole grid
        ' reflects c_filter(0) as last set by the filter row.
        Dim sdr As SessionReader = Program.Session.ExecuteReader("select * from dbo.car_Marks " & GetFilter(c_filter) & "order by [cmkTitle]", False, Nothing)
        ' BeginInit/EndInit bracket the clear-and-refill so the grid is not redrawn for every
        ' added row.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim newRow As DataRow
        While sdr.Read
            newRow = grdItems.DataRows.AddNew
            ' The row Tag holds the mark ID; EditMark, MarkContext and the context-menu commands
            ' all read it back from here.
            newRow.Tag = sdr("cmkID")
            newRow.Cells("itmTitle").Value = CStr(sdr("cmkTitle"))
            newRow.Cells("itmImport").Value = CBool(sdr("cmkImport"))
            ' The author name is shown only for marks flagged as own; otherwise the cell stays
            ' empty.
            If sdr("cmkOwn") Then
                newRow.Cells("itmAuthor").Value = CStr(sdr("mngName"))
            End If
            ' A zero link count leaves the cell blank instead of showing 0.
            If sdr("carCount") > 0 Then
                newRow.Cells("itmLinks").Value = CInt(sdr("carCount"))
            End If
            newRow.EndEdit()
            newRow = Nothing
        End While
        sdr.Close()
        grdItems.EndInit()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so c_filterrow_FilterUpdated receives its FilterUpdated event.
    ''' </summary>
    Private WithEvents c_filterrow As FilterRow
    ''' <summary>
    ''' A one-slot array whose slot 0 holds the current filter text; it is passed to GetFilter on
    ''' every LoadItems call.
    ''' </summary>
    Private c_filter() As String = {""}

    Private Sub frmCarMarks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The filter row must exist before LoadItems runs, because LoadItems reads c_filter, which
        ' only the filter row updates.
        c_filterrow = New FilterRow(Me.grdItems)
        With c_filterrow
            .AddBoolean("itmImport", "[cmkImport]")
            .AddTextField("itmTitle", "[cmkTitle]")

        End With
        LoadItems()
        LoadClasses()
    End Sub

    ''' <summary>
    ''' Stores the new filter and rebuilds the top grid, so filtering always hits the database
    ''' again.
    ''' </summary>
    Private Sub c_filterrow_FilterUpdated(ByVal sender As FilterRow) Handles c_filterrow.FilterUpdated
        c_filter(0) = c_filterrow.GetCurrentFilter
        LoadItems()
    End Sub


    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' An ID of 0 makes a new mark; the grid is reloaded only when Edit returns True.
        If (New frmCarMark).Edit(New CarMarks(0, Nothing)) Then
            LoadItems()
        End If
    End Sub

    Private Sub EditMark(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        ' Late-bound: sender is the double-clicked cell, and its ParentRow.Tag is the mark ID set
        ' in LoadItems.
        If (New frmCarMark).Edit(New CarMarks(sender.ParentRow.Tag, Nothing)) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ''' <summary>
    ''' Fills a mark's model grid each time it is expanded, and also when another handler calls it
    ''' directly to refresh after an edit.
    ''' </summary>
    Private Sub grdModel_CollapsedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdModel.CollapsedChanged
        Dim g As DetailGrid = CType(sender, DetailGrid)
        ' Collapsing does nothing, and a direct refresh call on a collapsed grid also does
        ' nothing.
        If g.Collapsed = True Then Exit Sub
        ' carCount comes from a grouped count of Cars per model; isnull turns models with no cars
        ' into 0, so the "> 0" test below works for them too.
        Dim sdr As SessionReader = Program.Session.ExecuteReader("select CarModels.*, mngName, cclID, [cclTitle], [cshTitle], isnull(carCount, 0) as [carCount] from [dbo].[CarModels] 
                                    left outer join (select carModel, count(*) as [carCount] from Cars group by carModel) links on carModel = cmdID
                                                                        inner join Managers on mngUID = cmdAuthor
                                                                        inner join [dbo].[CarClass] on cmdClass = cclID
                                                                        inner join [dbo].[CarSchemes] on [cshID] = cmdCarScheme
                                                                        where [cmdMark] = " & CInt(g.ParentDataRow.Tag) & " order by [cmdTitle]", False, Nothing)
        g.BeginInit()
        g.DataRows.Clear()
        Dim newRow As DataRow

        While sdr.Read
            newRow = g.DataRows.AddNew
            newRow.Tag = sdr("cmdID")
            newRow.Cells("mdlTitle").Value = CStr(sdr("cmdTitle"))
            If sdr("cmdOwn") Then
                newRow.Cells("mdlAuthor").Value = CStr(sdr("mngName"))
            End If
            With newRow.Cells("mdlClass")
                .Value = CStr(sdr("cclTitle"))
                ' Models whose class ID is above 0 are drawn in RoyalBlue;
                ' mnuChangeClass_DropDownItemClicked keeps the same rule when it changes a class.
                If sdr("cclID") > 0 Then .ForeColor = Color.RoyalBlue
            End With
            newRow.Cells("cmdScheme").Value = CStr(sdr("cshTitle"))

            ' Models with no cars keep an empty links cell.
            If sdr("carCount") > 0 Then newRow.Cells("cmdLinks").Value = CInt(sdr("carCount"))
            newRow.EndEdit()
            newRow = Nothing
        End While
        sdr.Close()
        g.EndInit()
    End Sub

    Private Sub MarkContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Places the menu at the clicked cell's left edge, just below the row. For example,
            ' cursor at screen (500,300), click at (40,8) in the cell and row height 20 gives
            ' (460,312).
            Dim pt As Point = Cursor.Position
            pt.X -= e.X
            pt.Y -= (e.Y - sender.ParentRow.Height)
            With ctxMark
                ' Stores the whole DataRow, not just its ID, so commands can later reach both the
                ' ID (Tag) and its detail grids.
                .Tag = sender.ParentRow
                .Show(pt)
            End With
        End If
    End Sub

    Private Sub btnAddModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddModel.Click
        Dim frm As New frmCarModel
        Dim n As New CarModels(0, Nothing)
        ' ctxMark.Tag is the right-clicked mark row, and its Tag is the mark ID; the new model is
        ' created under that mark.
        n.Mark = ctxMark.Tag.Tag

        If frm.Edit(n) Then
            With CType(ctxMark.Tag, DataRow)
                ' Refreshes only that mark's first detail grid (models). If it is collapsed, the
                ' handler exits and nothing reloads.
                grdModel_CollapsedChanged(.DetailGrids(0), Nothing)
            End With
        End If
    End Sub

    Private Sub btnChangeMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeMark.Click
        If (New frmCarMark).Edit(New CarMarks(ctxMark.Tag.Tag, Nothing)) Then
            LoadItems()
        End If
    End Sub

    Private Sub EditModel(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick
        If (New frmCarModel).Edit(New CarModels(sender.ParentRow.Tag, Nothing)) Then
            ' sender.ParentGrid is the model detail grid that holds the edited row, so only that
            ' level is reloaded.
            grdModel_CollapsedChanged(sender.ParentGrid, Nothing)
        End If
    End Sub

    Private Sub btnAddVariation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVariation.Click
        Dim n As New CarVariation(0, Nothing)
        ' Same pattern as btnAddModel_Click, but one level down: ctxModel.Tag is the model row and
        ' its Tag is the model ID.
        n.Model = ctxModel.Tag.Tag

        If (New frmCarVariation).Edit(n) Then
            With CType(ctxModel.Tag, DataRow)
                grdVariations_CollapsedChanged(.DetailGrids(0), Nothing)
            End With
        End If
    End Sub

    Private Sub ContextModel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate2Column1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As Point = Cursor.Position
            pt.X -= e.X
            pt.Y -= (e.Y - sender.ParentRow.Height)
            With ctxModel
                .Tag = sender.ParentRow
                .Show(pt)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Loads the variations of the expanded model row, with a per-variation count of linked cars
    ''' defaulted to 0 by isnull.
    ''' </summary>
    Private Sub grdVariations_CollapsedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdVariations.CollapsedChanged
        Dim g As DetailGrid = CType(sender, DetailGrid)
        If g.Collapsed = True Then Exit Sub

        Dim sdr As SessionReader = Program.Session.ExecuteReader("select CarVariation.*, mngName, isnull(carCount, 0) as [carCount] from [dbo].[CarVariation] 
left outer join (select [carVariation], count(*) as [carCount] from Cars group by [carVariation]) links on [carVariation] = cvrID
                                                                        left outer join Managers on mngUID = cvrAuthor
                                                                        where [cvrModel] = " & CInt(g.ParentDataRow.Tag) & " order by [cvrTitle]", False, Nothing)
        g.BeginInit()
        g.DataRows.Clear()
        Dim newRow As DataRow
        While sdr.Read
            newRow = g.DataRows.AddNew
            newRow.Tag = sdr("cvrID")
            newRow.Cells("varTitle").Value = CStr(sdr("cvrTitle"))
            ' A missing end year marks a variation still in production. For example, 2005 to 2010
            ' shows "2005 - 2010гг.", and 2005 with no end shows "2005 - н.в.".
            If Not IsDBNull(sdr("cvrYearEnd")) Then
                newRow.Cells("varYears").Value = CStr(sdr("cvrYearBegin") & " - " & sdr("cvrYearEnd") & "гг.")
            Else
                newRow.Cells("varYears").Value = CStr(sdr("cvrYearBegin") & " - н.в.")
            End If
            ' The author join is a left outer join, so mngName is read only when the own flag is
            ' set.
            If sdr("cvrOwn") Then
                newRow.Cells("varAuthor").Value = CStr(sdr("mngName"))
            End If
            If sdr("carCount") > 0 Then newRow.Cells("cmvCount").Value = CInt(sdr("carCount"))
            newRow.EndEdit()
            newRow = Nothing
        End While
        g.EndInit()
        sdr.Close()
    End Sub

    Private Sub EditVariation(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate3Column1.DoubleClick, celldataRowTemplate3Column11.DoubleClick, celldataRowTemplate3Column12.DoubleClick
        ' Editing is reachable from three cells of the variation row; each refreshes the variation
        ' grid that contains it.
        If (New frmCarVariation).Edit(New CarVariation(sender.ParentRow.Tag, Nothing)) Then
            grdVariations_CollapsedChanged(sender.ParentGrid, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Loads the modifications of the expanded variation. The Managers and WorkReglament joins are
    ''' outer joins, so rows without an author or regulation still appear.
    ''' </summary>
    Private Sub grdMods_CollapsedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMods.CollapsedChanged
        Dim g As DetailGrid = CType(sender, DetailGrid)
        If g.Collapsed = True Then Exit Sub

        Dim sdr As SessionReader = Program.Session.ExecuteReader("select CarModification.*, mngName, [wrgTitle], isnull(carCount, 0) as [carCount] from [dbo].[CarModification] 
left outer join (select [carModification], count(*) as [carCount] from Cars group by [carModification]) links on [carModification] = ccmID
                                                                        left outer join Managers on mngUID = ccmAuthor 
                                                                        left outer join [dbo].[WorkReglament] on ccmReglament = [wrgID]
                                                                        where [ccmVariation] = " & CInt(g.ParentDataRow.Tag) & " order by [ccmTitle]", False, Nothing)
        g.BeginInit()
        g.DataRows.Clear()
        Dim newRow As DataRow
        While sdr.Read
            newRow = g.DataRows.AddNew
            newRow.Tag = sdr("ccmID")
            newRow.Cells("modTitle").Value = CStr(sdr("ccmTitle"))
            ' Years are formatted the same way as for variations: a closed range with a suffix, or
            ' an open range when the end year is null.
            If Not IsDBNull(sdr("ccmYearEnd")) Then
                newRow.Cells("modYears").Value = CStr(sdr("ccmYearBegin") & " - " & sdr("ccmYearEnd") & "гг.")
            Else
                newRow.Cells("modYears").Value = CStr(sdr("ccmYearBegin") & " - н.в.")
            End If
            newRow.Cells("modVolume").Value = CStr(sdr("ccmVolume"))
            newRow.Cells("modPower").Value = CStr(sdr("ccmPower"))
            newRow.Cells("modBody").Value = CStr(sdr("ccmBody"))
            If sdr("ccmOwn") Then
                newRow.Cells("modAuthor").Value = CStr(sdr("mngName"))
            End If
            ' The regulation title can be null from the outer join, so it is checked before CStr.
            If Not IsDBNull(sdr("wrgTitle")) Then newRow.Cells("modReglament").Value = CStr(sdr("wrgTitle"))
            If sdr("carCount") > 0 Then newRow.Cells("modCount").Value = CInt(sdr("carCount"))
            newRow.EndEdit()
            newRow = Nothing
        End While
        g.EndInit()
        sdr.Close()


    End Sub

    ''' <summary>
    ''' Shares the positioning logic of MarkContext; the variation row is kept in ctxVariation.Tag
    ''' for btnAddMod_Click.
    ''' </summary>
    Private Sub ContextVariation(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate3Column1.MouseUp, celldataRowTemplate3Column11.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As Point = Cursor.Position
            pt.X -= e.X
            pt.Y -= (e.Y - sender.ParentRow.Height)
            With ctxVariation
                .Tag = sender.ParentRow
                .Show(pt)
            End With
        End If

    End Sub

    Private Sub btnAddMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMod.Click
        Dim frm As New frmCarModification
        Dim n As New CarModification(0, Nothing)
        ' ctxVariation.Tag.Tag is the variation ID the new modification belongs to.
        n.Variation = ctxVariation.Tag.Tag

        If frm.Edit(n) Then
            With CType(ctxVariation.Tag, DataRow)
                grdMods_CollapsedChanged(.DetailGrids(0), Nothing)
            End With
        End If
    End Sub

    Private Sub EditMod(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate4Column1.DoubleClick, celldataRowTemplate4Column11.DoubleClick, celldataRowTemplate4Column12.DoubleClick, celldataRowTemplate4Column13.DoubleClick, celldataRowTemplate4Column14.DoubleClick, celldataRowTemplate4Column15.DoubleClick
        If (New frmCarModification).Edit(New CarModification(sender.ParentRow.Tag, Nothing)) Then
            grdMods_CollapsedChanged(sender.ParentGrid, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the class submenu from CarClass.GetClasses, keeping each CarClass object in its
    ''' item's Tag so the click handler can read its ID and Title.
    ''' </summary>
    Private Sub LoadClasses()
        mnuChangeClass.DropDownItems.Clear()
        For Each cls As CarClass In CarClass.GetClasses()
            With mnuChangeClass.DropDownItems.Add(cls.Title)
                .Tag = cls
            End With
        Next
    End Sub

    Private Sub btnClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClasses.Click
        Dim i As New frmCarClasses
        ' Shown modally, so LoadClasses runs only after the class editor closes and picks up any
        ' changes made there.
        i.ShowDialog(Program.PrimaryWindow)
        LoadClasses()
    End Sub

    Private Sub mnuChangeClass_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuChangeClass.DropDownItemClicked
        ' Closes the context menu and pumps pending messages so it is gone before the confirmation
        ' dialog opens.
        ctxModel.Close()
        Application.DoEvents()
        ' The clicked item's Tag is the CarClass that LoadClasses stored.
        Dim cls As CarClass = e.ClickedItem.Tag

        Dim mlist As String = ""
        Dim rlist As New List(Of DataRow)
        For Each mark As Object In grdItems.SelectedRows
            If TypeOf mark Is DataRow Then
                Try
                    With mark.Cells("mdlTitle")

                    End With

                    ' Builds a comma-separated ID list from the selected rows' Tags; Tags 3, 7 and
                    ' 12 give "3,7,12". If an exception is thrown before this line, the row is
                    ' left out of both lists.
                    mlist &= If(mlist = "", "", ",") & CInt(mark.Tag)
                    rlist.Add(mark)
                Catch ex As Exception

                End Try
            End If

        Next
        ' With no usable selection, nothing is asked and nothing is updated.
        If mlist = "" Then Exit Sub
        If Not UI.Question("Вы действительно хотите сменить класс для выбранных моделей автомобилей?", Nothing) Then Exit Sub
        ' A single UPDATE covers every collected ID; the outcome is checked through
        ' Session.LastException rather than a return value.
        Program.Session.Execute("update  [dbo].[CarModels] set cmdClass = " & cls.ID & " where cmdID in (" & mlist & ")", False, Nothing)
        If Not Program.Session.LastException Is Nothing Then
            UI.Error("Ошибка при смене класса: " & Program.Session.LastException.Message, Nothing)
            Exit Sub
        End If
        ' On success the grid cells are updated in place instead of reloading, using the same
        ' colour rule as the model loader: ID 0 resets the colour, anything else is RoyalBlue.
        For Each m As DataRow In rlist
            With m.Cells("mdlClass")
                .Value = cls.Title
                If cls.ID = 0 Then
                    .ResetForeColor()
                Else
                    .ForeColor = Color.RoyalBlue
                End If
            End With

        Next
    End Sub

    Private Sub btnChangeModelScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeModelScheme.Click
        ctxModel.Close()
        Application.DoEvents()
        Dim frm As New frmCarSchemes
        Dim scheme As CarSchemes
        ' Returns Nothing when no scheme is chosen, which ends the command before any rows are
        ' gathered.
        scheme = frm.SelectScheme()
        If scheme Is Nothing Then Exit Sub

        Dim mlist As String = ""
        Dim rlist As New List(Of DataRow)
        ' Collects IDs and rows the same way as the class change above, so the same selection
        ' rules apply.
        For Each mark As Object In grdItems.SelectedRows
            If TypeOf mark Is DataRow Then
                Try
                    With mark.Cells("mdlTitle")

                    End With

                    mlist &= If(mlist = "", "", ",") & CInt(mark.Tag)
                    rlist.Add(mark)
                Catch ex As Exception

                End Try
            End If

        Next
        If mlist = "" Then Exit Sub
        If Not UI.Question("Вы действительно хотите сменить схему для выбранных моделей автомобилей?", Nothing) Then Exit Sub
        Program.Session.Execute("update  [dbo].[CarModels] set [cmdCarScheme] = " & scheme.ID & " where cmdID in (" & mlist & ")", False, Nothing)
        If Not Program.Session.LastException Is Nothing Then
            UI.Error("Ошибка при смене класса: " & Program.Session.LastException.Message, Nothing)
            Exit Sub
        End If
        ' Only the scheme cell text changes in the grid; no reload follows.
        For Each m As DataRow In rlist
            With m.Cells("cmdScheme")
                .Value = scheme.Title
            End With

        Next
    End Sub

    Private Sub btnBrandingAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrandingAdd.Click

    End Sub

    ''' <summary>
    ''' Adds one row per branding link of the expanded mark, keeping bcmID in the row Tag; unlike
    ''' the other loaders, this one does not clear the grid first.
    ''' </summary>
    Private Sub grdBrandings_CollapsedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As DetailGrid = CType(sender, DetailGrid)
        If g.Collapsed = True Then Exit Sub

        Dim sdr As SessionReader = Program.Session.ExecuteReader("select * from dbo.brandin_ToCarMarks where [bcmMark] = " & CInt(g.ParentDataRow.Tag), False, Nothing)
        Dim newRow As DataRow
        While sdr.Read
            newRow = g.DataRows.AddNew
            newRow.Tag = sdr("bcmID")
            newRow.EndEdit()
            newRow = Nothing
        End While
        sdr.Close()
    End Sub

End Class
