''' <summary>
''' Declares work type 4 with a fixed display name; its Edit returns False without touching the
''' work.
''' </summary>
Public Class WrokTypeTO
    Inherits WorkType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Регламентная работа"
        End Get
    End Property

    Public Overrides Function Edit(ByVal w As Works) As Boolean
        Return False
    End Function
End Class
