' Shows the works of one work order in an Xceed grid and lets the user add, edit, discard or
' delete them. SetNarayd attaches the order. InitControl then caches warehouses and divisions,
' fills discounts and loads one grid row per work. Each row's Tag holds its WorkNaryadEntry, so
' DrawRow and the event handlers can find the entry again. After loading, the order's
' WorkInserted, WorkRemoved and WorkChanged events keep the grid in step. Handlers use c_nar
' without a null check, so a non-null order must be attached first.
Imports soldaro.pos, soldaro.shop, soldaro.device.client
Imports taa.ui
Imports Xceed.Grid
Imports Xceed.Utils.Collections

Partial Public Class ctrlNaryadEntry
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Declared WithEvents so the Handles c_nar.* methods below follow whichever order SetNarayd
    ''' last assigned.
    ''' </summary>
    Private WithEvents c_nar As WorkNaryad

    Public Property AllowChangePrices As Boolean

#Region " CurrentAuto "
    Public ReadOnly Property AssignedNaryad As Boolean
        Get
            Return c_nar IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Requires c_nar to be set. A Completed value equal to #12:00:00 AM# is the default Date,
    ''' meaning the order is not finished. Rights come back as strings and only the exact text
    ''' "True" grants them.
    ''' </summary>
    Private Sub RefreshLockState()
        btnOrders.Enabled = pos.Rights.GetRight("naryad_etaps") = "True"
        btnDeleteMaterial.Enabled = c_nar.Completed = #12:00:00 AM#
        mnuAddmat.Enabled = c_nar.Completed = #12:00:00 AM#
        btnUnDiscard.Enabled = c_nar.Completed = #12:00:00 AM#
        btnSetWorkers.Enabled = c_nar.Completed = #12:00:00 AM#

        ' Without the manual-state right, the start and complete buttons are disabled, and close,
        ' its separator and the reset button are hidden.
        If pos.Rights.GetRight("naryad_manualstate") = "True" Then
            btnRunInWork.Enabled = c_nar.Completed = #12:00:00 AM#
            btnCompleteWork.Enabled = c_nar.Completed = #12:00:00 AM#
            btnDiscardBeginEnd.Visible = pos.Rights.GetRight("naryad_manualstatereset") = "True"
            btnClose.Enabled = c_nar.Completed = #12:00:00 AM#

            sepWork.Visible = True
            btnClose.Visible = True
        Else
            btnRunInWork.Enabled = False
            btnCompleteWork.Enabled = False

            sepWork.Visible = False
            btnClose.Visible = False
            btnDiscardBeginEnd.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passing Nothing only clears the grid rows and leaves the toolbar states as they were.
    ''' </summary>
    Public Sub SetNarayd(n As WorkNaryad)
        c_nar = n

        If c_nar IsNot Nothing Then
            InitControl()
            RefreshLockState()
        Else
            grdItems.DataRows.Clear()
        End If
    End Sub

    Public Event EntrysChanged As EntrysChangedEventHandler
#End Region

    Public Property AllNewExtended As Boolean

#Region " TreeView "
    ''' <summary>
    ''' Rewrites every cell of one row from the entry in its Tag. Cells are filled only under some
    ''' conditions, for example Begin or Discount, so a value set on an earlier draw stays in place
    ''' when the condition no longer holds.
    ''' </summary>
    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        Dim we As WorkNaryadEntry = CType(r.Tag, WorkNaryadEntry)

        With r
            .Cells("itmID").Value = we.ID
            .Cells("itmCode").Value = we.Code
            ' The lookup key is the entry's Etap as a string. The label uses the stored Position,
            ' for example "2. Body work".
            Dim ord As WorkNaryadOrdering = c_nar.Orderings(CStr(we.Etap))
            .Cells("itmOrder").Value = String.Format("{0}. {1}", ord.Position, ord.Title)
            .Cells("itmType").Value = WorkType.WorkTypes(CStr(we.Type)).Name
            .Cells("itmName").Value = we.Name
            Dim bonus As Integer = we.GetBonuses()
            If bonus > 0 Then
                .Cells("itmBonuses").Value = bonus
            Else
                .Cells("itmBonuses").Value = Nothing
            End If

            If we.Begin <> #12:00:00 AM# Then
                .Cells("itmStarted").Value = we.Begin
                .Cells("itmCount").ReadOnly = True
            End If

            If we.Ends <> #12:00:00 AM# Then .Cells("itmEnded").Value = we.Ends

            ' The padlock image marks locked entries and the grey padlock marks discardable ones.
            If we.Lock = WorkNaryadEntry.LockLevel.locked Then
                .Cells("itmLock").Value = My.Resources.lock
            ElseIf we.Lock = WorkNaryadEntry.LockLevel.discardable Then
                .Cells("itmLock").Value = My.Resources.lock_grey
            Else
                .Cells("itmLock").Value = Nothing
            End If

            ' The row gets a khaki background when materials are present but the mode disallows
            ' them. With no materials it turns khaki only when the mode says they must be present.
            If we.MaterialCount > 0 Then
                .ShowPlusMinus = ShowPlusMinus.Show

                .Cells("itmMaterials").Value = we.MaterialSumm

                If we.MaterialsMode = WorkNaryadEntry.MaterialModes.disallow Then
                    .BackColor = Color.Khaki
                Else
                    .ResetBackColor()
                End If
            Else
                .ShowPlusMinus = ShowPlusMinus.Hide
                .Cells("itmMaterials").Value = Nothing
                ' Collapses an open materials detail grid once the entry has no materials left.
                If .DetailGrids.Count > 0 Then CType(.DetailGrids(0), GroupBase).Collapse()


                If we.MaterialsMode = WorkNaryadEntry.MaterialModes.mustbe Then
                    .BackColor = Color.Khaki
                Else
                    .ResetBackColor()
                End If
            End If


            ' A default Discarded date means the work is active. Discarded works keep their row
            ' but lose their amounts and turn gray.
            If we.Discarded = #12:00:00 AM# Then
                .ResetForeColor()

                .Cells("itmCount").Value = we.Count
                .Cells("itmFixedCost").Value = we.FixedPrice
                ' With a time, the price is per time unit. Example: FixedPrice 100, Time 1.5,
                ' Discount 10 and Count 2 give (150 - 10) * 2 = 280. Rounding is to two decimals,
                ' with halves going away from zero.
                If we.Time > 0 Then
                    .Cells("itmTime").Value = we.Time
                    .Cells("itmSumm").Value = Math.Round((we.FixedPrice * we.Time - we.Discount) * we.Count, 2,
                                                         MidpointRounding.AwayFromZero)
                Else
                    .Cells("itmSumm").Value = Math.Round((we.FixedPrice - we.Discount) * we.Count, 2, MidpointRounding.AwayFromZero)
                End If

                ' The cell shows the total discount, the per-unit discount times Count.
                If we.Discount > 0 Then .Cells("itmDiscount").Value = we.Discount * we.Count
                If we.Materials.Count > 0 Then
                    Dim matdisc As Double = 0
                    ' Sums the material discounts, taking only materials whose DiscountedPrice is
                    ' above their PayPrice. Example: 50 against 45 with Count 3 adds 15.
                    For Each mt As WorkNaryadMaterials In we.Materials
                        If mt.DiscountedPrice - mt.PayPrice > 0 Then
                            matdisc = matdisc + Math.Round((mt.DiscountedPrice - mt.PayPrice) * mt.Count, 2, MidpointRounding.AwayFromZero)
                        End If

                        If matdisc > 0 Then .Cells("itmTvDisc").Value = matdisc
                    Next
                End If

                ' Tax is treated as included in the sum. With Nalog 20 and a sum of 280, 280 * 20
                ' / 120 gives 46.67.
                If we.Nalog > 0 Then .Cells("itmNDS").Value = Math.Round((.Cells("itmSumm").Value * we.Nalog) / (100 + we.Nalog), 2, MidpointRounding.AwayFromZero)
                .Cells("itmTotal").Value = Math.Round(.Cells("itmSumm").Value + .Cells("itmMaterials").Value, 2, MidpointRounding.AwayFromZero)
            Else
                .Cells("itmCount").Value = Nothing
                .Cells("itmFixedCost").Value = Nothing
                .Cells("itmTime").Value = Nothing

                .Cells("itmSumm").Value = Nothing
                .Cells("itmMaterials").Value = Nothing
                .Cells("itmNDS").Value = Nothing
                .Cells("itmTotal").Value = Nothing

                .Cells("itmDiscount").Value = Nothing


                .ForeColor = Color.Gray
            End If

            .Cells("itmUsers").Value = we.GetEx("workerslist", "")

            If we.IsExtended Then .Cells("itmIsExtended").Value = "Да"

            ' This block settles the final ReadOnly state of the count cell, overriding the
            ' setting made when Begin was filled. Once the order runs, only extended works on an
            ' uncompleted order stay editable.
            If c_nar.IsRunned Then
                If we.IsExtended Then
                    If c_nar.Completed <> #12:00:00 AM# Then
                        .Cells("itmCount").ReadOnly = True
                    Else
                        .Cells("itmCount").ReadOnly = False
                    End If
                Else
                    .Cells("itmCount").ReadOnly = True
                End If
            Else
                .Cells("itmCount").ReadOnly = False
            End If

            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' True when the division's warehouse has "endsisolation" set and the division is not the
    ''' current one, or when the division's warehouse differs from the current division's warehouse.
    ''' Otherwise it returns Nothing, which reads as False for a Boolean.
    ''' </summary>
    Private Function IsAnotherDevision(devid As Integer) As Boolean
        Dim dev As shop.Devision = c_devisions(CStr(devid))
        Dim wh As Warehouse = c_warehouses(CStr(dev.Warehouse))
        If wh.GetEx("endsisolation", "") = "True" And devid <> DevisionServices.CurrentDevision.ID Then
            Return True
        ElseIf DevisionServices.CurrentDevision.Warehouse <> c_warehouses(CStr(dev.Warehouse)).ID Then
            Return True
        End If

        Return Nothing
    End Function

    Public Sub ReloadItems()
        LoadItems()
    End Sub

    ''' <summary>
    ''' With chkActive unchecked, every work is listed; with it checked, only works with no
    ''' Discarded date are listed. BeginInit and EndInit bracket the rebuild so the grid updates
    ''' once.
    ''' </summary>
    Private Sub LoadItems()
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        For Each we As WorkNaryadEntry In c_nar.Works
            If chkActive.Checked = False Or we.Discarded = #12:00:00 AM# Then
                Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
                row.Tag = we

                DrawRow(row)

                row.EndEdit()
            End If
        Next

        grdItems.EndInit()
    End Sub
#End Region

#Region " Menu "
    ''' <summary>
    ''' Adds one menu item per material type, tagged with the type. Each item is enabled only by the
    ''' matching matbrowse_ID right.
    ''' </summary>
    Private Sub LoadMaterialsTypes()
        For Each mt As MaterialType In MaterialType.MaterialBrowsers
            With mnuAddmat.DropDownItems.Add(mt.Name)
                .Tag = mt

                .Enabled = pos.Rights.GetRight(String.Format("matbrowse_{0}", mt.ID)) = "True"
            End With
        Next
    End Sub
#End Region

#Region " ToolBar "
    ''' <summary>
    ''' Warehouses and divisions are loaded only on the first call and then reused by
    ''' IsAnotherDevision. toolGoods.Enabled serves as a run-once flag, so the material menu is
    ''' built once and not duplicated on later orders.
    ''' </summary>
    Private Sub InitControl()
        PopupControlContainer1.Manager = pos.Program.PrimaryWindow.mngPrimary
        If c_warehouses Is Nothing Then c_warehouses = Warehouse.GetWarehousesCollection
        If c_devisions Is Nothing Then c_devisions = shop.Devision.GetDevisions

        c_nar.FillDiscounts()

        LoadItems()

        If toolGoods.Enabled = True Then Exit Sub
        toolGoods.Enabled = True

        LoadMaterialsTypes()
    End Sub

    Private Sub btnOrders_Click(sender As Object, e As EventArgs) Handles btnOrders.Click
        Dim frm As New frmWorkNaryadOrderings

        ' After the orderings dialog confirms, orderings are reloaded before works and materials,
        ' because DrawRow looks up each work's ordering by its Etap.
        If frm.ShowOrderings(c_nar) = True Then
            c_nar.FillOrderings()
            c_nar.FillWorksAndMaterials()

            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Called from the submenus built in mnuAdd_DropDownOpening. The clicked item's Tag is the
    ''' browser, and its parent item's Tag is the ordering the new work will belong to. Car stays
    ''' Nothing when the order has no car ID above zero.
    ''' </summary>
    Private Sub BrowseClick(sender As Object, e As ToolStripItemClickedEventArgs)
        Dim br As WorkBrowser = CType(e.ClickedItem.Tag, WorkBrowser)
        Dim car As Cars = Nothing

        If c_nar.Car > 0 Then car = New Cars(c_nar.Car, Nothing)

        Dim modification As New CarModification(c_nar.CarModification, Nothing)

        Dim ord As WorkNaryadOrdering = CType(e.ClickedItem.OwnerItem.Tag, WorkNaryadOrdering)

        br.DoBrowse(c_nar, modification, car, ord, Me.ParentForm)
    End Sub

    ''' <summary>
    ''' Rebuilds the menu on every opening, so the orderings and rights are current. The numbering
    ''' counts from 1 in collection order rather than using the stored Position.
    ''' </summary>
    Private Sub mnuAdd_DropDownOpening(sender As Object, e As EventArgs) Handles mnuAdd.DropDownOpening
        mnuAdd.DropDownItems.Clear()

        GC.Collect()

        Dim car As Cars = New Cars(c_nar.Car, Nothing)

        Dim index As Integer = 1
        For Each ord As WorkNaryadOrdering In c_nar.Orderings
            Dim menu As ToolStripMenuItem = mnuAdd.DropDownItems.Add(String.Format("{0}. {1}", index, ord.Title))
            AddHandler menu.DropDownItemClicked, AddressOf BrowseClick
            menu.Tag = ord

            For Each br As WorkBrowser In WorkBrowser.WrokBrowsers
                With menu.DropDownItems.Add(br.Name)
                    .Tag = br

                    ' Each browser item is enabled only by the workbrowse_ID right.
                    .Enabled = pos.Rights.GetRight(String.Format("workbrowse_{0}", br.ID)) = "True"
                End With
            Next

            index = index + 1
        Next
    End Sub
#End Region

#Region " Events "
    Private Sub c_nar_WorkInserted(we As WorkNaryadEntry) Handles c_nar.WorkInserted
        ' With AllNewExtended set, each inserted work is marked extended and saved at once. This
        ' keeps its count editable while the order runs.
        If AllNewExtended = True Then
            If we.IsExtended = False Then
                With we
                    .IsExtended = True

                    .Save(Nothing)
                End With
            End If
        End If

        ' When the order has work discounts, adding one work can change the others. So discounts
        ' and bonuses are recalculated and RedrawAll is called instead of drawing only the new
        ' row.
        If c_nar.HaveWorkDiscounts = True Then
            With grdItems.DataRows.AddNew
                .Tag = we

                c_nar.UpdateDiscounts()
                c_nar.UpdateBonuses()
                RedrawAll()
            End With
        Else
            ' Bonuses are updated before DrawRow, because DrawRow shows GetBonuses.
            c_nar.UpdateBonuses()

            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            row.Tag = we

            DrawRow(row)
        End If
    End Sub

    Private Sub c_nar_WorkRemoved(we As WorkNaryadEntry) Handles c_nar.WorkRemoved
        ' Rows are matched by reference on Tag, and only the first match is removed.
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            If r.Tag Is we Then
                r.Remove()
                Exit For
            End If
        Next

        If c_nar.HaveWorkDiscounts = True Then
            c_nar.UpdateDiscounts()
            RedrawAll()
        End If
    End Sub

    Private Sub c_nar_WorkChanged(we As WorkNaryadEntry) Handles c_nar.WorkChanged
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            If r.Tag Is we Then
                DrawRow(r)
                Exit For
            End If
        Next
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        c_nar.FillOrderings()
        c_nar.FillWorksAndMaterials()

        LoadItems()

        RefreshLockState()
    End Sub

    ''' <summary>
    ''' Collects the selected entries, first checking whether any of them uses materials already
    ''' issued from a division. Such a case aborts the whole operation. Entries that are
    ''' discardable, or non-extended works in a running order, need a reason, and an empty reason
    ''' cancels.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim dl As New List(Of WorkNaryadEntry)
        Dim discardable As Boolean = False
        Dim outputed As Boolean = False
        Dim devision As String = ""
        Dim rs As String = ""

        For Each d In grdItems.SelectedRows
            If TypeOf d Is Xceed.Grid.DataRow Then
                If TypeOf d.Tag Is WorkNaryadEntry Then
                    Dim we As WorkNaryadEntry = CType(d.Tag, WorkNaryadEntry)
                    ' A single entry that qualifies is enough to require a reason for the whole
                    ' selection.
                    If we.Lock = WorkNaryadEntry.LockLevel.discardable Or (c_nar.IsRunned = True And we.IsExtended = False) Then discardable = True


                    For Each wm As WorkNaryadMaterials In CType(d.Tag, WorkNaryadEntry).Materials
                        If wm.Devision > 0 Then
                            If wm.IsOutputed = True Then
                                outputed = True

                                ' Division names go into a comma-separated list with bold tags,
                                ' which appears in the warning.
                                devision &= String.Format("{0}<b>{1}</b>", If(devision = "", "", ", "), GetMaterialDevision(wm.Devision))
                            End If
                        End If

                        If wm.GetDefinition.AutoReserve = True Then
                            ' Collects the auto-reserved material GUIDs as a quoted,
                            ' comma-separated list for the SQL IN clause below.
                            rs &= String.Format("{0}'{1}'", If(rs = "", "", ","), wm.GUID.ToString)
                        End If
                    Next

                    dl.Add(CType(d.Tag, WorkNaryadEntry))
                End If
            End If
        Next

        If outputed = True Then
            UI.Warning(String.Format("Работы использующие выданные материалы ({0}) нельзя удалить или аннулировать. Обратитесь к ответственным за склад материалов для возврата материалов и повторите попытку.", devision), Nothing)
            Exit Sub
        End If

        Dim discr As String = ""
        If discardable = True Then
            Dim frm As New frmNaryadEntryDiscardReason
            discr = frm.GetReason()

            If discr = "" Then Exit Sub
        End If

        ' In a running order, non-extended works are discarded with the reason instead of removed.
        ' The first failure shows the error and stops, so the later entries and the reserve
        ' cleanup are skipped.
        For Each d As WorkNaryadEntry In dl
            If c_nar.IsRunned = True And d.IsExtended = False Then
                If d.DiscardWork(discr) = False Then
                    UI.Error(PublicData.Session.LastException, Nothing)
                    Exit Sub
                End If
            Else
                If c_nar.RemoveWork(d, discr) = False Then
                    UI.Error(PublicData.Session.LastException.Message, Nothing)
                    Exit Sub
                End If
            End If
        Next


        ' Deletes the warehouse reservations tied to the deleted materials' GUIDs.
        If rs <> "" Then
            PublicData.Session.Execute(String.Format("delete from [dbo].[WareReserve] where [wresDirectLink] in ({0})", rs), False, Nothing)
            If PublicData.Session.LastException IsNot Nothing Then UI.Error(PublicData.Session.LastException, Nothing)
        End If


        dl = Nothing
        GC.Collect()

        ' Works and materials are reloaded from the order. The grid is rebuilt only when
        ' UpdateDiscounts returns True.
        c_nar.FillWorksAndMaterials()

        If c_nar.UpdateDiscounts() = True Then
            c_nar.UpdateBonuses()

            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' The new count is clamped at zero, so -3 is stored as 0. Nothing happens when the value is
    ''' unchanged.
    ''' </summary>
    Private Sub EditCount(sender As Object, e As EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim we As WorkNaryadEntry = sender.ParentRow.Tag
        Dim newcount As Double = Math.Max(sender.Value, 0)
        If we.Count <> newcount Then
            ' Records the old and new counts in the order's history before the entry is changed.
            HistoryEvent(c_nar.GUID, HistoryActions.workcountchanged, HistoryActions.HistoryMarks.none, DevisionServices.CurrentDevision.ID, String.Format("Изменено количество работ [{0}] с {1} на {2}", we.Name, we.Count, newcount))

            we.Count = newcount
            ' Discounts and bonuses are recalculated before ChangeWork saves the entry. On success
            ' every row is redrawn, because other works' discounts may have changed.
            c_nar.UpdateDiscounts()
            c_nar.UpdateBonuses()

            If c_nar.ChangeWork(we) = False Then
                UI.Error("Не удалось сохранить изменения", Nothing)
            Else
                RedrawAll()
            End If
        End If
    End Sub

#End Region
End Class
