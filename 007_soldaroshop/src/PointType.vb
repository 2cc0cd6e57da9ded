''' <summary>
''' Abstract type with an integer ID and a name; ToString shows the name.
''' </summary>
Public MustInherit Class PointType
    Public MustOverride ReadOnly Property ID() As Integer

    Public MustOverride ReadOnly Property Name() As String
    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
