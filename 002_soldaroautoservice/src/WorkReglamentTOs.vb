''' <summary>
''' One maintenance (TO) step of a regulation ([WorkReglamentTOs]) and the step that follows it.
''' </summary>
Public Class WorkReglamentTOs
    Public ReadOnly Property ID As Integer
    Public Property Reglament As Integer
    Public Property Name As String = ""
    Public Property DocName As String = ""
    Public Property Months As Integer
    Public Property Run As Integer
    Public Property Cost As Double
    Public Property NextTO As Integer
    Public Property NextMonths As Integer
    Public Property NextRunFrom As Integer
    Public Property NextRunTo As Integer

    ''' <summary>
    ''' Builds the step from a reader already on a row, as ctrlNaryadTypeTOExtender does while
    ''' listing every step of a regulation; that caller advances and closes the reader.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(id As Object, Optional connection As SqlClient.SqlConnection = Nothing)
        ' An id of 0 runs no query and leaves every field at its default.
        If id = 0 Then Return
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentTOs] where [wrtoID] = @p0", CInt(id))
        ' Both constructors share LoadInfo, so the column mapping lives in one place; when no row
        ' matches, the defaults stay.
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub

    ''' <summary>
    ''' Every column is read with no DBNull check, so converting a NULL in any of them to Integer,
    ''' String or Double throws.
    ''' </summary>
    Private Sub LoadInfo(r As SessionReader)
        _ID = r("wrtoID") : Reglament = r("wrtoReglament") : Name = r("wrtoName") : DocName = r("wrtoDocName")
        Months = r("wrtoMonths") : Run = r("wrtoRun") : Cost = r("wrtoCost") : NextTO = r("wrtoNextTO")
        NextMonths = r("wrtoNextMonths") : NextRunFrom = r("wrtoNextRunFrom") : NextRunTo = r("wrtoNextRunTo")
    End Sub

    Public Function Edit() As Boolean
        Return New frmWorkReglamentTO().Edit(Me)
    End Function

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim id = SaveRow("WorkReglamentTOs", "wrtoID", _ID, New Dictionary(Of String, Object) From {
            {"wrtoReglament", Reglament}, {"wrtoName", Name}, {"wrtoDocName", DocName}, {"wrtoMonths", Months}, {"wrtoRun", Run},
            {"wrtoCost", Cost}, {"wrtoNextTO", NextTO}, {"wrtoNextMonths", NextMonths}, {"wrtoNextRunFrom", NextRunFrom}, {"wrtoNextRunTo", NextRunTo}})
        ' A negative id from SaveRow means failure; otherwise the returned key becomes ID.
        If id < 0 Then Return False
        _ID = id
        Return True
    End Function
End Class
