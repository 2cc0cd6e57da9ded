' Shows work naryads for the current devision and moves the materials of a chosen naryad through
' three states: queued for collection (wnmCollected = 0), collected but not yet output, and
' output. LoadNaryads fills the naryad grid and resets the form. A click on a naryad row runs
' SetNaryad, which loads the naryad's details, counters and items. The radio buttons and
' chkShowAll reload the items through LoadItems, which rebuilds the c_filter parts each time. The
' action buttons write the state changes to the database and then refresh the counters and the
' item list.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports lordetra.ui

Public Class frmMaterialOutputs
    ''' <summary>
    ''' Stays True until Load finishes, so the CheckedChanged handlers do not query while
    ''' designer-set control states are applied before any naryad is chosen.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' The three parts are: 0 the naryad, 1 the material state, 2 the warehouse restriction (empty
    ''' when chkShowAll is checked). LoadItems passes them to GetFilter to build the text after the
    ''' view name.
    ''' </summary>
    Private c_filter() As String = {"", "", ""}
    ''' <summary>
    ''' Placed in the itmLock cell of rows from another warehouse. GetSelectedMaterials and
    ''' GetCurrentMaterials leave out every row whose lock cell is set.
    ''' </summary>
    Private c_imglock As Image = My.Resources.lock
    ''' <summary>
    ''' Nothing until a naryad row is clicked and again after ClearNaryad. LoadItems does nothing
    ''' while it is Nothing.
    ''' </summary>
    Private c_naryad As WorkNaryad = Nothing

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Needs c_naryad to be set. It is called only from LoadItems, after that method's Nothing
    ''' check. Every button and output column is hidden first, and only the ones for the checked
    ''' state are shown again.
    ''' </summary>
    Private Sub SetFilter()
        c_filter(0) = String.Format("wneNaryad = {0}", c_naryad.ID)
        ' Unchecked, only materials whose wnmDevision belongs to a devision with the current
        ' devision's warehouse are listed.
        If chkShowAll.Checked Then
            itmLock.Visible = True
            c_filter(2) = ""
        Else
            itmLock.Visible = False
            c_filter(2) = String.Format("wnmDevision in (select otdID from [dbo].[Devision] where otdWarehouse = {0})", DevisionServices.CurrentDevision.Warehouse)
        End If
        btnCollected.Visible = False
        btnReturn.Visible = False
        btnOutput.Visible = False
        itmOutputed.Visible = False
        itmWho.Visible = False
        itmWhom.Visible = False
        grdOutputs.SelectionMode = SelectionMode.MultiExtended
        ' The three state filters cover every material: not collected, collected but not output,
        ' and output.
        If rbtQueue.Checked Then
            btnCollected.Visible = True
            c_filter(1) = "wnmCollected = 0"
        ElseIf rbtCollected.Checked Then
            btnReturn.Visible = True
            btnOutput.Visible = True
            c_filter(1) = "wnmCollected = 1 and wnmOutputed is null"
        Else
            btnReturn.Visible = True
            itmOutputed.Visible = True
            itmWho.Visible = True
            itmWhom.Visible = True
            c_filter(1) = "wnmOutputed is not null"
            ' Single selection here, because btnReturn in this state handles exactly one output
            ' row.
            grdOutputs.SelectionMode = SelectionMode.One
        End If
    End Sub

    Private Sub LoadItems()
        If c_naryad Is Nothing Then Return
        SetFilter()
        Dim reader As SessionReader = Session.ExecuteReader(String.Format("select * from dbo.naryad_WareOutMaterials {0} order by otdName, wnmName", GetFilter(c_filter)))
        ' The grid is cleared and refilled inside BeginInit/EndInit, so it is rebuilt in one pass.
        grdOutputs.BeginInit()
        grdOutputs.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While reader.Read
            row = grdOutputs.DataRows.AddNew
            ' The Tag holds wnmID. The selection helpers join these values into the id lists used
            ' by the update statements.
            row.Tag = reader("wnmID")
            row.Cells("itmDev").Value = CStr(reader("otdName"))
            row.Cells("itmCode").Value = CInt(reader("wnmCode"))
            row.Cells("itmArt").Value = CStr(reader("wnmArt"))
            row.Cells("itmName").Value = CStr(reader("wnmName"))
            row.Cells("itmCount").Value = CDbl(reader("wnmCount"))
            ' The output time, who and whom cells are filled only for rows that have been output;
            ' other rows leave them empty.
            If Not IsDBNull(reader("wnmOutputed")) Then
                row.Cells("itmOutputed").Value = CDate(reader("wnmOutputed"))
                row.Cells("itmWho").Value = CStr(reader("mngName"))
                row.Cells("itmWhom").Value = CStr(reader("whom"))
            End If
            ' Rows whose otdWarehouse differs from the current devision's warehouse are shown grey
            ' and locked, so no button can act on them.
            If reader("otdWarehouse") <> DevisionServices.CurrentDevision.Warehouse Then
                row.ForeColor = Color.Gray
                row.Cells("itmLock").Value = c_imglock
            End If
            row.EndEdit()
        End While
        reader.Close()
        grdOutputs.EndInit()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadNaryads()
    End Sub

    ''' <summary>
    ''' Returns the form to the no-naryad state. Disabling the split container keeps the state
    ''' buttons out of reach until SetNaryad enables it again.
    ''' </summary>
    Private Sub ClearNaryad()
        c_naryad = Nothing
        grdOutputs.DataRows.Clear()
        SplitContainerControl1.Enabled = False
        lblTitle.Text = "н/д"
        lblMaster.Text = "н/д"
        lblType.Text = "н/д"
        rbtQueue.Text = "На сборку"
        rbtCollected.Text = "Готово к выдаче"
        rbtOuted.Text = "Выдано"
    End Sub

    ''' <summary>
    ''' Reads the first row of naryad_WareOutStat. A positive count is appended to the caption, so
    ''' queue = 3 gives "На сборку (3)". A zero count, or no row at all, leaves the plain caption.
    ''' </summary>
    Private Sub RefreshStats()
        Dim reader As SessionReader = Session.ExecuteReader(String.Format("exec dbo.naryad_WareOutStat {0}", c_naryad.ID))
        If reader.Read Then
            If reader.Item("queue") > 0 Then
                rbtQueue.Text = "На сборку (" & reader.Item("queue") & ")"
            Else
                rbtQueue.Text = "На сборку"
            End If
            If reader.Item("collected") > 0 Then
                rbtCollected.Text = "Готово к выдаче (" & reader.Item("collected") & ")"
            Else
                rbtCollected.Text = "Готово к выдаче"
            End If
            If reader.Item("outed") > 0 Then
                rbtOuted.Text = "Выдано (" & reader.Item("outed") & ")"
            Else
                rbtOuted.Text = "Выдано"
            End If
        Else
            rbtQueue.Text = "На сборку"
            rbtCollected.Text = "Готово к выдаче"
            rbtOuted.Text = "Выдано"
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Lists the naryads for the current devision ID. ClearNaryad runs before the refill, so the
    ''' previous selection and its items are dropped on Load and on every Refresh.
    ''' </summary>
    Private Sub LoadNaryads()
        Dim reader As SessionReader = Session.ExecuteReader(String.Format("exec dbo.narayd_WareoutList {0}", DevisionServices.CurrentDevision.ID))
        grdNaryads.BeginInit()
        grdNaryads.DataRows.Clear()
        ClearNaryad()
        Dim ndrow As Xceed.Grid.DataRow
        While reader.Read
            ndrow = grdNaryads.DataRows.AddNew
            ndrow.Tag = reader("wknID")
            ndrow.Cells("itmID").Value = CInt(reader("wknID"))
            ' Without a gos number, "***" plus the end of the VIN is shown. For a 17-character
            ' VIN, Mid starts at position 12 and returns the last six characters.
            If reader("carGosNumber") <> "" Then
                ndrow.Cells("itmNumber").Value = CStr(reader("carGosNumber"))
            Else
                ndrow.Cells("itmNumber").Value = String.Format("***{0}", Mid(CStr(reader("carVIN")), CStr(reader("carVIN")).Length - 5))
            End If
            ndrow.Cells("itmModel").Value = CStr(reader("cmkTitle") & " " & reader("cmdTitle"))
            ndrow.EndEdit()
        End While
        reader.Close()
        grdNaryads.EndInit()
    End Sub

    Private Sub frmMaterialOutputs_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadNaryads()
        ExceedEx.SelectedSummaryRow.AddRow(grdOutputs, "itmCount")
        ' Cleared only after the first list is built, so from here on the radio and checkbox
        ' handlers reload items.
        c_loading = False
    End Sub

    ''' <summary>
    ''' Handles clicks on three cells of the naryad row template; the parent row's Tag carries
    ''' wknID. If rbtQueue is already checked, setting it again would raise no CheckedChanged event,
    ''' so LoadItems is called directly. Otherwise, checking it triggers the handler, which loads
    ''' the items.
    ''' </summary>
    Private Sub SetNaryad(sender As Object, e As System.EventArgs) Handles celldataRowTemplate2Column1.Click, celldataRowTemplate2Column11.Click, celldataRowTemplate2Column12.Click
        c_naryad = New WorkNaryad(CInt(sender.ParentRow.Tag))
        lblTitle.Text = c_naryad.ID
        lblType.Text = c_naryad.GetDefinition().Name
        Dim mng As Manager = ManagersService.Managers(c_naryad.Manager)
        lblMaster.Text = String.Format("{0} (внутр.: {1}, моб.: {2})", mng.FullName, mng.InternalPhone, mng.WorkPhone)
        RefreshStats()
        SplitContainerControl1.Enabled = True
        If rbtQueue.Checked Then
            LoadItems()
        Else
            rbtQueue.Checked = True
        End If
    End Sub

    Private Sub rbtQueue_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtOuted.CheckedChanged, rbtQueue.CheckedChanged, rbtCollected.CheckedChanged
        If c_loading Then Return
        ' Switching buttons raises the event for both the unchecked and the checked button.
        ' Ignoring the unchecked one keeps it to one reload per switch.
        If sender.Checked = False Then Return
        LoadItems()
    End Sub

    ''' <summary>
    ''' Joins the Tags of the selected, unlocked data rows with commas: selected ids 5 and 9 give
    ''' "5,9". With none, the result is "", and callers show a warning instead of running SQL.
    ''' </summary>
    Private Function GetSelectedMaterials() As String
        Dim result As String = ""
        For Each srow As Object In grdOutputs.SelectedRows
            If TypeOf srow Is Xceed.Grid.DataRow Then
                If srow.Cells("itmLock").Value Is Nothing Then
                    result &= If(result = "", "", ",") & srow.Tag
                End If
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Works like GetSelectedMaterials but over every shown row, so btnOutput issues the whole
    ''' collected list at once.
    ''' </summary>
    Private Function GetCurrentMaterials() As String
        Dim result As String = ""
        For Each srow As Object In grdOutputs.DataRows
            If TypeOf srow Is Xceed.Grid.DataRow Then
                If srow.Cells("itmLock").Value Is Nothing Then
                    result &= If(result = "", "", ",") & srow.Tag
                End If
            End If
        Next
        Return result
    End Function

    Private Sub btnCollected_Click(sender As System.Object, e As System.EventArgs) Handles btnCollected.Click
        Dim materials As String = GetSelectedMaterials()
        If materials <> "" Then
            ' The wnmCollected = 0 condition leaves rows that are already collected unchanged. If
            ' the queue is empty afterwards, the form switches to the collected state, whose
            ' handler loads it.
            Session.Execute(String.Format("update WorkNaryadMaterials set wnmCollected = 1 where wnmCollected = 0 and wnmID in ({0})", materials))
            If Session.LastException Is Nothing Then
                RefreshStats()
                LoadItems()
                If grdOutputs.DataRows.Count = 0 Then
                    rbtCollected.Checked = True
                End If
            Else
                UI.Error(Session.LastException)
            End If

        Else
            UI.Warning("Не выбраны материалы")
        End If
    End Sub

    Private Sub btnOutput_Click(sender As System.Object, e As System.EventArgs) Handles btnOutput.Click
        Dim materials As String = GetCurrentMaterials()
        If materials <> "" Then
            Dim frm As New frmMaterialOutputReceiver
            ' An empty receiver means the dialog was cancelled, and nothing is written.
            Dim receiver As String = frm.SelectReceiver(materials)
            If receiver <> "" Then
                Dim queries As New Collections.Specialized.StringCollection
                ' The first four statements touch only type-0 materials whose devision warehouse
                ' differs from the warehouse of the naryad's wknWorkAt devision. They must run
                ' before the wnmDevision update below: after it, the two warehouses match and
                ' these conditions would select nothing. This one moves the linked WareReserve
                ' rows to the work devision.
                queries.Add(String.Format("update WareReserve 
set wresDevision = (select wknWorkAt from WorkNaryadMaterials nm
					inner join WorkNaryadEntry on wneID = wnmWork
					inner join WorkNaryad on wknID = wneNaryad
				   where nm.wnmGUID = wresDirectLink)
where wresDirectLink in (
	select wnmGUID from WorkNaryadMaterials
	inner join WorkNaryadEntry on wneID = wnmWork
	inner join WorkNaryad on wknID = wneNaryad
	inner join Devision nd on nd.otdID = wknWorkAt 
	inner join Devision md on md.otdID = wnmDevision
	where wnmID in ({0}) and wnmType = 0 and nd.otdWarehouse <> md.otdWarehouse)", materials))

                ' Income record at wknWorkAt with the positive count.
                queries.Add(String.Format("--Приход на склад
	insert into [dbo].[WareIO] (wioSource, [wioLink], [wioDirectLink], [wioDate], [wioGood], [wioCount], [wioPrice], [wioAuthor], [wioDevision], [wioActive], [wioLock], [wioComment])
	select 1, wnmGUID, wnmGUID, getdate(), wnmCode, wnmCount, wnmPayPrice, suser_sname(), wknWorkAt, 1, 1, 'Передача в сервис по заказ-наряду№' + cast(wknID as varchar(10)) + ' из (' + whName + '), г/н ' + carGosNumber from WorkNaryadMaterials
	inner join WorkNaryadEntry on wneID = wnmWork
	inner join WorkNaryad on wknID = wneNaryad
	inner join Cars on wknCar = carID
	inner join Devision nd on nd.otdID = wknWorkAt 
	inner join Devision md on md.otdID = wnmDevision
	inner join Warehouse on whID = md.otdWarehouse
	where wnmID in ({0}) and wnmType = 0 and nd.otdWarehouse <> md.otdWarehouse", materials))

                ' Matching record with the negated count at the material's current devision. A
                ' count of 2 gives +2 at the work devision and −2 at the source, a transfer
                ' between warehouses.
                queries.Add(String.Format("--Списание со склада выдающего
	insert into [dbo].[WareIO] (wioSource, [wioLink], [wioDirectLink], [wioDate], [wioGood], [wioCount], [wioPrice], [wioAuthor], [wioDevision], [wioActive], [wioLock], [wioComment])
	select 1, wnmGUID, wnmGUID, getdate(), wnmCode, -wnmCount, wnmPayPrice, suser_sname(), wnmDevision, 1, 1, 'Передача в сервис по заказ-наряду№' + cast(wknID as varchar(10)) + ' (' + whName + '), г/н ' + carGosNumber from WorkNaryadMaterials
	inner join WorkNaryadEntry on wneID = wnmWork
	inner join WorkNaryad on wknID = wneNaryad
	inner join Cars on wknCar = carID
	inner join Devision nd on nd.otdID = wknWorkAt 
	inner join Devision md on md.otdID = wnmDevision
	inner join Warehouse on whID = nd.otdWarehouse
	where wnmID in ({0}) and wnmType = 0 and nd.otdWarehouse <> md.otdWarehouse", materials))

                ' Moves the material itself to the work devision, so the cross-warehouse condition
                ' no longer holds for it.
                queries.Add(String.Format("update WorkNaryadMaterials
set wnmDevision = (select wknWorkAt from WorkNaryadMaterials nm
					inner join WorkNaryadEntry on wneID = wnmWork
					inner join WorkNaryad on wknID = wneNaryad
				   where nm.wnmID = WorkNaryadMaterials.wnmID)
where wnmID in (
	select wnmID from WorkNaryadMaterials
	inner join WorkNaryadEntry on wneID = wnmWork
	inner join WorkNaryad on wknID = wneNaryad
	inner join Devision nd on nd.otdID = wknWorkAt 
	inner join Devision md on md.otdID = wnmDevision
	where wnmID in ({0}) and wnmType = 0 and nd.otdWarehouse <> md.otdWarehouse)", materials))

                ' Applies to every collected material in the list, of any type. Single quotes in
                ' the receiver are doubled to fit inside the SQL literal.
                queries.Add(String.Format("update WorkNaryadMaterials set [wnmOutputed] = getdate(), [wnmOutputer] = suser_sname(), wnmReceiver = '{1}' where wnmCollected = 1  and wnmID in ({0})", materials, receiver.Replace("'", "''")))
                ' On success, the counters and the collected list are reloaded. On failure,
                ' Session.LastException is shown.
                If Session.ExecuteCollection(queries) Then
                    RefreshStats()
                    LoadItems()
                Else
                    UI.Error(Session.LastException)
                End If

            End If
        Else
            UI.Warning("Нет материалов к выдаче")
        End If
    End Sub

    Private Sub btnReturn_Click(sender As System.Object, e As System.EventArgs) Handles btnReturn.Click
        ' In the collected state, selected rows go back to the queue. In the output state, one row
        ' is passed to frmMaterialOutputsReturn. In the queue state, the button is hidden, and a
        ' click does nothing.
        If rbtCollected.Checked Then
            Dim materials As String = GetSelectedMaterials()
            If materials <> "" Then
                Session.Execute(String.Format("update WorkNaryadMaterials set wnmCollected = 0 where wnmCollected = 1 and wnmOutputed is null and wnmID in ({0})", materials))
                If Session.LastException Is Nothing Then
                    RefreshStats()
                    LoadItems()
                    If grdOutputs.DataRows.Count = 0 Then
                        rbtQueue.Checked = True
                    End If
                Else
                    UI.Error(Session.LastException)
                End If
            Else
                UI.Warning("Не выбраны материалы")
            End If
        ElseIf rbtOuted.Checked Then
            Dim outMaterials As String = GetSelectedMaterials()
            ' The single-selection mode and the count check mean outMaterials holds one id, so
            ' CInt can parse it. The check also fails for a locked row, whose id is left out.
            If grdOutputs.SelectedRows.Count = 1 AndAlso outMaterials <> "" Then
                Dim itmID As Integer = CInt(outMaterials)
                Dim wfrm As New frmMaterialOutputsReturn
                If wfrm.DoReturn(itmID) Then
                    RefreshStats()
                    LoadItems()
                End If
            Else
                UI.Warning("Не выбраны материалы")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads with the changed warehouse filter. Without a naryad, LoadItems returns at once.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAll.CheckedChanged
        If c_loading Then Return
        LoadItems()
    End Sub
End Class
