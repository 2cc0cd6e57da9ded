''' <summary>
''' One material of a regulation work ([WorkReglamentMaterials]); its goods per pack are linked in
''' [WorkReglamentMaterialsLinks].
''' </summary>
Public Class WorkReglamentMaterials
    ''' <summary>
    ''' ID can be set only by the constructor's read or by a successful Save, so it is 0 until the
    ''' row exists.
    ''' </summary>
    Public ReadOnly Property ID As Integer
    Public Property Entry As Integer
    Public Property Title As String = ""
    Public Property [Optional] As Boolean

    Public Sub New(id As Integer)
        ' An id of 0 runs no query and leaves the defaults in place.
        If id = 0 Then Return
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentMaterials] where [wrmID] = @p0", id)
        ' When no row matches, every field keeps its default and ID stays 0.
        If r.Read Then
            _ID = r("wrmID") : Entry = r("wrmEntry") : Title = r("wrmTitle") : [Optional] = r("wrmOptional")
        End If
        r.Close()
    End Sub

    Public Function Edit() As Boolean
        Return New frmWorkReglamentMaterial().Edit(Me)
    End Function

    Public Function Save() As Boolean
        Dim id = SaveRow("WorkReglamentMaterials", "wrmID", _ID, New Dictionary(Of String, Object) From {
            {"wrmEntry", Entry}, {"wrmTitle", Title}, {"wrmOptional", [Optional]}})
        ' A negative id from SaveRow counts as failure and leaves ID untouched; otherwise the
        ' returned key becomes ID, so the next Save passes it back.
        If id < 0 Then Return False
        _ID = id
        Return True
    End Function
End Class
