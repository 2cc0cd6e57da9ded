' Handles mouse, keyboard and edit events of a two-level work-order grid. Each top row's Tag holds
' a WorkNaryadEntry, and the row's first detail grid lists that entry's WorkNaryadMaterials.
' Context menus open at the clicked row's lower left corner and keep the clicked cell in their
' Tag, so menu handlers reach the row and entry through Tag.ParentRow.Tag. Changes that can shift
' order-wide discounts (c_nar.HaveMaterialDiscounts) repaint everything through RedrawAll; other
' changes repaint only the touched row with DrawRow. Starting and completing works runs SQL
' through PublicData.Session, with the order c_nar checked for Completed or IsRunned before most
' edits.
Imports System.Collections.Specialized
Imports Xceed.Grid
Imports lordetra.PublicClass
Imports soldaro.pos
Imports soldaro.device.client
Imports soldaro.exceed

Partial Public Class ctrlNaryadEntry

    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Menu position is the cursor minus the click offset inside the cell, plus the row height,
    ''' which places it under the row's left edge. Example: cursor (500,300), e at (40,5), row
    ''' height 20 gives (460,315).
    ''' </summary>
    Private Sub ShowWorkContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column1.MouseUp, celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column16.MouseUp, celldataRowTemplate1Column17.MouseUp, celldataRowTemplate1Column110.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim mpos As Point = Cursor.Position
            mpos.X = mpos.X - e.X
            mpos.Y = mpos.Y - (e.Y - sender.ParentRow.Height)
            Dim w As WorkNaryadEntry = sender.ParentRow.Tag
            ' Adding materials is offered only when the work's mode allows it and the order has no
            ' Completed value; each material type item is then shown only if Applicable to this
            ' order and work.
            If w.MaterialsMode = WorkNaryadEntry.MaterialModes.disallow Then
                mnuAddmat.Enabled = False
            Else
                If c_nar.Completed = Nothing Then
                    mnuAddmat.Enabled = True
                    For Each itm As ToolStripMenuItem In mnuAddmat.DropDownItems
                        Dim mt As MaterialType = itm.Tag
                        itm.Visible = mt.Applicable(c_nar, w)
                    Next
                Else
                    mnuAddmat.Enabled = False
                End If
            End If
            If w.Discarded <> Nothing Then
                btnUnDiscard.Visible = True
            Else
                btnUnDiscard.Visible = False
            End If

            ' Only items whose Tag is a WorkServices (added in Load) are toggled. itemEnabled
            ' records whether any became visible, so the separator is hidden when none did.
            Dim itemEnabled As Boolean = False
            For Each itm As ToolStripItem In ctxWork.Items
                If TypeOf itm.Tag Is WorkServices Then
                    Dim sv As WorkServices = itm.Tag
                    If sv.Applicable(w) Then
                        itm.Visible = True
                        itemEnabled = True
                    Else
                        itm.Visible = False
                    End If
                End If
            Next
            sepWorkContext.Visible = itemEnabled
            With ctxWork
                ' The clicked cell is kept here for mnuAddmat_DropDownItemClicked and
                ' ctxWork_ItemClicked.
                .Tag = sender
                .Show(mpos)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs the chosen material type's browser and, if it reports a change, refills the work's
    ''' materials and recomputes bonuses before repainting.
    ''' </summary>
    Private Sub mnuAddmat_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles mnuAddmat.DropDownItemClicked
        Dim mt As MaterialType = e.ClickedItem.Tag
        Dim we As WorkNaryadEntry = ctxWork.Tag.ParentRow.Tag
        If (mt.DoBrowse(c_nar, we)) Then
            we.FillMaterials()
            c_nar.UpdateBonuses()
            Dim dr As DataRow = ctxWork.Tag.ParentRow
            ' With material discounts, other rows' prices may change too, so discounts are
            ' recomputed and every row redrawn; otherwise only this work row is. Detail rows are
            ' rebuilt only when the grid is expanded.
            If (c_nar.HaveMaterialDiscounts) Then
                c_nar.UpdateDiscounts()
                RedrawAll()
                If (dr.DetailGrids().Item(0).Collapsed = False) Then
                    ShowMaterials(dr.DetailGrids().Item(0), Nothing)
                End If
            Else
                DrawRow(dr)
                If dr.DetailGrids().Item(0).Collapsed = False Then
                    ShowMaterials(dr.DetailGrids().Item(0), Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the source label for a material's division. Same warehouse as the current division
    ''' gives just the division name. Otherwise it gives "warehouse / division", e.g. "Main / Body",
    ''' or the warehouse name alone when both names match. Lookups key c_devisions and c_warehouses
    ''' by the ID as a string.
    ''' </summary>
    Private Function GetMaterialDevision(ByVal devid As Integer) As String
        If (c_devisions(devid.ToString()).Warehouse <> shop.DevisionServices.CurrentDevision.Warehouse) Then
            Dim whName As String = c_warehouses(c_devisions(devid.ToString()).Warehouse.ToString()).Name
            Dim devName As String = c_devisions(devid.ToString()).Name
            If (whName <> devName) Then
                Return String.Format("{0} / {1}", whName, devName)
            Else
                Return whName
            End If
        Else
            Return c_devisions(devid.ToString()).Name
        End If
    End Function

    ''' <summary>
    ''' Fills one detail row from the WorkNaryadMaterials in its Tag. The material's numeric Type,
    ''' as a string, must be a key of MaterialType.MaterialBrowsers.
    ''' </summary>
    Private Sub DrawMaterial(ByVal r As DataRow)
        Dim mat As WorkNaryadMaterials = r.Tag
        Dim mt As MaterialType = MaterialType.MaterialBrowsers(CStr(mat.Type))
        With r
            .Cells("tvType").Value = mt.Name
            ' For the two codes in the literal list the code cell is left untouched.
            If ({500025, 500026}.Contains(mat.Code) = False) Then
                .Cells("tvCode").Value = mat.Code
            End If
            If mat.Devision > 0 Then
                ' Output materials get a lock icon; the lock column is made visible on the first
                ' one and is not hidden again here.
                If (mat.IsOutputed) Then
                    If (matLock.Visible = False) Then
                        matLock.Visible = True
                    End If
                    r.Cells("matLock").Value = My.Resources.lock
                End If
                .Cells("matDev").Value = GetMaterialDevision(mat.Devision)
            End If
            .Cells("itmArt").Value = mat.Art
            .Cells("tvName").Value = mat.Name
            .Cells("tvCount").Value = mat.Count
            .Cells("tvPrice").Value = mat.DiscountedPrice

            ' Total bonuses are shown as an integer. Example: 2.5 per unit × 3 = 7.5, and CInt
            ' rounds that to 8.
            If (mat.Bonuses > 0 And mat.Count > 0) Then
                .Cells("tvBonuses").Value = CInt(mat.Bonuses * mat.Count)
            Else
                .Cells("tvBonuses").Value = Nothing
            End If

            ' Discount is (DiscountedPrice − PayPrice) × Count rounded to cents away from zero.
            ' Example: 100 and 90 at count 1.5 give 15.00; no positive difference leaves it blank.
            If (mat.DiscountedPrice - mat.PayPrice > 0) Then
                .Cells("tvDiscount").Value = Math.Round((mat.DiscountedPrice - mat.PayPrice) * mat.Count, 2, MidpointRounding.AwayFromZero)
            Else
                .Cells("tvDiscount").Value = Nothing
            End If

            If (mat.PayPrice < mat.Price) Then
                .Cells("tvPrice").BackColor = Color.Khaki
            Else
                .Cells("tvPrice").ResetBackColor()
            End If

            .Cells("tvSumm").Value = (mat.PayPrice * mat.Count)

            ' Client-supplied materials are marked "Да" and the whole row is highlighted.
            If (mat.Client) Then
                .Cells("itmClient").Value = "Да"
                .BackColor = Color.Khaki
            Else
                .Cells("itmClient").Value = Nothing
                .ResetBackColor()
            End If

            ' Count is editable only while the order has no Completed value and the material type
            ' allows count edits.
            If (c_nar.Completed <> Nothing) Then
                .Cells("tvCount").ReadOnly = True
            Else
                If (mt.CanEditCount) Then
                    .Cells("tvCount").ReadOnly = False
                Else
                    .Cells("tvCount").ReadOnly = True
                End If
            End If

            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Runs on every collapse change but acts only on expand. It clears and rebuilds one row per
    ''' freshly filled material, so repeated expansions or direct calls never duplicate rows.
    ''' </summary>
    Private Sub ShowMaterials(ByVal sender As Object, ByVal e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim dg As DetailGrid = sender
        If (dg.Collapsed = True) Then Exit Sub
        dg.DataRows.Clear()
        dg.BeginInit()
        Dim we As WorkNaryadEntry = dg.ParentDataRow.Tag
        we.FillMaterials()
        For Each mat As WorkNaryadMaterials In we.Materials
            Dim r As DataRow = dg.DataRows.AddNew()
            r.Tag = mat
            DrawMaterial(r)
            r.EndEdit()
        Next
        dg.EndInit()
    End Sub

    ''' <summary>
    ''' Ignored once the order IsRunned. The parent work's ChangeMataerial is called only after the
    ''' material's own Edit succeeds, and the row is repainted only if that also succeeds.
    ''' </summary>
    Private Sub EditMaterial(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick, celldataRowTemplate2Column15.DoubleClick, celldataRowTemplate2Column16.DoubleClick
        If (c_nar.IsRunned) Then Exit Sub
        Dim parent As WorkNaryadEntry = DirectCast(sender, DataCell).ParentGrid.ParentDataRow.Tag
        Dim mat As WorkNaryadMaterials = sender.ParentRow.Tag
        If (mat.Edit) Then
            If (parent.ChangeMataerial(mat)) Then
                DrawMaterial(sender.ParentRow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lock state is refreshed as soon as the order reports it was started.
    ''' </summary>
    Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Paints the work's Nalog as a whole percent, vertically centred. Example: row height 20 and
    ''' text height 13 give y = CInt(3.5) = 4; zero or negative Nalog draws nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub DrawNalog(ByVal sender As Object, ByVal e As GridPaintEventArgs) Handles celldataRowTemplate1Column113.Paint
        Dim w As WorkNaryadEntry = sender.ParentRow.Tag
        Dim c As Cell = sender
        If (w.Nalog > 0) Then
            Dim txt As String = String.Format("{0}%", CInt(w.Nalog))
            Dim size As SizeF = e.Graphics.MeasureString(txt, Font)
            e.Graphics.DrawString(txt, Font, Brushes.DimGray, New Point(1, CInt(c.ParentRow.Height / 2 - size.Height / 2)))
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the workers cell opens worker assignment only while the order has no
    ''' Completed value.
    ''' </summary>
    Private Sub SetWorkers(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column110.DoubleClick
        If (c_nar.Completed = Nothing) Then
            btnSetWorkers_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Delete on a work cell is routed to btnDelete and marked handled so the grid does not act on
    ''' the key itself.
    ''' </summary>
    Private Sub DeleteWorkHook(ByVal sender As Object, ByVal e As KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp, celldataRowTemplate1Column14.KeyUp, celldataRowTemplate1Column13.KeyUp, celldataRowTemplate1Column15.KeyUp, celldataRowTemplate1Column17.KeyUp, celldataRowTemplate1Column111.KeyUp
        If (e.KeyCode = Keys.Delete) Then
            e.Handled = True
            btnDelete.PerformClick()
        End If
    End Sub

    Private Sub DeleteMaterialHook(ByVal sender As Object, ByVal e As KeyEventArgs) Handles celldataRowTemplate2Column1.KeyUp, celldataRowTemplate2Column11.KeyUp, celldataRowTemplate2Column12.KeyUp, celldataRowTemplate2Column13.KeyUp, celldataRowTemplate2Column14.KeyUp, celldataRowTemplate2Column15.KeyUp, celldataRowTemplate2Column16.KeyUp
    End Sub

    ''' <summary>
    ''' Repaints every work row and, for each expanded first detail grid, its material rows.
    ''' Collapsed grids are rebuilt by ShowMaterials when expanded.
    ''' </summary>
    Private Sub RedrawAll()
        For Each dr As DataRow In grdItems.DataRows
            DrawRow(dr)
            If (dr.DetailGrids.Count > 0) Then
                Dim dg As DetailGrid = dr.DetailGrids(0)
                If (dg.Collapsed = False) Then
                    For Each midr As DataRow In dg.DataRows
                        DrawMaterial(midr)
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' On leaving the count cell, zero or negative input is clamped to 0.0 (−2 becomes 0).
    ''' Discounts, bonuses and ChangeMataerial run only when the count actually differs, and a full
    ''' redraw follows only a successful change.
    ''' </summary>
    Private Sub EditMatCount(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column13.EditLeft
        Dim m As WorkNaryadMaterials = sender.ParentRow.Tag
        If (sender.Value <= 0) Then
            sender.Value = 0.0
        End If

        If (m.Count <> sender.Value) Then
            m.Count = sender.Value

            c_nar.UpdateDiscounts()
            c_nar.UpdateBonuses()

            Dim we As WorkNaryadEntry = sender.ParentGrid.ParentDataRow.Tag
            Dim dg As DetailGrid = sender.ParentGrid
            If (we.ChangeMataerial(m)) Then
                RedrawAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The start/end menu is offered only after the order IsRunned. It uses the same positioning as
    ''' ShowWorkContext and keeps the cell for btnCompleteWork_Click.
    ''' </summary>
    Private Sub ShowBeginContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate1Column18.MouseUp, celldataRowTemplate1Column19.MouseUp
        If e.Button = MouseButtons.Right Then
            If (c_nar.IsRunned = False) Then Exit Sub
            Dim mpos As Point = Cursor.Position
            mpos.X = mpos.X - e.X
            mpos.Y = mpos.Y - (e.Y - sender.ParentRow.Height)
            With ctxWorkBeginEnd
                .Tag = sender
                .Show(mpos)
            End With
        End If
    End Sub

    ''' <summary>
    ''' ids is a comma-separated list of entry IDs placed into the IN clause. A True result means
    ''' the fixed worker ID is linked to at least one entry, a warning was shown, and the caller
    ''' must stop.
    ''' </summary>
    Private Function CheckKuzn(ByVal ids As String) As Boolean
        Dim cnt As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadWorkers] where [wnwWorker] = 358 and [wnwEntry] in ({0})", ids), False, Nothing)
        If (cnt > 0) Then
            lordetra.ui.UI.Warning("Исполнитель работ <b>Петров А.В.</b> не допускает ручное управление началом и завершением работ. Обратитесь к исполнителю для выполнения нужной операции.", Nothing)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' SelectedWorks returns comma-separated IDs, or an empty string when nothing is selected.
    ''' Checks run in order (blocking worker, already begun, no workers in wneEx data/workerslist),
    ''' and any hit aborts with the count in the message.
    ''' </summary>
    Private Sub btnRunInWork_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRunInWork.Click
        Dim wids As String = SelectedWorks()
        If (wids <> "") Then
            If (CheckKuzn(wids)) Then Exit Sub
            Dim cnt As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where wneID in ({0}) and [wneBegin] is not null", wids), False, Nothing)
            If (cnt > 0) Then
                lordetra.ui.UI.Error(String.Format("Среди выбранных к запуску работ <b>{0}</b> уже запущены ранее", cnt), Nothing)
                Exit Sub
            End If

            cnt = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where wneID in ({0}) and isnull(wneEx.value('(data/workerslist)[1]', 'varchar(200)'), '') = ''", wids), False, Nothing)
            If (cnt > 0) Then
                lordetra.ui.UI.Error(String.Format("Среди выбранных к запуску работ по <b>{0}</b> не определены исполнители.", cnt), Nothing)
                Exit Sub
            End If

            ' The start update and its history record are sent together in one ExecuteCollection
            ' call; on failure the session's LastException is shown.
            Dim cmds As New StringCollection
            cmds.Add(String.Format("update [dbo].[WorkNaryadEntry] set [wneBegin] = getdate() where wneID in ({0})", wids))
            cmds.Add(HistoryActions.HistoryEventSQL(c_nar.GUID, 256, HistoryActions.HistoryMarks.Manual, shop.DevisionServices.CurrentDevision.ID, String.Format("Вручную запущены работы {0}", wids)))

            If (PublicData.Session.ExecuteCollection(cmds, False) = False) Then
                lordetra.ui.UI.Error(PublicData.Session.LastException, Nothing)
            Else
                ' Only selected rows whose grid has the itmCode column (work rows, not material
                ' rows) are reloaded and repainted.
                For Each r As Object In grdItems.SelectedRows
                    If (TypeOf r Is DataRow) Then
                        If (DirectCast(r, DataRow).ParentGrid.Columns.Contains(itmCode)) Then
                            r.Tag.Reload()
                            DrawRow(DirectCast(r, DataRow))
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Completes the work whose cell ShowBeginContext stored. A false result from WorkEnds shows
    ''' the session's LastException.
    ''' </summary>
    Private Sub btnCompleteWork_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCompleteWork.Click
        Dim w As WorkNaryadEntry = ctxWorkBeginEnd.Tag.ParentRow.Tag
        If (w.WorkEnds()) Then
            DrawRow(ctxWorkBeginEnd.Tag.ParentRow)
        Else
            lordetra.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub mnuAddmat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddmat.Click

    End Sub

    ''' <summary>
    ''' Only definitions allowing direct edit open their editor, and c_nar.ChangeWork runs only
    ''' after Edit succeeds; its result is not acted on.
    ''' </summary>
    Private Sub EditWorkEntry(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column11.DoubleClick
        Dim wne As WorkNaryadEntry = sender.ParentRow.Tag
        If wne.GetDefinition().CanDirectEdit Then
            If wne.GetDefinition().Edit(wne) Then
                If c_nar.ChangeWork(wne) Then
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one hidden ctxWork item per WorkServices with the service in its Tag; ShowWorkContext
    ''' decides visibility per work. c_loading is cleared after setup.
    ''' </summary>
    Private Sub ctrlNaryadEntry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For Each sv As WorkServices In WorkServices.Services
            Dim itm As ToolStripItem = ctxWork.Items.Add(sv.Name)
            itm.Tag = sv
            itm.Visible = False
        Next
        c_loading = False
    End Sub

    ''' <summary>
    ''' Prints labels for the work whose cell ShowWorkContext stored.
    ''' </summary>
    Private Sub ctxWork_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ctxWork.ItemClicked
        If TypeOf e.ClickedItem.Tag Is WorkServices Then
            Dim sv As WorkServices = e.ClickedItem.Tag
            sv.LabelsPrint(ctxWork.Tag.ParentRow.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Finds the row holding the very same entry object (reference compare) and repaints only the
    ''' first match.
    ''' </summary>
    Private Sub c_nar_WorkDiscarded(ByVal we As WorkNaryadEntry) Handles c_nar.WorkDiscarded
        For Each dr As DataRow In grdItems.DataRows
            If (dr.Tag Is we) Then
                DrawRow(dr)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same positioning as the work menu; the cell is kept for btnDeleteMaterial_Click.
    ''' </summary>
    Private Sub MaterialContext(ByVal sender As Object, ByVal e As MouseEventArgs) Handles celldataRowTemplate2Column1.MouseUp, celldataRowTemplate2Column11.MouseUp, celldataRowTemplate2Column12.MouseUp, celldataRowTemplate2Column13.MouseUp, celldataRowTemplate2Column14.MouseUp, celldataRowTemplate2Column15.MouseUp, celldataRowTemplate2Column16.MouseUp
        If e.Button = MouseButtons.Right Then
            Dim mpos As Point = Cursor.Position
            mpos.X = mpos.X - e.X
            mpos.Y = mpos.Y - (e.Y - sender.ParentRow.Height)
            With ctxMaterial
                .Tag = sender
                .Show(mpos)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The material is reloaded first so IsOutputed reflects current data; output materials cannot
    ''' be removed.
    ''' </summary>
    Private Sub btnDeleteMaterial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteMaterial.Click
        Dim mat As WorkNaryadMaterials = ctxMaterial.Tag.ParentRow.Tag
        mat.Reload()
        If mat.IsOutputed Then
            lordetra.ui.UI.Warning("Нельзя удалить выданные в сервис материалы. Обратитесь к ответственном за склад для возврата выданных материалов.", Nothing)
        Else
            If lordetra.ui.UI.Question("Вы действительно хотите удалить выбранный материал из работы?", Nothing) Then
                Dim we As WorkNaryadEntry = ctxMaterial.Tag.ParentRow.ParentGrid.ParentDataRow.Tag
                If (we.RemoveMaterial(mat)) Then
                    ' Without discounts, the work is reloaded and repainted before the detail row
                    ' is removed, because the parent row is reached through that row's ParentGrid.
                    If (c_nar.HaveMaterialDiscounts) Then
                        ctxMaterial.Tag.ParentRow.Remove()
                        c_nar.UpdateDiscounts()
                        RedrawAll()
                    Else
                        we.Reload()
                        we.FillMaterials()
                        DrawRow(ctxMaterial.Tag.ParentRow.ParentGrid.ParentDataRow)
                        ctxMaterial.Tag.ParentRow.Remove()
                    End If
                Else
                    lordetra.ui.UI.Error(PublicData.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub

End Class
