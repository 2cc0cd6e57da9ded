''' <summary>
''' One work of a maintenance regulation ([WorkReglamentTOEntry]).
''' </summary>
Public Class WorkReglamentTOEntry
    Public ReadOnly Property ID As Integer
    Public Property Parent As Integer
    Public Property Group As Integer
    Public Property Code As String = ""
    Public Property Title As String = ""
    Public Property Time As Double
    Public Property Count As Double = 1
    ''' <summary>Interval in months; 0 when the work is bound to TO steps instead.</summary>
    Public Property Months As Integer
    Public Property Optinal As Boolean

    Public Sub New(id As Integer)
        ' An id of 0 runs no query, so Count keeps its default of 1 and Months stays 0.
        If id = 0 Then Return
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentTOEntry] where [wreID] = @p0", id)
        If r.Read Then
            _ID = r("wreID") : Parent = r("wreParent") : Group = r("wreGroup") : Code = r("wreCode")
            Title = r("wreTitle") : Time = r("wreTime") : Count = r("wreCount") : Optinal = r("wreOptinal")
            ' wreMonths may be NULL in the table; it reads as 0, the value for a work bound to TO
            ' steps instead of an interval.
            Months = If(IsDBNull(r("wreMonths")), 0, r("wreMonths"))
        End If
        r.Close()
    End Sub

    Public Function Edit() As Boolean
        Return New frmWorkReglamentTOEntry().Edit(Me)
    End Function

    Public Function Save() As Boolean
        ' Months of 0 or less is passed as Nothing instead of a number, the counterpart of the
        ' NULL-to-0 read in the constructor. For example, Months = 0 is sent as Nothing, and
        ' Months = 12 as the boxed 12.
        Dim id = SaveRow("WorkReglamentTOEntry", "wreID", _ID, New Dictionary(Of String, Object) From {
            {"wreParent", Parent}, {"wreGroup", Group}, {"wreCode", Code}, {"wreTitle", Title}, {"wreTime", Time},
            {"wreCount", Count}, {"wreMonths", If(Months > 0, CObj(Months), Nothing)}, {"wreOptinal", Optinal}})
        ' A negative id means the save failed, and ID keeps its old value.
        If id < 0 Then Return False
        _ID = id
        Return True
    End Function
End Class
