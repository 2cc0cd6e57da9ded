' Shows the work-schedule rows of one object and scope in a grid and lets the user add, edit,
' delete and duplicate them. SetObjectID stores the id and reloads through LoadTimes, which
' rebuilds the filter and refills the grid. Each row's Tag holds its wrtID, which the edit, delete
' and clone handlers read back. A shared event hands a row's source-document Guid to whoever
' listens. SetScope only stores its value, so it should be called before SetObjectID for the scope
' to take effect in that load.
Imports DevExpress.XtraEditors
Imports soldaro.services
Imports Xceed.Utils
Imports Xceed.Grid

Public Class ctrlWorkGraphList

    ''' <summary>
    ''' Stays True until the Load event, so checkbox changes made during setup do not trigger a
    ''' reload.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_scope As Integer = 0
    Private c_objectid As Integer = 0
    ''' <summary>
    ''' Four filter slots passed to mdlSQL.GetFilter: post, scope, a fixed date condition that is
    ''' never changed, and the optional active-only condition.
    ''' </summary>
    Private c_filter As String() = {"", "", "([wrtDate] is null or [wrtDate] >= '01.01.2019')", ""}

    Public Sub SetScope(scope As Integer)
        c_scope = scope
    End Sub

    Public Sub SetObjectID(id As Integer)
        c_objectid = id
        ' The toolbar works only for a positive object id.
        toolPrimary.Enabled = c_objectid > 0
        RefreshRights()
        LoadTimes()
    End Sub

    ''' <summary>
    ''' Kept in the source cell's Tag; link keeps its default when wrtLink is null.
    ''' </summary>
    Private Class SourceLink
        Public id As Integer = 0
        Public link As Guid = Nothing
    End Class

    ''' <summary>
    ''' Shared, so every instance raises it to the same handlers.
    ''' </summary>
    Public Shared Event RequestSourceDocument(id As Guid)

    ''' <summary>
    ''' Обновление прав доступа
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshRights()
        ' Each of the three buttons is enabled only when the right's value is exactly the string
        ' "True".
        btnClone.Enabled = Rights.GetRight("wrk_shed_manual") = "True"
        btnTimeDel.Enabled = Rights.GetRight("wrk_shed_manual") = "True"
        btnTimeAdd.Enabled = Rights.GetRight("wrk_shed_manual") = "True"
    End Sub

    Private Sub SetFilter()
        c_filter(0) = "wrtPost = " & c_objectid
        c_filter(1) = "wrtScope = " & c_scope
        If chkOnlyActive.Checked Then
            ' Keeps active rows whose date is either missing or still in the future.
            c_filter(3) = "(wrtActive = 1 and (wrtDate is null or wrtDate > getdate()))"
        Else
            c_filter(3) = ""
        End If
    End Sub

    Private Sub LoadTimes()
        SetFilter()

        ' Rows are sorted by weekday, then date, then start time.
        Dim reader = Program.Session.ExecuteReader("select * from dbo.worktime_List " & mdlSQL.GetFilter(c_filter) & " order by [wrtWeekDay], [wrtDate], [wrtBegin]", False, Nothing)

        grdItems.BeginInit()
        ' The grid is cleared and refilled, so each reload shows only the current query.
        grdItems.DataRows.Clear()

        While reader.Read
            Dim w As DataRow
            w = grdItems.DataRows.AddNew
            ' The Tag holds wrtID, which the edit, delete and clone handlers read back.
            w.Tag = reader("wrtID")

            If Not IsDBNull(reader("wrtWeekDay")) Then w.Cells("itmWeekDay").Value = WeekdayName(reader("wrtWeekDay"), False, FirstDayOfWeek.System)
            If Not IsDBNull(reader("wrtDate")) Then w.Cells("itmDate").Value = CDate(reader("wrtDate"))

            Dim ts As TimeSpan
            ' Times are shown as hours and minutes, e.g. 8 h 30 min becomes "08:30".
            If Not IsDBNull(reader("wrtBegin")) Then w.Cells("itmWorkBegin").Value = CType(reader("wrtBegin"), TimeSpan).ToString("hh\:mm")
            If Not IsDBNull(reader("wrtEnds")) Then w.Cells("itmWorkEnd").Value = CType(reader("wrtEnds"), TimeSpan).ToString("hh\:mm")

            ' A value of 1 shows "even" and 2 shows "odd"; any other value leaves the cell blank.
            If reader("wrtWeek") = 1 Then
                w.Cells("itmWeek").Value = "Четная"
            ElseIf reader("wrtWeek") = 2 Then
                w.Cells("itmWeek").Value = "Нечетная"
            End If

            w.Cells("itmAuthor").Value = CStr(reader("mngName"))
            w.Cells("itmCreated").Value = CDate(reader("wrtCreated"))

            If Not IsDBNull(reader("dscName")) Then
                With w.Cells("itmSource")
                    .Value = CStr(reader("dscName"))
                    Dim link As New SourceLink With {
                        .id = CInt(reader("wrtSource"))
                    }
                    If Not IsDBNull(reader("wrtLink")) Then link.link = CType(reader("wrtLink"), Guid)
                    .Tag = link
                End With
            Else
                w.Cells("itmSource").Value = Nothing
            End If
            ' Inactive rows stay in the list but are greyed out.
            If Not reader("wrtActive") Then w.ForeColor = Color.LightGray
            If reader("wrtType") > 0 Then
                w.Cells("itmType").Value = CStr(reader("wttTitle"))
            End If
            w.Cells("itmReason").Value = reader("wrtUnActiveReason")
            w.EndEdit()
        End While

        grdItems.EndInit()
        reader.Close()
    End Sub

    Private Sub btnTimeAdd_Click(sender As Object, e As EventArgs) Handles btnTimeAdd.Click
        ' Id 0 with post and scope preset; the grid reloads only when the editor reports a save.
        Dim t As New WorkTime(0, Nothing) With {
            .Post = c_objectid,
            .Scope = c_scope
        }
        Dim f As New frmWorkTime
        If f.Edit(t) Then
            LoadTimes()
        End If
    End Sub

    Private Sub EditTime(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column18.DoubleClick
        ' A double-click without the schedule right is silently ignored.
        If Rights.GetRight("wrk_shed_manual") <> "True" Then Exit Sub

        Dim t As New WorkTime(CInt(sender.ParentRow.Tag), Nothing)

        Dim f As New frmWorkTime
        If f.Edit(t) Then
            LoadTimes()
        End If
    End Sub

    Private Sub btnTimeDel_Click(sender As Object, e As EventArgs) Handles btnTimeDel.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim l As String = ""
        For Each w As DataRow In grdItems.SelectedRows
            ' Builds a comma list of row ids, e.g. tags 5 and 9 give "5,9".
            l &= If(l = "", "", ",") & w.Tag
        Next
        If l = "" Then Exit Sub

        If lordetra.ui.UI.Question("Вы действительно хотите удалить рабочий график?", Nothing) Then
            Program.Session.Execute("delete from [dbo].[WorkTime] where wrtID in (" & l & ")", False, Nothing)
            ' Success is judged by the session's LastException after Execute.
            If Program.Session.LastException Is Nothing Then
                LoadTimes()
            Else
                lordetra.ui.UI.Alert("Не удалось удалить выбранные записи", Nothing)
            End If
        End If

    End Sub

    Private Sub btnClone_Click(sender As Object, e As EventArgs) Handles btnClone.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim l As String = ""
        For Each w As DataRow In grdItems.SelectedRows
            l &= If(l = "", "", ",") & w.Tag
        Next
        If l = "" Then Exit Sub

        ' Only the listed columns are copied into the new rows; source, link, type and reason are
        ' not in the list.
        Program.Session.Execute("insert into [dbo].[WorkTime] (wrtPost, wrtDate, wrtWeekDay, wrtBegin, wrtEnds, wrtActive, [wrtScope], [wrtWeek])
                             select wrtPost, wrtDate, wrtWeekDay, wrtBegin, wrtEnds, wrtActive, [wrtScope], [wrtWeek] from [dbo].[WorkTime] where wrtID in (" & l & ")", False, Nothing)
        If Program.Session.LastException Is Nothing Then
            LoadTimes()
        Else
            lordetra.ui.UI.Alert("Не удалось дублировать выбранные записи", Nothing)
        End If
    End Sub

    Private Sub OpenLink(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick
        ' Only a row with a source document has a SourceLink in this Tag.
        Dim l As SourceLink = sender.ParentRow.Cells("itmSource").Tag
        If l IsNot Nothing AndAlso l.id > 0 Then
            ' The event carries the Guid, not the source id.
            RaiseEvent RequestSourceDocument(l.link)
        End If
    End Sub

    Private Sub chkOnlyActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyActive.CheckedChanged
        ' The reason column is hidden while only active rows are shown, even during setup.
        itmReason.Visible = Not chkOnlyActive.Checked
        If c_loading Then Exit Sub

        LoadTimes()
    End Sub

    Private Sub ctrlWorkGraphList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        c_loading = False
    End Sub

End Class
