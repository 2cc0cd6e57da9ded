Imports System.Drawing
Imports Xceed.Grid
Imports System.Collections.Specialized
Imports soldaro.services
Imports soldaro.pos
Imports taa

Partial Public Class ctrlNaryadEntry
    Inherits System.Windows.Forms.UserControl

#Region "Обработчики"
    ''' <summary>
    ''' Event handlers for an order-entry control that act on the works and materials shown in
    ''' grdItems and its nested grids, all tied to the order held in c_nar. Several handlers build a
    ''' comma-separated ID list from the selected work rows. They then either pass it to a
    ''' worker-assignment form or run a batch of SQL updates plus a history record through
    ''' PublicData.Session.ExecuteCollection, refilling c_nar and calling LoadItems on success.
    ''' Material rows allow rights-gated price edits and a right-click popup that lists stock per
    ''' division and moves the material to the chosen one. PopupControlContainer1.Tag carries that
    ''' material from ShowSwith to SelectDev, and c_loading suppresses reloads while the control is
    ''' being filled.
    ''' </summary>
    Private Sub btnUnDiscard_Click(sender As Object, e As EventArgs) Handles btnUnDiscard.Click
        Dim w = CType(ctxWork.Tag.ParentRow.Tag, WorkNaryadEntry)
        If w.UnDiscardWork Then
            w.Reload()
            DrawRow(ctxWork.Tag.ParentRow)
        End If
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        ' Toggling the checkbox during loading would trigger a second LoadItems, so the change is
        ' ignored until c_loading is cleared.
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub btnSetWorkers_Click(sender As Object, e As EventArgs) Handles btnSetWorkers.Click
        Dim s = ""
        ' Only data rows whose grid has the itmCode column count as works; any other selected row
        ' is skipped. For example, selected works with IDs 5 and 9 give "5,9".
        For Each o In grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                If CType(o, Xceed.Grid.DataRow).ParentGrid.Columns.Contains(itmCode) Then
                    s = s & IIf(s = "", "", ",") & CType(o, Object).Tag.ID
                End If
            End If
        Next
        ' An empty list means no work rows were selected, so the form is never opened.
        If Not s = "" Then
            Dim f As New frmWorkNaryadSetWorkersMultyply

            ' Only when the form reports success does each selected work get both worker dumps and
            ' get saved through ChangeWork. A failed save shows an error for that work, but the
            ' loop continues with the rest.
            If f.SetWorkers(s, c_nar) Then
                For Each o In grdItems.SelectedRows
                    If TypeOf o Is Xceed.Grid.DataRow Then
                        If CType(o, Xceed.Grid.DataRow).ParentGrid.Columns.Contains(itmCode) Then

                            Dim w As WorkNaryadEntry = CType(o, Object).Tag
                            With w
                                .SetEx("workerslist", f.DumpedFull)
                                .SetEx("workerslistdoc", f.DumpedSimple)
                                If Not c_nar.ChangeWork(w) Then taa.ui.UI.Error("Не удалось обновить привязку", Nothing)
                            End With

                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same comma-separated list of selected work IDs as the button handlers. It returns
    ''' an empty string when no work row is selected.
    ''' </summary>
    Public Function SelectedWorks() As String
        Dim s = ""
        For Each o In grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                If CType(o, Xceed.Grid.DataRow).ParentGrid.Columns.Contains(itmCode) Then
                    s = s & IIf(s = "", "", ",") & CType(o, Object).Tag.ID
                End If
            End If
        Next
        Return s
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Dim s = ""
        For Each o In grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                If CType(o, Xceed.Grid.DataRow).ParentGrid.Columns.Contains(itmCode) Then
                    s = s & IIf(s = "", "", ",") & CType(o, Object).Tag.ID
                End If
            End If
        Next
        If Not s = "" Then
            If Not taa.ui.UI.Question("Вы действительно хотите пометить работы как выполненные вручную (не рекомендуется)?", Nothing) Then
                Return
            End If
            ' The first update stamps both times on works never started, which sets their end
            ' time. The second then only closes works that were started but not finished. Works
            ' that already have an end time are left unchanged by both.
            Dim Qs As New StringCollection
            With Qs
                .Add(String.Format("update [dbo].[WorkNaryadEntry] set [wneBegin] = getdate(), [wneEnds] = getdate() 
                      where [wneBegin] is null and [wneEnds] is null and [wneID] in ({0})", s))
                .Add(String.Format("update [dbo].[WorkNaryadEntry] set  [wneEnds] = getdate() 
                      where [wneEnds] is null and [wneID] in ({0})", s))
                ' History code 256 with a warning mark records the IDs that were forced closed, in
                ' the same batch as the updates.
                .Add(HistoryActions.HistoryEventSQL(c_nar.GUID, 256, HistoryActions.HistoryMarks.warning, shop.DevisionServices.CurrentDevision.ID, String.Format("Вручную помечены как выполненные {0}", s)))
            End With
            If PublicData.Session.ExecuteCollection(Qs, False) Then
                ' The grid is reloaded only if the works and materials were refilled from the
                ' database. If the refill fails, the stale rows stay visible.
                If c_nar.FillWorksAndMaterials Then
                    LoadItems()
                End If
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub c_nar_NaryadClosed(ByVal n As WorkNaryad) Handles c_nar.NaryadClosed
        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Users whose naryad_editmatprices right is "True" may always edit the price. Others need
    ''' AllowChangePrices, c_nar.Completed comparing equal to Nothing, and a material whose Type is
    ''' 0.
    ''' </summary>
    Private Sub CheckEditPrice(sender As Object, e As Xceed.Grid.EnteringEditEventArgs) Handles celldataRowTemplate2Column14.EnteringEdit
        If Rights.GetRight("naryad_editmatprices") <> "True" Then
            If Not AllowChangePrices Or Not c_nar.Completed = Nothing Then
                e.Cancel = True
            Else
                Dim w As WorkNaryadMaterials = sender.ParentRow.Tag
                If Not ({0}.Contains(w.Type) = True) Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub


    Private Sub celldataRowTemplate2Column14_EditLeft(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column14.EditLeft
        ' Zero or negative input is stored as 0.
        If sender.Value <= 0 Then sender.Value = 0.0
        Dim w As WorkNaryadMaterials = sender.ParentRow.Tag
        With w
            ' Nothing is saved or logged when the value is unchanged.
            If .DiscountedPrice <> sender.Value Then
                Dim oldprice = .DiscountedPrice
                .DiscountedPrice = sender.Value
                If .Save(Nothing) Then
                    HistoryActions.HistoryEvent(c_nar.GUID, 255, HistoryActions.HistoryMarks.warning, shop.DevisionServices.CurrentDevision.ID, String.Format("Изменена цена на материал [{0}] с {1:n} на {2:n}", .Name, oldprice, .DiscountedPrice))
                    DrawMaterial(sender.ParentRow)
                    ' The parent data row of the nested material grid is the work row, and it is
                    ' redrawn so it reflects the new price.
                    DrawRow(CType(sender, Xceed.Grid.Cell).ParentGrid.ParentDataRow)
                Else
                    ' On a failed save the in-memory price is rolled back, so the row keeps
                    ' showing the stored value.
                    .DiscountedPrice = oldprice
                    DrawMaterial(sender.ParentRow)
                    taa.ui.UI.Error(String.Format("Не удалось сохранить цену материала: {0}", PublicData.Session.LastException.Message), Nothing)
                End If
            End If
        End With
    End Sub

    Private Sub btnDiscardBeginEnd_Click(sender As Object, e As EventArgs) Handles btnDiscardBeginEnd.Click
        Dim s = ""
        For Each o In grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                If CType(o, Xceed.Grid.DataRow).ParentGrid.Columns.Contains(itmCode) Then
                    s = s & IIf(s = "", "", ",") & CType(o, Object).Tag.ID
                End If
            End If
        Next
        If Not s = "" Then
            If Not taa.ui.UI.Question("Вы действительно хотите снять пометку о выполнении с выбранных работ (не рекомендуется)?", Nothing) Then
                Return
            End If
            Dim Qs As New StringCollection
            With Qs
                ' Unlike closing, this clears both times on every selected work, whatever its
                ' current state.
                .Add(String.Format("update [dbo].[WorkNaryadEntry] set [wneBegin] = null, [wneEnds] = null
                      where [wneID] in ({0})", s))
                ' The history record carries the IDs, code 256 and a warning mark, and it runs in
                ' the same batch as the update.
                .Add(HistoryActions.HistoryEventSQL(c_nar.GUID, 256, HistoryActions.HistoryMarks.warning, shop.DevisionServices.CurrentDevision.ID, String.Format("Вручную снята пометка о выполнении с работ: {0}", s)))
            End With
            If PublicData.Session.ExecuteCollection(Qs, False) Then
                If c_nar.FillWorksAndMaterials Then
                    LoadItems()
                End If
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub btnDiscounts_Click(sender As Object, e As EventArgs) Handles btnDiscounts.Click
        Dim f As New frmNaryadDiscounts
        f.ShowDiscounts(c_nar)

        ' Discounts and bonuses are recomputed after the form call, and each failure is reported
        ' separately. LoadItems runs even when one of them fails.
        If Not c_nar.UpdateDiscounts() Then
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)

        End If
        If Not c_nar.UpdateBonuses() Then
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)

        End If
        LoadItems()
    End Sub

    ''' <summary>
    ''' Runs dbo.good_endsneib with the material code, its division and c_nar.WorkAt, and fills
    ''' grdEnds with one row per division. The popup opens only when the reader reported success.
    ''' </summary>
    Private Sub ShowSwith(ByVal m As WorkNaryadMaterials, ByVal p As Point)
        Dim r As Boolean
        PublicData.Session.ExecuteReader(String.Format("exec dbo.good_endsneib {0}, {1}, {2}", m.Code, m.Devision, c_nar.WorkAt),
                                         Sub(ByVal e As Session.ReaderArgs)
                                             If e.IsOk Then
                                                 r = True
                                                 With Me.grdEnds
                                                     ' BeginInit/EndInit wrap the clear and refill so the
                                                     ' grid is rebuilt as one batch.
                                                     .BeginInit()
                                                     .DataRows.Clear()
                                                     While e.Read
                                                         With Me.grdEnds.DataRows.AddNew()
                                                             ' The row Tag holds the division ID, which SelectDev
                                                             ' later reads as the target division.
                                                             .Tag = e.Values("otdID")
                                                             .Cells("endDev").Value = CStr(e.Values("otdName"))
                                                             .Cells("endFree").Value = CDbl(e.Values("free"))
                                                             .Cells("endEnd").Value = CDbl(e.Values("wicCount"))
                                                             ' Transit and reserved quantities are filled only
                                                             ' when positive, so zero counts show as empty cells.
                                                             If e.Values("wteCount") > 0 Then
                                                                 .Cells("endTrans").Value = CDbl(e.Values("wteCount"))
                                                             End If
                                                             If e.Values("wresCount") > 0 Then
                                                                 .Cells("itmReserved").Value = CDbl(e.Values("wresCount"))
                                                             End If
                                                             ' The material's current division is shown in bold.
                                                             If e.Values("otdID") = m.Devision Then
                                                                 .Font = New Font("Tahoma", 8, FontStyle.Bold)
                                                             End If
                                                             .EndEdit()
                                                         End With
                                                     End While
                                                     .EndInit()
                                                 End With
                                             Else
                                                 taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
                                             End If
                                         End Sub, 60)
        ' r is read right after ExecuteReader returns, so the popup appears only if the callback
        ' has already run with a successful result.
        If r Then
            ' The material is kept on the popup so SelectDev knows which material to move.
            PopupControlContainer1.Tag = m
            PopupControlContainer1.ShowPopup(p)
        End If
    End Sub

    Private Sub ShowDevSwitch_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate2Column17.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim mt As WorkNaryadMaterials = sender.ParentRow.Tag
            ' Only materials of Type 0 that have not been output may switch division.
            If mt.Type = 0 And Not mt.IsOutputed Then
                Dim p As Point = System.Windows.Forms.Cursor.Position
                ' Subtracting the mouse offset within the cell gives the cell's screen corner.
                ' Adding the row height places the popup just below the row. For example, cursor Y
                ' 500, e.Y 6 and height 20 give 514.
                p.X -= e.X
                p.Y -= e.Y - sender.ParentRow.Height
                ShowSwith(mt, p)
            End If
        End If
    End Sub

    Private Sub SelectDev(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column11.Click, celldataRowTemplate3Column12.Click, celldataRowTemplate3Column13.Click, celldataRowTemplate3Column14.Click, celldataRowTemplate3Column1.Click
        Dim m As WorkNaryadMaterials = PopupControlContainer1.Tag
        ' The clicked popup row's Tag is the division ID set in ShowSwith.
        Dim n As Integer = sender.ParentRow.Tag
        PopupControlContainer1.HidePopup()
        ' Picking the division the material is already in does nothing.
        If Not m.Devision = n Then
            ' Reloading first refreshes IsOutputed. The SQL also repeats the wnmOutputed-is-null
            ' condition, so a material output in the meantime is not moved.
            m.Reload()
            If Not m.IsOutputed Then
                Dim Qs As New StringCollection
                Qs.Add(String.Format("update [dbo].[WorkNaryadMaterials] set [wnmDevision] = {0} where [wnmID] = {1} and [wnmOutputed] is null", n, m.ID))
                ' The history text names the old and new divisions, looked up by their IDs as
                ' strings.
                Qs.Add(HistoryActions.HistoryEventSQL(c_nar.GUID, 255, HistoryActions.HistoryMarks.normal, shop.DevisionServices.CurrentDevision.ID, "Смена склада для [" & m.Name & "] c " & shop.DevisionModule.Devisions(CStr(m.Devision)).Name & " на " & shop.DevisionModule.Devisions(CStr(n)).Name))
                ' Reserve records linked to the material's GUID move to the new division in the
                ' same batch.
                Qs.Add(String.Format("update [dbo].[WareReserve] set [wresDevision] = {0} where [wresDirectLink] = '{1}'", n, m.GUID.ToString))
                If PublicData.Session.ExecuteCollection(Qs, False) Then
                    m.Reload()
                    ' After a successful move the material is reloaded and the whole grid redrawn.
                    ' On failure nothing is reloaded and the error is shown.
                    RedrawAll()
                Else
                    taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
                End If

            End If
        End If
    End Sub

#End Region

    Public Delegate Sub EntrysChangedEventHandler()

End Class
