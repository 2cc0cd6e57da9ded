''' <summary>
''' Declares ID 41, its display name and the manager destination; among entries 38 to 41 it alone
''' uses Simple rather than External as its EditMode, and it supplies no editor control.
''' </summary>
Public Class ZPFound41
    Inherits [ZPFound]

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 41
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Отпускные при почасовой оплате"
        End Get
    End Property

    Public Overrides ReadOnly Property Destination() As [ZPFound].Destinations
        Get
            Return [ZPFound].Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode() As [ZPFound].EditModes
        Get
            Return [ZPFound].EditModes.Simple
        End Get
    End Property

End Class
