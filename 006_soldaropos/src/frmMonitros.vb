' Manages display-monitor groups, the monitors assigned to each group, and the image or video
' content shown by each group. On load the group grid is filled and the other two grids are
' cleared. Clicking a group row passes it to SetGroup, which stores it in c_group, enables the two
' tool strips and loads monitors and content filtered by c_group.ID. The monitor and content
' actions read c_group.ID, so they rely on a group having been selected first. Group 0 marks
' unassigned monitors: they fill the Add Monitor menu, and removing a monitor from a group sets it
' back to 0.
Imports System.Net
Imports lordetra.ui

Public Class frmMonitros
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub LoadGroups()
        ' Rows come back ordered by title; BeginInit/EndInit wrap the clear-and-refill so the grid
        ' takes all rows in one pass.
        Dim rs = Program.Session.ExecuteReader("select * from [dbo].[MonitorsGroups] order by [mongTitle]", False, Nothing)
        grdGroups.BeginInit()
        grdGroups.DataRows.Clear()
        While rs.Read
            Dim row As Xceed.Grid.DataRow = grdGroups.DataRows.AddNew
            ' The raw mongID kept in Tag is what SelectGroup and the group double-click handler
            ' read back through ParentRow.Tag.
            row.Tag = rs.Item("mongID")
            row.Cells("itmID").Value = CInt(rs.Item("mongID"))
            row.Cells("itmTitle").Value = CStr(rs.Item("mongTitle"))
            row.Cells("itmActive").Value = CBool(rs.Item("mongActive"))
            row.EndEdit()
        End While
        rs.Close()
        grdGroups.EndInit()
    End Sub
    Private Sub frmMonitros_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadGroups()
        ' Starts with no group, so the monitor and content grids stay empty and their tool strips
        ' are disabled until a row is clicked.
        SetGroup(Nothing)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()
    End Sub

    Private c_group As MonitorsGroups = Nothing
    ''' <summary>
    ''' This is the only place c_group changes. Nothing clears the grids instead of querying,
    ''' because LoadMonitors and LoadContents read c_group.ID.
    ''' </summary>
    Private Sub SetGroup(g As MonitorsGroups)
        c_group = g
        toolMons.Enabled = c_group IsNot Nothing
        toolContent.Enabled = c_group IsNot Nothing
        If c_group IsNot Nothing Then
            LoadMonitors()
            LoadContents()
        Else
            grdMons.DataRows.Clear()
            grdContent.DataRows.Clear()
        End If
    End Sub

    Private Sub LoadMonitors()
        ' The extra column "last" is the whole number of minutes between monLastSeen and the
        ' server's current time.
        Dim rs = Program.Session.ExecuteReader("select *, datediff(minute, monLastSeen, getdate()) [last] from [dbo].[Monitors] where [monGroup] = " & c_group.ID & " order by [monTitle]", False, Nothing)
        grdMons.BeginInit()
        grdMons.DataRows.Clear()
        While rs.Read
            Dim row As Xceed.Grid.DataRow = grdMons.DataRows.AddNew
            row.Tag = rs.Item("monID")
            row.Cells("monID").Value = CInt(rs.Item("monID"))
            row.Cells("monTitle").Value = CStr(rs.Item("monTitle"))
            row.Cells("monIP").Value = CStr(rs.Item("monIP"))
            row.Cells("monMAC").Value = CStr(rs.Item("monMAC"))
            row.Cells("monActive").Value = CBool(rs.Item("monActive"))
            ' The raw last-seen time is attached to the status cell so it stays available next to
            ' the icon.
            row.Cells("monStatus").ErrorDescription = "Последняя активность: " & rs.Item("monLastSeen")
            ' A monitor seen 5 minutes ago gets the valid icon (5 <= 7), while one seen 8 minutes
            ' ago gets the error icon.
            If rs.Item("last") <= 7 Then
                row.Cells("monStatus").Value = My.Resources.bullet_valid_cent
            Else
                row.Cells("monStatus").Value = My.Resources.bullet_error
            End If
            row.EndEdit()
        End While
        rs.Close()
        grdMons.EndInit()


        ' The second query lists monitors with group 0, meaning those in no group. Each one is
        ' wrapped in a Monitors object stored in its menu item's Tag for
        ' mnuAddMonitor_DropDownItemClicked. The menu is disabled when the list is empty.
        rs = Program.Session.ExecuteReader("select * from [dbo].[Monitors] where [monGroup] = 0 order by [monTitle]", False, Nothing)
        mnuAddMonitor.DropDownItems.Clear()
        While rs.Read
            Dim mon As New Monitors(rs)
            Dim item = mnuAddMonitor.DropDownItems.Add(mon.Title & " (" & mon.IP & ")")
            item.Tag = mon
            item = Nothing
        End While
        rs.Close()
        mnuAddMonitor.Enabled = mnuAddMonitor.DropDownItems.Count > 0
    End Sub

    Private Sub LoadContents()
        ' Ordering by position and then ID keeps ties stable and puts the highest position last,
        ' which btnAddContent_Click relies on.
        Dim rs = Program.Session.ExecuteReader("select * from dbo.web_posmon_Content where [madsGroup] = " & c_group.ID & " order by [madsPosition], [madsID]", False, Nothing)
        grdContent.BeginInit()
        grdContent.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While rs.Read
            row = grdContent.DataRows.AddNew
            row.Tag = rs.Item("madsID")
            With row.Cells("contID")
                .Value = CInt(rs.Item("madsID"))
                ' The content GUID is kept as a string in the ID cell's Tag, while the row Tag
                ' holds the numeric madsID.
                .Tag = rs.Item("madsGUID").ToString
            End With
            row.Cells("contPosition").Value = CInt(rs.Item("madsPosition"))
            row.Cells("contTitle").Value = CStr(rs.Item("madsTitle"))
            row.Cells("contDuration").Value = CInt(rs.Item("madsDuration"))
            ' For example, width 1920 and height 1080 become "1920×1080".
            row.Cells("contRes").Value = CStr(rs.Item("madsWidth") & "×" & rs.Item("madsHeight"))
            ' madsType indexes a two-entry array, so 0 is an image and 1 is a video, matching the
            ' values btnAddContent_Click assigns.
            row.Cells("contType").Value = {"Изображение", "Видео"}(CInt(rs.Item("madsType")))
            row.Cells("itmExt").Value = CStr(rs.Item("madsExtenstion"))
            ' Bytes are converted to KB, and CInt rounds half to even: 1536 bytes give 2, and 2560
            ' bytes also give 2.
            row.Cells("contSize").Value = CInt(rs.Item("madsSize") / 1024)
            row.Cells("contAuthor").Value = CStr(rs.Item("mngName"))
            row.Cells("contCreated").Value = CDate(rs.Item("madsCreated"))
            row.EndEdit()
        End While
        rs.Close()
        grdContent.EndInit()
    End Sub
    Private Sub SelectGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column12.Click
        ' The clicked cell's parent row Tag supplies the group ID that becomes current.
        SetGroup(New MonitorsGroups(CInt(sender.ParentRow.Tag), Nothing))
    End Sub

    Private Sub btnAddGroup_Click(sender As Object, e As EventArgs) Handles btnAddGroup.Click
        ' A new group starts with ID 0, and the grid is reloaded only when Edit returns True.
        Dim gr As New MonitorsGroups(0, Nothing)
        If gr.Edit Then LoadGroups()
    End Sub

    Private Sub mnuAddMonitor_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAddMonitor.DropDownItemClicked
        ' Setting the current group's ID on the stored Monitors object and saving it moves the
        ' monitor into the group. LoadMonitors then refreshes both the grid and the Add menu.
        Dim mon As Monitors = e.ClickedItem.Tag
        With mon
            .Group = c_group.ID
            If (.Save(Nothing)) Then
                LoadMonitors()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub btnRefreshMon_Click(sender As Object, e As EventArgs) Handles btnRefreshMon.Click
        LoadMonitors()
    End Sub

    Private Sub btnRefreshCont_Click(sender As Object, e As EventArgs) Handles btnRefreshCont.Click
        LoadContents()
    End Sub

    Private Sub btnAddContent_Click(sender As Object, e As EventArgs) Handles btnAddContent.Click
        If (dlgOpen.ShowDialog(Program.PrimaryWindow) = DialogResult.OK) Then
            Dim file = dlgOpen.FileName
            Dim fi As New IO.FileInfo(file)
            Dim type As Integer = 0
            ' The extension check ignores case. Images map to type 0 and mp4 to type 1, and any
            ' other format exits before a record is created.
            Select Case fi.Extension.ToLower
                Case ".jpg", ".jpeg", ".png"
                    type = 0
                Case ".mp4"
                    type = 1
                Case Else
                    UI.Error("Не поддерживаемый формат контента. Допустимы только форматы jpg, png, mp4", Nothing)
                    Exit Sub
            End Select

            Dim MediaAds As New MonitorsGroupAds(0, Nothing)
            With MediaAds
                .Type = type
                .Title = fi.Name
                .Group = c_group.ID
                ' New content goes after the last row. If the last position is 30, the new one is
                ' 40; with an empty grid it is 10.
                If grdContent.DataRows.Count > 0 Then
                    .Position = grdContent.DataRows.Item(grdContent.DataRows.Count - 1).Cells("contPosition").Value + 10
                Else
                    .Position = 10
                End If
                ' The record is saved before the upload, and the saved object is handed to
                ' frmMonitorsUpload. The content grid is reloaded only when UploadFile reports
                ' success.
                If .Save(Nothing) Then
                    Dim form As New frmMonitorsUpload
                    If (form.UploadFile(file, MediaAds)) Then
                        LoadContents()
                    End If
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking any of these content cells opens the editor for that row's madsID and
    ''' reloads the grid if Edit returns True.
    ''' </summary>
    Private Sub EditAds(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column16.DoubleClick, celldataRowTemplate3Column17.DoubleClick, celldataRowTemplate3Column18.DoubleClick, celldataRowTemplate3Column14.DoubleClick, celldataRowTemplate3Column13.DoubleClick, celldataRowTemplate3Column12.DoubleClick, celldataRowTemplate3Column11.DoubleClick, celldataRowTemplate3Column15.DoubleClick, celldataRowTemplate3Column1.DoubleClick
        Dim ads As New MonitorsGroupAds(CInt(sender.ParentRow.Tag), Nothing)
        If (ads.Edit) Then
            LoadContents()
        End If
    End Sub

    ''' <summary>
    ''' This cell is also wired to SelectGroup, so a single click selects the group and a
    ''' double-click opens its editor.
    ''' </summary>
    Private Sub celldataRowTemplate1Column12_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column12.DoubleClick
        Dim grp As New MonitorsGroups(CInt(sender.ParentRow.Tag), Nothing)
        If grp.Edit Then
            LoadGroups()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        ' SelectedRows can hold rows that are not DataRows, so only DataRow tags are joined. For
        ' example, IDs 4 and 9 give "4,9".
        For Each m In grdContent.SelectedRows
            If TypeOf m Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & m.Tag
            End If
        Next
        If (ids <> "") Then
            If UI.Question("Вы действительно хотите удалить выданные файлы?", Nothing) Then
                Dim web As WebClient = New WebClient()
                ' The comma-separated IDs are sent to a delete service whose address goes through
                ' WebHosts.Map. The grid is reloaded only when the reply is exactly "0".
                Dim response As String = web.DownloadString(WebHosts.Map("http://media.example/services/pos-monitor/delete.php?ids=") & ids)

                If (response = "0") Then
                    LoadContents()
                End If
            End If
        End If

    End Sub

    Private Sub btnDeleteMon_Click(sender As Object, e As EventArgs) Handles btnDeleteMon.Click
        Dim ids As String = ""
        For Each m As Xceed.Grid.DataRow In grdMons.SelectedRows
            ids &= If(ids = "", "", ",") & m.Tag
        Next
        If (ids <> "") Then
            If UI.Question("Вы действительно хотите исключить выбранные мониторы из группы?", Nothing) Then
                ' Monitors are not deleted. Their group is reset to 0, so they reappear in the Add
                ' Monitor menu. Success is judged by LastException being Nothing.
                Program.Session.Execute("update [dbo].[Monitors] set [monGroup] = 0 where [monID] in (" & ids & ")", False, Nothing)
                If (Program.Session.LastException Is Nothing) Then
                    LoadMonitors()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub EditPosition(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate3Column12.EditLeft
        ' Only committed edits are handled. The record is re-read by ID and saved only when the
        ' position changed, and the grid is not reloaded, so row order updates on the next
        ' refresh.
        If (e.Commited) Then
            Dim ads As New MonitorsGroupAds(CInt(sender.ParentRow.Tag), Nothing)
            With ads
                If (.Position <> sender.Value) Then
                    .Position = sender.Value
                    If (Not .Save(Nothing)) Then
                        UI.Error(Program.Session.LastException, Nothing)
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub btnDeleteGroup_Click(sender As Object, e As EventArgs) Handles btnDeleteGroup.Click
    End Sub
End Class
