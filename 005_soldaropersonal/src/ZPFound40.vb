''' <summary>
''' Declares ID 40, its display name, the manager destination and external editing; unlike entries
''' 38 and 39, it supplies no CreateEditor of its own.
''' </summary>
Public Class ZPFound40
    Inherits [ZPFound]

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 40
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Сервис: Выработка по экспресс-работам"
        End Get
    End Property

    Public Overrides ReadOnly Property Destination() As [ZPFound].Destinations
        Get
            Return [ZPFound].Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode() As [ZPFound].EditModes
        Get
            Return [ZPFound].EditModes.External
        End Get
    End Property

End Class
