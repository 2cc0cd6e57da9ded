''' <summary>
''' Picks the intake and release times of a work order on the schedule grid of TimeCell minutes,
''' listing the master's other orders on those days.
''' </summary>
Public Class ctrlShedule
    ''' <summary>Minutes in one cell of the intake/release schedule.</summary>
    Public Const TimeCell As Integer = 15

    Private c_naryad As Integer, c_manager As String

    Public Property AllowSwitchBegin As Boolean
        Get
            Return dtBegin.Enabled
        End Get
        Set(value As Boolean)
            dtBegin.Enabled = value
        End Set
    End Property

    Public ReadOnly Property Begins As Date
        Get
            Return Snap(dtBegin.Value)
        End Get
    End Property

    Public ReadOnly Property Ends As Date
        Get
            Return Snap(dtEnds.Value)
        End Get
    End Property

    Private Shared Function Snap(d As Date) As Date
        Return d.Date.AddMinutes(Math.Round(d.TimeOfDay.TotalMinutes / TimeCell) * TimeCell)
    End Function

    ''' <summary>An unplanned order starts at the next free cell from now, one hour long.</summary>
    Public Sub Init(naryad As Integer, manager As String, begins As Date, ends As Date)
        c_naryad = naryad
        c_manager = manager
        If begins = Nothing Then begins = Snap(Now.AddMinutes(TimeCell))
        If ends = Nothing OrElse ends <= begins Then ends = begins.AddHours(1)
        dtBegin.Value = begins
        dtEnds.Value = ends
        LoadBusy()
    End Sub

    Private Sub LoadBusy() Handles dtBegin.ValueChanged, dtEnds.ValueChanged
        If c_manager Is Nothing Then Return
        lstBusy.Items.Clear()
        Dim r = PublicData.Session.QueryReader("select [wknID], [wknDocBegin], [wknDocEnds] from [dbo].[WorkNaryad] where [wknManager] = @p0 and [wknID] <> @p1 and [wknDiscarded] is null and [wknDocBegin] < @p2 and [wknDocEnds] >= @p3 order by [wknDocBegin]",
                                               c_manager, c_naryad, dtEnds.Value.Date.AddDays(1), dtBegin.Value.Date)
        While r.Read
            lstBusy.Items.Add($"№{r("wknID")}: {CDate(r("wknDocBegin")):dd.MM HH:mm} - {CDate(r("wknDocEnds")):dd.MM HH:mm}")
        End While
        r.Close()
    End Sub
End Class
