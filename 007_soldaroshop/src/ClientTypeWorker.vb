''' <summary>
''' Defines a client type, derived from ClientTypeFL, with fixed ID 3 and a fixed display name.
''' </summary>
Public Class ClientTypeWorker
    Inherits ClientTypeFL

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сотрудник"
        End Get
    End Property
End Class
