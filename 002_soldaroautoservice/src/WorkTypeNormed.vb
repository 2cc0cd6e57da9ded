''' <summary>
''' Defines the normed work kind with ID 1 and a fixed name. It reports CanCreate as False, and both
''' Edit overloads return False without showing any form.
''' </summary>
Public Class WorkTypeNormed
    Inherits WorkType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Нормированная"
        End Get
    End Property

    Public Overrides ReadOnly Property CanCreate() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function Edit(ByVal w As Works) As Boolean
        Return False
    End Function

End Class
