''' <summary>
''' A recorded quality-control phone call ([QualityControlCalls]).
''' </summary>
Public Class QualityControlCalls
    Public ReadOnly Property ID As Integer
    Public ReadOnly Property UUID As Guid
    Public ReadOnly Property Ringing As Integer
    Public ReadOnly Property Duration As Integer
    Public ReadOnly Property Cause As String = ""
    ''' <summary>The outcome chosen for the call (qcr code).</summary>
    Public Property ResultID As Integer

    ''' <summary>
    ''' Loads the call by quacID. When no row matches, every property keeps its default: ID 0, an
    ''' empty Guid, Cause "". ResultID is the only property that can be set afterwards.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[QualityControlCalls] where [quacID] = @p0", id)
        If r.Read Then
            _ID = r("quacID") : _UUID = r("quacUUID") : _Ringing = r("quacRinging") : _Duration = r("quacDuration")
            _Cause = r("quacCause") : ResultID = r("quacResult")
        End If
        r.Close()
    End Sub
End Class
