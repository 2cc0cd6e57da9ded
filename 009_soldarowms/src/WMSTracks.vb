''' <summary>A delivery route (table WMSTracks): a driver, a car and its stops in order.</summary>
Public Class WMSTracks
    ''' <summary>A leg between two stops: metres and seconds.</summary>
    Public Structure DistanceData
        Public Distance As Integer
        Public Time As Integer
    End Structure

    ''' <summary>
    ''' ItemsFilled fires after FillItems rebuilds Items, and ItemAdd fires after each AddItem, so a
    ''' window can redraw the whole list or add one row.
    ''' </summary>
    Public Event ItemsFilled(sender As WMSTracks)
    Public Event ItemAdd(te As WMSTrackEntry)

    Public Property ID As Integer
    Public Property Driver As Integer
    Public Property Car As Integer
    ''' <summary>
    ''' A new route is scheduled for the moment the object was created until Reload or the caller
    ''' sets another date.
    ''' </summary>
    Public Property Sheduled As Date = Now
    ''' <summary>
    ''' Only FillItems and AddItem change this list; the constructor and Reload leave it empty.
    ''' </summary>
    Public ReadOnly Property Items As New List(Of WMSTrackEntry)

    ''' <summary>
    ''' With id 0 Reload returns at once, so a new route keeps its defaults until Save gives it an
    ''' ID.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        Me.ID = id
        Reload()
    End Sub

    Public Sub Reload()
        If ID = 0 Then Return
        Dim r = Program.Session.QueryReader("select * from [dbo].[WMSTracks] where [wmstID] = @p0", ID)
        If r Is Nothing Then Return
        ' When no row matches, Driver, Car and Sheduled keep their current values.
        If r.Read Then
            ' NULL driver or car columns read as 0, which is the form Save writes back as NULL.
            Driver = If(IsDBNull(r("wmstDriver")), 0, r("wmstDriver"))
            Car = If(IsDBNull(r("wmstCar")), 0, r("wmstCar"))
            Sheduled = r("wmstSheduled")
        End If
        r.Close()
    End Sub

    Public Function Save(connection As SqlClient.SqlConnection) As Boolean
        ' A Driver or Car of 0 or less is stored as NULL; ID is @p3, used only by the update.
        Dim v As Object() = {If(Driver > 0, CObj(Driver), Nothing), If(Car > 0, CObj(Car), Nothing), Sheduled, ID}
        If ID = 0 Then
            Dim newid = Program.Session.QueryValue("insert into [dbo].[WMSTracks] ([wmstDriver], [wmstCar], [wmstSheduled]) values (@p0, @p1, @p2); select @@IDENTITY", v)
            ' ID changes only when the insert succeeded; after a failure it stays 0 and the result
            ' below is False.
            If Program.Session.LastException Is Nothing Then ID = CInt(newid)
        Else
            Program.Session.QueryExecute("update [dbo].[WMSTracks] set [wmstDriver] = @p0, [wmstCar] = @p1, [wmstSheduled] = @p2 where [wmstID] = @p3", v)
        End If
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>Shows the route in its window; a new route is saved first, so its stops have a route to belong to.</summary>
    Public Sub Open()
        ' When saving a new route fails, the error is shown and the window is not opened.
        If ID = 0 AndAlso Not Save(Nothing) Then taa.ui.UI.Error(Program.Session.LastException, Nothing) : Return
        ' The window opens as an MDI child of the main window and receives this same route object.
        With New frmWMSTrack
            .MdiParent = pos.Program.PrimaryWindow
            .OpenTrack(Me)
            .Show()
        End With
    End Sub

    Public Sub FillItems()
        ' Clearing first means repeated calls reload the stops and do not append duplicates.
        Items.Clear()
        ' Stops come in route order; stops with equal positions are ordered by their ID.
        Dim r = Program.Session.QueryReader("select * from [dbo].[WMSTrackEntry] where [wmteTrack] = @p0 order by [wmtePosition], [wmteID]", ID)
        If r IsNot Nothing Then
            ' Id 0 together with a reader makes the entry fill from the current row without
            ' querying again.
            While r.Read : Items.Add(New WMSTrackEntry(0, r)) : End While
            r.Close()
        End If
        ' The event is raised even when the query failed, and listeners then see an empty list.
        RaiseEvent ItemsFilled(Me)
    End Sub

    Public Sub AddItem(te As WMSTrackEntry)
        ' The stop is only added in memory; saving it is left to the caller.
        Items.Add(te)
        RaiseEvent ItemAdd(te)
    End Sub

    ''' <summary>The leg from stop a to stop b: the great-circle distance between their warehouses'
    ''' coordinates ("lat,lon"), timed at the average speed of the route's car (no car: no time).</summary>
    Public Shared Function GetDistance(a As WMSTrackEntry, b As WMSTrackEntry) As DistanceData
        Dim d As New DistanceData
        Dim p1 = Coords(a.Point), p2 = Coords(b.Point)
        ' When either warehouse has no usable coordinates, the leg is 0 metres and 0 seconds.
        If p1 Is Nothing OrElse p2 Is Nothing Then Return d
        Dim rad = Math.PI / 180
        ' Haversine term from latitude (index 0) and longitude (index 1) in radians.
        Dim h = Math.Sin((p2(0) - p1(0)) * rad / 2) ^ 2 + Math.Cos(p1(0) * rad) * Math.Cos(p2(0) * rad) * Math.Sin((p2(1) - p1(1)) * rad / 2) ^ 2
        ' Earth radius of 6371000 m: two points one degree of latitude apart give h = sin²(0.5°)
        ' and 2·6371000·asin(sin 0.5°) ≈ 111195 m.
        d.Distance = CInt(2 * 6371000 * Math.Asin(Math.Sqrt(h)))
        ' The speed is read on every call from the car of stop a's route; stop b's route is not
        ' consulted.
        Dim speed = Program.Session.QueryValue("select c.[wmcAvgSpeed] from [dbo].[WMSTracks] t inner join [dbo].[WMSCars] c on c.[wmcID] = t.[wmstCar] where t.[wmstID] = @p0", a.Track)
        ' km/h becomes m/s by dividing by 3.6: 111195 m at 60 km/h (16.67 m/s) is about 6672 s. A
        ' missing car, a NULL speed or a speed of 0 or less leaves Time at 0.
        If speed IsNot Nothing AndAlso Not IsDBNull(speed) AndAlso CInt(speed) > 0 Then d.Time = CInt(d.Distance / (CInt(speed) / 3.6))
        Return d
    End Function

    Private Shared Function Coords(wh As Integer) As Double()
        Dim w = pos.Warehouse.GetWarehouse(wh)
        If w Is Nothing OrElse String.IsNullOrEmpty(w.Coords) Then Return Nothing
        ' Coordinates may be separated by a comma or a semicolon; the first two parts are taken as
        ' latitude and longitude.
        Dim p = w.Coords.Split(","c, ";"c)
        If p.Length < 2 Then Return Nothing
        ' Val reads a leading number with a period as the decimal point, whatever the culture, and
        ' gives 0 for text that does not start with a number.
        Return {Val(p(0).Trim), Val(p(1).Trim)}
    End Function
End Class

''' <summary>A stop of a route (table WMSTrackEntry): its warehouse, place in the route and the leg that leads to it.</summary>
Public Class WMSTrackEntry
    Public Property ID As Integer
    Public Property Track As Integer
    ''' <summary>
    ''' Order of the stop within its route; FillItems sorts by it.
    ''' </summary>
    Public Property Position As Integer
    ''' <summary>
    ''' Warehouse ID of the stop, which GetDistance resolves to coordinates.
    ''' </summary>
    Public Property Point As Integer
    ''' <summary>
    ''' Length in metres of the leg that leads to this stop, as GetDistance computes it; Time holds
    ''' its seconds.
    ''' </summary>
    Public Property Distance As Integer
    Public Property Time As Integer

    ''' <summary>
    ''' With a reader, the entry is filled from its current row; with no reader and a positive id,
    ''' that row is loaded; id 0 without a reader gives an empty new stop. When no row is found, ID
    ''' keeps the given value and the other fields stay 0.
    ''' </summary>
    Public Sub New(id As Integer, Optional r As services.SessionReader = Nothing)
        Me.ID = id
        If r IsNot Nothing Then
            Fill(r)
        ElseIf id > 0 Then
            r = Program.Session.QueryReader("select * from [dbo].[WMSTrackEntry] where [wmteID] = @p0", id)
            If r IsNot Nothing AndAlso r.Read Then Fill(r)
            ' The reader is closed whether or not a row was found.
            r?.Close()
        End If
    End Sub

    Private Sub Fill(r As services.SessionReader)
        ID = r("wmteID") : Track = r("wmteTrack") : Position = r("wmtePosition") : Point = r("wmtePoint")
        Distance = r("wmteDistance") : Time = r("wmteTime")
    End Sub

    Public Function Save(connection As SqlClient.SqlConnection) As Boolean
        ' ID is @p5, used only by the update statement.
        Dim v As Object() = {Track, Position, Point, Distance, Time, ID}
        If ID = 0 Then
            Dim newid = Program.Session.QueryValue("insert into [dbo].[WMSTrackEntry] ([wmteTrack], [wmtePosition], [wmtePoint], [wmteDistance], [wmteTime]) values (@p0, @p1, @p2, @p3, @p4); select @@IDENTITY", v)
            ' As with routes, ID is set only after a successful insert.
            If Program.Session.LastException Is Nothing Then ID = CInt(newid)
        Else
            Program.Session.QueryExecute("update [dbo].[WMSTrackEntry] set [wmteTrack] = @p0, [wmtePosition] = @p1, [wmtePoint] = @p2, [wmteDistance] = @p3, [wmteTime] = @p4 where [wmteID] = @p5", v)
        End If
        Return Program.Session.LastException Is Nothing
    End Function
End Class
