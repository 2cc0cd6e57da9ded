' Lets the user manage work groups and tick which works belong to each one. Groups are listed in
' grdGroups; clicking one stores its ID in c_group, and LoadEntry then fills grdItems with the
' works that pass the folder and type filters, each marked with whether it is linked to that
' group. Ticking a work calls a stored procedure that switches its link and shows the returned
' state. The two filter arrays are rebuilt by SetFilter and by folder selection before each query
' reads them.
Imports soldaro.services
Imports Xceed.Grid
Public Class frmWorkGroups
    ''' <summary>
    ''' Stays True until the first load finishes so chkActiveOnly_CheckedChanged does not reload
    ''' groups while the form is still being set up.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' ID of the group whose works are shown; -1 means no group is selected, and LoadEntry then
    ''' only clears the works grid.
    ''' </summary>
    Dim c_group As Integer = -1
    ''' <summary>
    ''' Slot 0 holds the rights condition and slot 1 the active-only condition; SetFilter rewrites
    ''' both before every group query.
    ''' </summary>
    Dim c_groupfilter As String() = {"", ""}
    ''' <summary>
    ''' Only works with workType 2 and workActive 1 are listed; slot 2 is the folder condition,
    ''' empty at start and set by WorkGroups1_FolderSelected.
    ''' </summary>
    Dim c_entryfilter As String() = {"workType = 2", "workActive = 1", ""}
    Dim c_folder As Integer = -1
    Private Sub SetFilter()
        ' "my" limits the list to groups the current SQL login created, "full" shows all, and any
        ' other right gives "1 = 2", which no row matches, so the grid ends up empty.
        Select Case soldaro.pos.Rights.GetRight("work_groups")
            Case "my"
                c_groupfilter(0) = "wrgAuthor = suser_sname()"
            Case "full"
                c_groupfilter(0) = ""
            Case Else
                c_groupfilter(0) = "1 = 2"
        End Select
        ' When only active groups are listed, every row would show True, so the active column is
        ' hidden.
        If chkActiveOnly.Checked Then
            c_groupfilter(1) = "[wrgActive] = 1"
            itmActive.Visible = False
        Else
            c_groupfilter(1) = ""
            itmActive.Visible = True
        End If
    End Sub
    Private Sub LoadGroups()

        SetFilter()

        ' The callback fills the grid only when e.IsOk; otherwise the grid keeps its old rows.
        PublicData.Session.ExecuteReader(String.Format("select * from dbo.work_Groups {0} order by [wrgTitle]", mdlSQL.GetFilter(c_groupfilter)), Sub(e)
                                                                                                                                    If e.IsOk Then

                                                                                                                                        grdGroups.BeginInit()
                                                                                                                                        grdGroups.DataRows.Clear()

                                                                                                                                        Do While e.Read
                                                                                                                                            Dim l_DataRow1 = grdGroups.DataRows.AddNew
                                                                                                                                            ' The row Tag holds wrgID; the click and
                                                                                                                                            ' double-click handlers read it back through
                                                                                                                                            ' sender.ParentRow.Tag.
                                                                                                                                            l_DataRow1.Tag = e.Values("wrgID")
                                                                                                                                            l_DataRow1.Cells("itmID").Value = CInt(e.Values("wrgID"))
                                                                                                                                            l_DataRow1.Cells("itmTitle").Value = CStr(e.Values("wrgTitle"))
                                                                                                                                            l_DataRow1.Cells("itmActive").Value = CBool(e.Values("wrgActive"))
                                                                                                                                            ' wrgeCount may be NULL, in which case the links
                                                                                                                                            ' cell is left empty.
                                                                                                                                            If Not IsDBNull(e.Values("wrgeCount")) Then
                                                                                                                                                l_DataRow1.Cells("itmLinks").Value = CInt(e.Values("wrgeCount"))
                                                                                                                                            End If
                                                                                                                                            l_DataRow1.EndEdit()
                                                                                                                                        Loop
                                                                                                                                        grdGroups.EndInit()
                                                                                                                                        ' Reloading groups drops the current selection, so
                                                                                                                                        ' the next click on any group is treated as a new
                                                                                                                                        ' choice.
                                                                                                                                        c_group = -1
                                                                                                                                    End If
                                                                                                                                End Sub, 60)
    End Sub
    Private Sub frmWorkGroups_Load(sender As Object, e As EventArgs) Handles Me.Load
        WorkGroups1.LoadFolders()

        LoadGroups()

        ' Cleared only after folders and groups are loaded, so the checkbox handler can react from
        ' now on.
        c_loading = False
    End Sub
    Private Sub LoadEntry()

        If c_group = -1 Then
            grdItems.DataRows.Clear()
        Else
            ' The left outer join keeps every work that passes c_entryfilter; wrgeID is non-NULL
            ' only when that work is linked to the selected group, which the grid shows in
            ' itmCheck. {0} takes the filter and {1} the group ID, e.g. group 5 gives "[wrgeGroup]
            ' = 5".
            PublicData.Session.ExecuteReader(String.Format("select [workID], [workCode], [workTitle], [workTime], [wrgeID] from [dbo].[Works] 
left outer join [dbo].[WorkGroupsEntry] on workID = [wrgeWork] and [wrgeGroup] = {1}
{0} order by [workTitle]", mdlSQL.GetFilter(c_entryfilter), c_group), Sub(e)
                                                                                                                                               If e.IsOk Then
                                                                                                                                                   grdItems.BeginInit()
                                                                                                                                                   grdItems.DataRows.Clear()

                                                                                                                                                   Do While e.Read
                                                                                                                                                       Dim l_DataRow1 = grdItems.DataRows.AddNew
                                                                                                                                                       l_DataRow1.Tag = e.Values("workID")
                                                                                                                                                       l_DataRow1.Cells("itmID").Value = CInt(e.Values("workID"))
                                                                                                                                                       l_DataRow1.Cells("itmCode").Value = CStr(e.Values("workCode"))
                                                                                                                                                       l_DataRow1.Cells("itmName").Value = CStr(e.Values("workTitle"))
                                                                                                                                                       l_DataRow1.Cells("itmCheck").Value = Not IsDBNull(e.Values("wrgeID"))
                                                                                                                                                       l_DataRow1.EndEdit()
                                                                                                                                                   Loop
                                                                                                                                                   grdItems.EndInit()

                                                                                                                                               End If
                                                                                                                                           End Sub, 60)
        End If

    End Sub
    ''' <summary>
    ''' Clicking any of the three cells of a group row selects that group.
    ''' </summary>
    Private Sub SelectGroup(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column12.Click
        Dim l_id As Integer = sender.ParentRow.Tag

        ' Clicking the group that is already shown returns at once, so the works list is not
        ' queried again.
        If c_group = l_id Then Return
        c_group = l_id

        LoadEntry()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' ID 0 is passed for a new group; Edit returns True when the user saves it, and l_group.ID
        ' then holds the new group's ID.
        Dim l_group As New WorkGroups(0)
        If l_group.Edit Then
            ' The new row is added by hand rather than by reloading, so only its ID and title are
            ' filled in.
            Dim l_row As Xceed.Grid.DataRow = grdGroups.DataRows.AddNew
            With l_row
                .Tag = l_group.ID
                .Cells("itmID").Value = l_group.ID
                .Cells("itmTitle").Value = l_group.Title
                .EndEdit()
            End With

            ' Selecting and scrolling to the new row keeps the grid in step with c_group, which is
            ' set next.
            With grdGroups
                .SelectedRows.Clear()
                .SelectedRows.Add(l_row)
                .CurrentRow = l_row
                l_row.BringIntoView()
            End With

            c_group = l_group.ID
            LoadEntry()
        End If
    End Sub

    Private Sub SwitchEntry(sender As Object, e As System.EventArgs) Handles cellDataRow1Column2.Click
        ' Links can only be switched once a real group is selected, so clicks are ignored while
        ' c_group is -1.
        If c_group > 0 Then
            Dim l_work As Integer = sender.ParentRow.Tag
            ' For group 5 and work 12 this runs "exec dbo.works_swithgroupentry 5, 12"; the scalar
            ' it returns, read as a Boolean, becomes the checkbox value, so the cell shows the
            ' state stored by the procedure.
            sender.Value = CBool(PublicData.Session.ExecuteScalar(String.Format("exec dbo.works_swithgroupentry {0}, {1}", c_group, l_work), False, Nothing))
        End If
    End Sub

    Private Sub WorkGroups1_FolderSelected(id As Integer) Handles WorkGroups1.FolderSelected
        ' -1 lists works with no folder, 0 lists works in all folders, and any other ID limits the
        ' list to that folder, e.g. 7 gives "[workGroup] = 7".
        If id = -1 Then
            c_entryfilter(2) = "[workGroup] is null"
        ElseIf id = 0 Then
            c_entryfilter(2) = ""
        Else
            c_entryfilter(2) = String.Format("[workGroup] = {0}", id)
        End If

        ' The works list is reloaded for the current group; if none is selected, it is only
        ' cleared.
        LoadEntry()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub chkActiveOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiveOnly.CheckedChanged
        ' Checks made while the form is loading are ignored, because frmWorkGroups_Load loads the
        ' groups itself.
        If c_loading Then Return

        LoadGroups()
    End Sub

    Private Sub EditGroup(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column2.DoubleClick
        ' The group is built from the row's wrgID, so Edit works on the existing group and not on
        ' a new one.
        Dim l_group As New WorkGroups(CInt(sender.ParentRow.Tag))

        If l_group.Edit Then
            ' On save, only the title and active cells of that row are updated in place; the group
            ' list is not queried again.
            With CType(sender.ParentRow, Xceed.Grid.DataRow)
                .Cells("itmTitle").Value = l_group.Title
                .Cells("itmActive").Value = l_group.Active
            End With
        End If
    End Sub
End Class
