''' <summary>
''' Holds a selection flag, ID and name pairs for mng, wh and dev, and mngPhone; every property
''' starts as False, zero or empty.
''' </summary>
Friend Class TradeinDirectors
    Public Property selected As Boolean = False
    Public Property mngID As Integer = 0
    Public Property mngName As String = ""
    Public Property whID As Integer = 0
    Public Property whName As String = ""
    Public Property devID As Integer = 0
    Public Property devName As String = ""
    Public Property mngPhone As String = ""
End Class
