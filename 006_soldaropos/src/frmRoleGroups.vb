''' <summary>
''' A form that lists role groups in one grid and, for the selected group, that group's roles in a
''' second grid, each with a check cell. LoadGroups runs a query ordered by title and hands the
''' reader to GroupsLoad. Clicking a group row stores its id in c_group, and LoadEntry then requests
''' that group's roles, which RolesLoad fills in. Clicking a role's check cell runs a toggle
''' procedure and shows the state it returns. In c_group, zero means no group is selected, and every
''' successful group reload resets it.
''' </summary>
Public Class frmRoleGroups
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub


    Private Sub LoadGroups()
        Program.Session.ExecuteReader(
            "select * from [dbo].[ManagerRolesGroups] order by [mrgTitle]",
            AddressOf GroupsLoad, 60)
    End Sub


    Private Sub frmRoleGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGroups()
    End Sub


    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()        
    End Sub


    ''' <summary>
    ''' Id of the selected group. With 0, LoadEntry clears the roles grid instead of querying.
    ''' </summary>
    Private c_group As Integer = 0


    Private Sub SelectGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column12.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column1.Click
        ' The row's Tag holds the mrgID set in GroupsLoad.
        c_group = sender.ParentRow.Tag     
        LoadEntry()
    End Sub


    Private Sub LoadEntry()
        If c_group = 0 Then
            grdRoles.DataRows.Clear()
        Else
            Program.Session.ExecuteReader(
                $"exec dbo.roles_GetGroupRoles {c_group}",
                AddressOf RolesLoad, 60)
        End If
    End Sub


    Private Sub EditGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick,
        celldataRowTemplate1Column11.DoubleClick,
        celldataRowTemplate1Column12.DoubleClick
        Dim item As New ManagerRolesGroups(CInt(sender.ParentRow.Tag))
        ' A reload only follows a True result from Edit, and that reload also clears the current
        ' selection.
        If item.Edit() Then
            LoadGroups()
        End If
    End Sub


    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim item As New ManagerRolesGroups(0)
        If item.Edit Then
            LoadGroups()
        End If
    End Sub


    Private Sub ToggleCheck(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column11.Click
        Dim k As Int32 = sender.ParentRow.Tag                               ' роль
        ' Role rows exist only after a non-zero group was loaded, so c_group is that group's id
        ' here.
        Dim v As Boolean = Program.Session.ExecuteScalar(
         $"exec dbo.roles_ToggleGroupEntry {c_group}, {k}", False, Nothing)
        ' The cell takes the procedure's returned state rather than flipping its own value.
        sender.Value = v
    End Sub


    Private Sub GroupsLoad(e As soldaro.services.Session.ReaderArgs)
        If (e.IsOk) Then
            grdGroups.BeginInit()
            grdGroups.DataRows.Clear()
            While e.Read()
                With grdGroups.DataRows.AddNew()
                    .Tag = e.Values("mrgID")
                    .Cells("itmID").Value = e.Values("mrgID")
                    .Cells("itmTitle").Value = e.Values("mrgTitle")
                    If e.Values("mrgSystem") = True Then
                        .Cells("itmSystem").Value = My.Resources.lock
                    End If
                    .EndEdit()
                End With
            End While
            grdGroups.EndInit()
            ' The rebuilt list has no selection, so the roles shown for the old group are cleared.
            grdRoles.DataRows.Clear()
            c_group = 0
        End If
    End Sub


    Private Sub RolesLoad(e As soldaro.services.Session.ReaderArgs)
        If (e.IsOk) Then
            grdRoles.BeginInit()
            grdRoles.DataRows.Clear()
            While e.Read()
                With grdRoles.DataRows.AddNew()
                    .Tag = e.Values("dmrID")
                    .Cells("rolID").Value = e.Values("dmrID")
                    .Cells("rolTitle").Value = e.Values("dmrTitle")
                    ' A role is checked when its mgeID is not null.
                    .Cells("rolCheck").Value = Not IsDBNull(e.Values("mgeID"))
                    .EndEdit()
                End With
            End While
            grdRoles.EndInit()
        End If
    End Sub
End Class
