' Shows and edits one route as an ordered list of warehouse points in a grid. OpenTrack must be
' called first: it stores the track and a warehouse lookup, then LoadInfo fills the add-point menu
' and asks the track to FillItems, whose ItemsFilled event rebuilds the grid. Each grid row keeps
' its WMSTrackEntry in Tag, and DrawRow renders the row from it. Adding, deleting and moving
' points saves entries with a new Position and with Distance and Time from the previous point,
' taken from WMSTracks.GetDistance, then reloads the items.
Imports soldaro.images.Client

Public Class frmWMSTrack
    ''' <summary>
    ''' Declared WithEvents so that ItemsFilled and ItemAdd from the track drive the grid.
    ''' </summary>
    Dim WithEvents c_track As WMSTracks
    ''' <summary>
    ''' Starts True and is cleared once LoadInfo has finished.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Lookup of warehouses used by DrawRow to turn an entry's Point into a display name.
    ''' </summary>
    Private c_whs As Dictionary(Of Integer, pos.Warehouse)

    Public ReadOnly Property Track As WMSTracks
        Get
            Return c_track
        End Get
    End Property

    Public Sub OpenTrack(t As WMSTracks)
        c_track = t
        c_whs = pos.Warehouse.GetWarehousesCollection
        LoadInfo()
    End Sub

    ''' <summary>
    ''' Reloads the track's own data before refreshing the form; it needs OpenTrack to have set
    ''' c_track.
    ''' </summary>
    Public Sub Reload()
        c_track.Reload()
        LoadInfo()
    End Sub

    ''' <summary>
    ''' Rebuilds the add-point menu from active warehouses sorted by name. Each item's Tag holds a
    ''' Warehouse object, whose ID becomes the new entry's Point.
    ''' </summary>
    Private Sub LoadPoints()
        mnuAddPoint.DropDownItems.Clear()
        Dim reader As services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Warehouse] where [whActive] = 1 order by [whName]", False, Nothing)
        While reader.Read
            Dim mi As ToolStripItem = mnuAddPoint.DropDownItems.Add(CStr(reader("whName")))
            mi.Tag = New pos.Warehouse(reader)
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Sets the caption, menu and grid; the grid fills through the ItemsFilled event raised by
    ''' FillItems.
    ''' </summary>
    Private Sub LoadInfo()
        With c_track
            Me.Text = "Маршрут №" & c_track.ID
        End With
        LoadPoints()
        c_track.FillItems()
        c_loading = False
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Expects r.Tag to already hold a WMSTrackEntry.
    ''' </summary>
    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        Dim te As WMSTrackEntry = CType(r.Tag, WMSTrackEntry)
        With r
            .Cells("itmStep").Value = te.Position
            ' Looks up the warehouse name by the entry's Point in the collection loaded by
            ' OpenTrack.
            .Cells("itmPoint").Value = CType(c_whs(CStr(te.Point)), pos.Warehouse).Name
            ' Values are divided by 1000 and 3600 and rounded to two places, so 2500 shows as 2.5
            ' and 5400 as 1.5. A zero or negative value leaves the cell empty.
            If te.Distance > 0 Then .Cells("itmPath").Value = Math.Round(te.Distance / 1000, 2)
            If te.Time > 0 Then .Cells("itmTime").Value = Math.Round(te.Time / 3600, 2)
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Clears and rebuilds every row between BeginInit and EndInit so the grid redraws once.
    ''' </summary>
    Private Sub c_track_ItemsFilled(sender As WMSTracks) Handles c_track.ItemsFilled
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        For Each te As WMSTrackEntry In c_track.Items
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = te
            DrawRow(r)
        Next
        grdItems.EndInit()
    End Sub

    Private Sub mnuAddPoint_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuAddPoint.DropDownItemClicked
        ' Each new point is appended at the end: its Position equals the current count, so for
        ' three existing items it gets 2, 1 and 0.
        Dim entry As New WMSTrackEntry(0, Nothing)
        With entry
            .Track = c_track.ID
            .Position = c_track.Items.Count
            .Point = e.ClickedItem.Tag.ID
            ' Only a point with a predecessor gets a distance, measured from the current last
            ' item. The first point keeps zero.
            If .Position > 0 Then
                Dim td As WMSTrackEntry = c_track.Items(.Position - 1)
                Dim d As WMSTracks.DistanceData = WMSTracks.GetDistance(td, entry)
                .Distance = d.Distance
                .Time = d.Time
            End If
            If Not .Save(Nothing) Then
                taa.ui.UI.Error(Program.Session.LastException, Nothing)
            Else
                ' The track receives a new entry built from the saved ID rather than the in-memory
                ' object.
                c_track.AddItem(New WMSTrackEntry(entry.ID, Nothing))
            End If

        End With
    End Sub

    Private Sub c_track_ItemAdd(te As WMSTrackEntry) Handles c_track.ItemAdd
        Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
        r.Tag = te
        DrawRow(r)
    End Sub

    Private Sub btnDeletepoint_Click(sender As Object, e As EventArgs) Handles btnDeletepoint.Click
        Dim s As String = ""
        ' Collects the IDs of selected data rows as a comma list, so IDs 4 and 9 give "4,9". Other
        ' row kinds are skipped.
        For Each r As Object In grdItems.SelectedRows
            If TypeOf r Is Xceed.Grid.DataRow Then
                s &= If(s = "", "", ",") & r.Tag.ID
            End If
        Next
        If s <> "" Then
            Program.Session.Execute(String.Format("delete from [dbo].[WMSTrackEntry] where [wmteID] in ({0})", s), False, Nothing)
            If Program.Session.LastException Is Nothing Then

                c_track.FillItems()
                ' After the delete and reload, positions are renumbered to 0..n-1. Only entries
                ' whose Position changed are recalculated and saved, and the new first entry gets
                ' zero distance and time.
                For i As Integer = 0 To c_track.Items.Count - 1
                    Dim te As WMSTrackEntry = c_track.Items(i)
                    If te.Position <> i Then
                        te.Position = i
                        If i = 0 Then
                            te.Distance = 0
                            te.Time = 0
                        Else
                            Dim d As WMSTracks.DistanceData = WMSTracks.GetDistance(c_track.Items(i - 1), te)
                            te.Distance = d.Distance
                            te.Time = d.Time
                        End If
                        If Not te.Save(Nothing) Then taa.ui.UI.Error(Program.Session.LastException, Nothing)
                    End If
                Next
                ' Reloads again so the grid shows the renumbered values.
                c_track.FillItems()
            Else

                taa.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Finds an entry by reference identity rather than ID, returning -1 if absent. This works
    ''' because grid rows are tagged with the same objects held in c_track.Items.
    ''' </summary>
    Private Function GetPosition(el As WMSTrackEntry) As Integer
        Dim i As Integer = 0
        For Each e As WMSTrackEntry In c_track.Items
            If e Is el Then Return i
            i += 1
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Looks rows up by ID because FillItems replaces the row objects. The match becomes current,
    ''' selected and scrolled into view.
    ''' </summary>
    Private Sub SelectByID(id As Integer)
        grdItems.SelectedRows.Clear()
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            Dim rel As WMSTrackEntry = CType(r.Tag, WMSTrackEntry)
            With rel
                If .ID = id Then
                    grdItems.CurrentRow = r
                    grdItems.SelectedRows.Add(r)
                    r.BringIntoView()
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Swaps Position values with the previous entry, then recomputes the three legs that change.
    ''' For A,B,C,D with C selected, C is measured from A, B from C, and D from B.
    ''' </summary>
    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim entry As WMSTrackEntry = grdItems.SelectedRows(0).Tag
        Dim index As Integer = GetPosition(entry)
        If index > 0 Then
            Dim entryPrev As WMSTrackEntry = c_track.Items(index - 1)
            Dim position As Integer = entryPrev.Position
            entryPrev.Position = entry.Position
            entry.Position = position
            ' Moving into index 0 makes the entry the first point, so its distance and time become
            ' zero.
            If index = 1 Then
                entry.Distance = 0
                entry.Time = 0
            Else
                Dim dstrackentry As WMSTrackEntry = c_track.Items(index - 2)
                Dim d As WMSTracks.DistanceData = WMSTracks.GetDistance(dstrackentry, entry)
                entry.Distance = d.Distance
                entry.Time = d.Time
            End If
            ' The displaced predecessor now follows the moved entry. Any entry after it is
            ' re-measured from the predecessor and saved right away.
            Dim dp As WMSTracks.DistanceData = WMSTracks.GetDistance(entry, entryPrev)
            entryPrev.Distance = dp.Distance
            entryPrev.Time = dp.Time
            'обновляем следующую точку
            If index + 1 < c_track.Items.Count Then
                Dim dstrackentry As WMSTrackEntry = c_track.Items(index + 1)
                Dim d As WMSTracks.DistanceData = WMSTracks.GetDistance(entryPrev, dstrackentry)
                With dstrackentry
                    .Distance = d.Distance
                    .Time = d.Time
                    If Not .Save(Nothing) Then taa.ui.UI.Error(Program.Session.LastException, Nothing)
                End With

            End If
            ' And, not AndAlso, so both entries are saved even if the first save fails.
            If entry.Save(Nothing) And entryPrev.Save(Nothing) Then
                c_track.FillItems()
                SelectByID(entry.ID)
            Else
                taa.ui.UI.Warning("Не удалось сохранить новую позицию точки погрузки", Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnUp with the next entry. For A,B,C,D with B selected, C is measured from A, B
    ''' from C, and D from B.
    ''' </summary>
    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim entry As WMSTrackEntry = grdItems.SelectedRows(0).Tag
        Dim index As Integer = GetPosition(entry)
        ' Requires a following entry, so the last point cannot move down.
        If index >= 0 And index < c_track.Items.Count - 1 Then
            Dim entryNext As WMSTrackEntry = c_track.Items(index + 1)
            Dim position As Integer = entryNext.Position
            entryNext.Position = entry.Position
            entry.Position = position
            ' When the selected entry was first, the entry moving up takes index 0 with zero
            ' distance and time.
            If index = 0 Then
                entryNext.Distance = 0
                entryNext.Time = 0
            Else
                Dim dn As WMSTracks.DistanceData = WMSTracks.GetDistance(c_track.Items(index - 1), entryNext)
                entryNext.Distance = dn.Distance
                entryNext.Time = dn.Time
            End If
            Dim de As WMSTracks.DistanceData = WMSTracks.GetDistance(entryNext, entry)
            entry.Distance = de.Distance
            entry.Time = de.Time
            If index + 2 < c_track.Items.Count Then
                Dim entryAfter As WMSTrackEntry = c_track.Items(index + 2)
                Dim da As WMSTracks.DistanceData = WMSTracks.GetDistance(entry, entryAfter)
                entryAfter.Distance = da.Distance
                entryAfter.Time = da.Time
                If Not entryAfter.Save(Nothing) Then taa.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
            ' Both saves run regardless of the first result. The selection then follows the moved
            ' entry after reload.
            If entry.Save(Nothing) And entryNext.Save(Nothing) Then
                c_track.FillItems()
                SelectByID(entry.ID)
            Else
                taa.ui.UI.Warning("Не удалось сохранить новую позицию точки погрузки", Nothing)
            End If
        End If
    End Sub

End Class
