' Manages radio groups: a group list, and for the selected group its assigned points, uploaded
' audio content and play times. Loading the form fills the group grid and the drop-down of
' unassigned points. Clicking a group row stores it in c_group and reloads the three dependent
' grids. Each add, edit or delete goes through Program.Session or an editor object's Edit/Save,
' then reloads only the lists it touched. The dependent loaders and most add actions return early
' while c_group is Nothing.
Imports taa.ui

Public Class frmRadios
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the callback overload of ExecuteReader with 60 as its last argument, and rebuilds the
    ''' grid only when the callback reports IsOk, so on failure the previous rows stay. Each row's
    ''' Tag keeps the raw radgID, which EditGroup, SelectGroup and btnDeleteGroup read back later.
    ''' </summary>
    Private Sub LoadGroups()
        ' Выбираем все группы
        Program.Session.ExecuteReader("select * from [dbo].[RadiosGroups] order by [radgTitle]",
                                      Sub(e As soldaro.services.Session.ReaderArgs)
                                          If e.IsOk Then
                                              ' BeginInit/EndInit wrap the clear-and-refill so the
                                              ' grid is rebuilt as one batch rather than row by
                                              ' row.
                                              grdGroups.BeginInit()
                                              grdGroups.DataRows.Clear()
                                              Dim row As Xceed.Grid.DataRow
                                              While e.Reader.Read
                                                  row = grdGroups.DataRows.AddNew
                                                  row.Tag = e.Reader("radgID")
                                                  row.Cells("itmID").Value = CInt(e.Reader("radgID"))
                                                  row.Cells("itmTitle").Value = CStr(e.Reader("radgTitle"))
                                                  row.Cells("itmActive").Value = CBool(e.Reader("radgActive"))
                                                  ' Commits the new row once all its cells are filled.
                                                  row.EndEdit()
                                              End While
                                              grdGroups.EndInit()
                                          End If
                                      End Sub, 60)
    End Sub

    Private Sub frmRadios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' No group is selected at this point, so the points, content and time grids stay empty
        ' until a group row is clicked.
        LoadGroups()
        LoadFreePoints()
    End Sub

    Private Sub btnAddGroup_Click(sender As Object, e As EventArgs) Handles btnAddGroup.Click
        ' ID 0 with Nothing gives a new, unsaved group; the list is reloaded only when Edit
        ' returns True.
        Dim group As New RadiosGroups(0, Nothing)
        If group.Edit() Then LoadGroups()
    End Sub

    Private Sub EditGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        ' sender is late-bound: any of the three group-row cells lands here, and its ParentRow.Tag
        ' holds the radgID set in LoadGroups.
        Dim group As New RadiosGroups(CInt(sender.ParentRow.Tag), Nothing)
        If group.Edit() Then LoadGroups()
    End Sub

    Private Sub btnDeleteGroup_Click(sender As Object, e As EventArgs) Handles btnDeleteGroup.Click
        ' Собираем коллекцию выбранных элементов
        Dim ids As String = ""
        ' Only DataRow entries are taken from the selection; with Tags 3, 5 and 9 ids becomes
        ' "3,5,9", and with nothing selected ids stays empty and nothing happens.
        For Each row In grdGroups.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & row.Tag
            End If
        Next
        If ids <> "" Then
            ' Both statements go into one collection for ExecuteCollection, the update first, so
            ' points lose their group and division before the group rows are deleted.
            If UI.Question("Вы действительно хотите удалить выбранные группы?", Nothing) Then
                ' Список транзакций
                Dim trans As New Specialized.StringCollection
                ' Очищаем группу у радиоточек
                trans.Add("update [dbo].[Radios] set [radGroup] = null, [radDevision] = null where [radGroup] in (" & ids & ")")
                ' Удаляем группы
                trans.Add("delete from [dbo].[RadiosGroups] where [radgID] in (" & ids & ")")
                ' Запускаем
                If Program.Session.ExecuteCollection(trans, False) Then
                    ' The current group may be one of those just deleted, so the selection is
                    ' dropped, the points grid is cleared and its toolbar disabled; the content
                    ' and time grids keep their rows.
                    c_group = Nothing
                    grdMons.DataRows.Clear()
                    toolMons.Enabled = False
                    LoadGroups()
                    LoadFreePoints()
                Else
                    ' On failure the exception recorded by the session is shown and the grids are
                    ' left unchanged.
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads points whose radGroup is null synchronously and turns each into a Radios object kept
    ''' in its menu item's Tag, with ToString as the text, so the click handler can save that object
    ''' directly. The menu is disabled when there are no free points.
    ''' </summary>
    Private Sub LoadFreePoints()
        ' Не назначенные радиоточки
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Radios] where [radGroup] is null order by [radTitle]", False, Nothing)
        mnuAddMonitor.DropDownItems.Clear()
        While reader.Read
            Dim prg = New Radios(reader)
            Dim it = mnuAddMonitor.DropDownItems.Add(prg.ToString)
            it.Tag = prg
            it = Nothing
        End While
        reader.Close()
        mnuAddMonitor.Enabled = (mnuAddMonitor.DropDownItems.Count > 0)
    End Sub

    ''' <summary>
    ''' Group chosen by the last click in the group grid; Nothing until then and again after a group
    ''' deletion. The dependent loaders and add actions take its ID.
    ''' </summary>
    Private c_group As RadiosGroups = Nothing

    ''' <summary>
    ''' Reads the radios_Points view for the current group through the same callback overload as
    ''' LoadGroups.
    ''' </summary>
    Private Sub LoadRadios()
        If c_group Is Nothing Then Exit Sub
        Program.Session.ExecuteReader(String.Format("select * from dbo.radios_Points where radGroup = {0} order by radTitle", c_group.ID),
                                      Sub(e As soldaro.services.Session.ReaderArgs)
                                          If e.IsOk Then
                                              grdMons.BeginInit()
                                              grdMons.DataRows.Clear()
                                              Dim row As Xceed.Grid.DataRow
                                              While e.Reader.Read
                                                  row = grdMons.DataRows.AddNew
                                                  row.Tag = e.Reader("radID")
                                                  row.Cells("monID").Value = CInt(e.Reader("radID"))
                                                  row.Cells("monTitle").Value = CStr(e.Reader("radTitle"))
                                                  row.Cells("monMAC").Value = CStr(e.Reader("radMAC"))
                                                  row.Cells("monIP").Value = CStr(e.Reader("radIP"))
                                                  row.Cells("monActive").Value = CBool(e.Reader("radActive"))
                                                  ' The "last" column picks the status icon: 7 or less
                                                  ' shows the valid bullet and anything larger the
                                                  ' error bullet, so 3 gives valid and 12 gives error.
                                                  If e.Reader("last") <= 7 Then
                                                      row.Cells("monStatus").Value = My.Resources.bullet_valid_cent
                                                  Else
                                                      row.Cells("monStatus").Value = My.Resources.bullet_error
                                                  End If
                                                  ' Название подразделения
                                                  If Not IsDBNull(e.Reader("whName")) Then
                                                      ' The division cell is filled only when whName is
                                                      ' not null; otherwise it stays empty.
                                                      row.Cells("itmWH").Value = CStr(e.Reader("whName"))
                                                  End If
                                                  row.EndEdit()
                                              End While
                                              grdMons.EndInit()
                                          End If
                                      End Sub, 60)
    End Sub

    Private Sub SelectGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column12.Click
        ' Every click builds a fresh RadiosGroups from the row's Tag and replaces c_group. The
        ' three toolbars become usable and all three dependent grids reload for that group.
        c_group = New RadiosGroups(CInt(sender.ParentRow.Tag), Nothing)
        ' Включаем панели инструментов
        toolMons.Enabled = True
        toolContent.Enabled = True
        toolTime.Enabled = True
        ' Выводим радиоточки
        LoadRadios()
        ' Выводим контент
        LoadContents()
        LoadTimes()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()
    End Sub

    Private Sub btnRefreshMon_Click(sender As Object, e As EventArgs) Handles btnRefreshMon.Click
        ' Reloads only the points grid of the current group.
        LoadRadios()
    End Sub

    Private Sub btnRefreshCont_Click(sender As Object, e As EventArgs) Handles btnRefreshCont.Click
        LoadContents()
    End Sub

    Private Sub btnDeleteMon_Click(sender As Object, e As EventArgs) Handles btnDeleteMon.Click
        ' Собираем коллекцию выбранных элементов
        Dim ids As String = ""
        ' Same ID-list building as for groups: "3,5,9" for three selected rows, empty when none.
        For Each row In grdMons.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & row.Tag
            End If
        Next
        If ids <> "" Then
            If UI.QuestionImportant("Вы действительно хотите удалить выбранные радиоточки из группы?", Nothing) Then
                ' Removing points from a group only clears radGroup and radDevision, so they show
                ' up again in the free list that LoadFreePoints rebuilds. Success is judged by
                ' LastException being Nothing after Execute.
                Program.Session.Execute("update [dbo].[Radios] set [radGroup] = null, [radDevision] = null where [radID] in (" & ids & ")", False, Nothing)
                If Program.Session.LastException Is Nothing Then
                    LoadRadios()
                    LoadFreePoints()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub mnuAddMonitor_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAddMonitor.DropDownItemClicked
        If c_group Is Nothing Then Exit Sub
        ' The Tag holds the Radios object built in LoadFreePoints. Setting Group and saving
        ' assigns it, and both lists reload so the point moves from the menu to the points grid.
        Dim prg As Radios = CType(e.ClickedItem.Tag, Radios)
        With prg
            .Group = c_group.ID
            If .Save(Nothing) Then
                LoadFreePoints()
                LoadRadios()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub LoadContents()
        If c_group Is Nothing Then Exit Sub
        ' Reads the radios_Content view for the current group synchronously, ordered by title.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from dbo.radios_Content where [radsGroup] = " & c_group.ID & " order by [radsTitle]", False, Nothing)
        grdContent.BeginInit()
        grdContent.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While reader.Read
            row = grdContent.DataRows.AddNew
            row.Tag = reader("radsID")
            row.Cells("contID").Value = CInt(reader("radsID"))
            row.Cells("contName").Value = CStr(reader("radsTitle"))
            row.Cells("contDuration").Value = CDbl(reader("radsDuration"))
            ' radsSize is divided by 1024 before display, so a stored 2048 shows as 2.
            row.Cells("contSize").Value = CDbl(reader("radsSize") / 1024)
            row.Cells("contExt").Value = CStr(reader("radsExtenstion"))
            row.Cells("contAuthor").Value = CStr(reader("mngName"))
            row.Cells("contCreated").Value = CDate(reader("radsChanged"))
            row.EndEdit()
        End While
        reader.Close()
        grdContent.EndInit()
    End Sub

    Private Sub btnAddContent_Click(sender As Object, e As EventArgs) Handles btnAddContent.Click
        If c_group Is Nothing Then Exit Sub
        If dlgOpen.ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Dim path As String = dlgOpen.FileName
            Dim finfo As New IO.FileInfo(path)
            Dim typeID As Integer = 0
            ' ToLower makes the check case-insensitive, so ".MP3" passes too; every other
            ' extension shows an error and returns before anything is saved.
            Select Case finfo.Extension.ToLower
                Case ".mp3" : typeID = 0
                Case Else
                    UI.Error("Не поддерживаемый формат контента. Допустимы только форматы jpg, png, mp4", Nothing)
                    Exit Sub
            End Select
            ' The content record is saved first, with the file name as title and the group ID. The
            ' saved object and the local path then go to frmRadioUpload.UploadFile, and the list
            ' reloads only when the upload reports success. If the save fails, no upload is
            ' attempted.
            Dim ads As New RadiosGroupAds(0, Nothing)
            With ads
                .Title = finfo.Name
                .Group = c_group.ID
                If .Save(Nothing) Then
                    Dim uploader As New frmRadioUpload()
                    If uploader.UploadFile(path, ads) Then
                        ' Обновляем список файлов
                        LoadContents()
                    End If
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Собираем коллекцию выбранных элементов
        Dim ids As String = ""
        For Each row In grdContent.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & row.Tag
            End If
        Next
        If ids <> "" Then
            If UI.Question("Вы действительно хотите удалить выданные файлы?", Nothing) Then
                ' Content is deleted through a web request rather than Program.Session: the ID
                ' list is appended to the mapped address, and only the reply "0" triggers a
                ' reload. Any other reply leaves the grid as it is.
                Dim ws As New Net.WebClient
                Dim result As String = ws.DownloadString(WebHosts.Map("http://radio.example/services/radio/delete.php?ids=") & ids)
                If result = "0" Then
                    LoadContents()
                End If
            End If
        End If
    End Sub

    Private Sub EditContent(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column1.DoubleClick, celldataRowTemplate3Column11.DoubleClick, celldataRowTemplate3Column12.DoubleClick, celldataRowTemplate3Column13.DoubleClick, celldataRowTemplate3Column14.DoubleClick, celldataRowTemplate3Column15.DoubleClick, celldataRowTemplate3Column16.DoubleClick
        ' The double-clicked content cell's ParentRow.Tag holds the radsID set in LoadContents.
        Dim ads As New RadiosGroupAds(CInt(sender.ParentRow.Tag), Nothing)
        If ads.Edit() Then LoadContents()
    End Sub

    Private Sub LoadTimes()
        If c_group Is Nothing Then Exit Sub
        ' Time entries for the current group are read synchronously, highest radtPriority first.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from dbo.radios_Times where [radtGroup] = " & c_group.ID & " order by radtPriority desc", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While reader.Read
            row = grdItems.DataRows.AddNew
            row.Tag = reader("radtID")
            row.Cells("timePriority").Value = CInt(reader("radtPriority"))
            row.Cells("timeID").Value = CInt(reader("radtID"))
            If Not IsDBNull(reader("radtDate")) Then row.Cells("timeDate").Value = CDate(reader("radtDate"))
            ' Date and weekday are both optional; WeekdayName turns the stored weekday number into
            ' a day name.
            If Not IsDBNull(reader("radtWeekDay")) Then row.Cells("timeDay").Value = WeekdayName(CInt(reader("radtWeekDay")))
            row.Cells("timeTime").Value = reader("radtTime").ToString
            row.Cells("timeContent").Value = CStr(reader("radsTitle"))
            row.Cells("timeCount").Value = CInt(reader("radtCount"))
            ' The interval is shown only when the count is above 1: count 3 shows it, count 1
            ' leaves the cell blank.
            If reader("radtCount") > 1 Then
                row.Cells("timeInterval").Value = CInt(reader("radtInterval"))
            End If
            row.EndEdit()
        End While
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnAddTime_Click(sender As Object, e As EventArgs) Handles btnAddTime.Click
        If c_group Is Nothing Then Exit Sub
        ' A new entry (ID 0) gets the current group's ID in GroupAds before its editor opens.
        Dim t As New RadioTime(0, Nothing)
        t.GroupAds = c_group.ID
        If t.Edit() Then LoadTimes()
    End Sub

    Private Sub EditTime(sender As Object, e As EventArgs) Handles celldataRowTemplate4Column1.DoubleClick, celldataRowTemplate4Column11.DoubleClick, celldataRowTemplate4Column12.DoubleClick, celldataRowTemplate4Column13.DoubleClick, celldataRowTemplate4Column14.DoubleClick, celldataRowTemplate4Column15.DoubleClick, celldataRowTemplate4Column16.DoubleClick
        Dim t As New RadioTime(CInt(sender.ParentRow.Tag), Nothing)
        If t.Edit() Then LoadTimes()
    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        If c_group Is Nothing Then Exit Sub
        ' Hands the current group to the playlist player's TestIt.
        Dim player As New frmRadioRenderPlayList()
        player.TestIt(c_group)
    End Sub

    Private Sub btnPlay_Click(sender As Object, e As EventArgs) Handles btnPlay.Click
        ' Only the first selected content row is played. The record is reloaded by its ID so its
        ' GUID and extension can form the file name "{GUID}.{extension}" in the content address.
        If grdContent.SelectedRows.Count = 0 Then Exit Sub
        Dim ads As New RadiosGroupAds(CInt(grdContent.SelectedRows(0).Tag), Nothing)
        Dim audio As New frmAudioPlay
        audio.Play(String.Format(WebHosts.Map("http://radio.example/services/radio/content/{0}.{1}"), ads.GUID.ToString, ads.Extenstion))
    End Sub

    Private Sub btnDelTime_Click(sender As Object, e As EventArgs) Handles btnDelTime.Click
        ' Собираем коллекцию выбранных элементов
        Dim ids As String = ""
        For Each row In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & row.Tag
            End If
        Next
        If ids <> "" Then
            ' Time entries are deleted straight away, with no confirmation prompt, and the grid
            ' reloads only if the session recorded no exception.
            Program.Session.Execute("delete from [dbo].[RadioTime] where [radtID] in (" & ids & ")", False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadTimes()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub celldataRowTemplate2Column16_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column16.DoubleClick
        Dim frm As New frmDevisionSelect()
        ' The division picker is filtered with "otdActive = 1". The chosen ID is written to the
        ' point whose radID is in the double-clicked row's Tag, and cancelling (Nothing) changes
        ' nothing.
        Dim d As Devision = frm.SelectDevision(New String() {"otdActive = 1"})
        If Not d Is Nothing Then
            Program.Session.Execute(String.Format("update [dbo].[Radios] set [radDevision] = {0} where [radID] = {1}", d.ID, sender.ParentRow.Tag), False, Nothing)
            If Program.Session.LastException Is Nothing Then
                LoadRadios()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

End Class
