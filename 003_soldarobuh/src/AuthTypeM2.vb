' Defines the authority type with ID 1, for receiving goods and materials on form M-2, as an
' AuthType subclass that keeps the base numbering scope.
Imports DevExpress.Utils
Public Class AuthTypeM2
    Inherits AuthType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Получение ТМЦ (форма М-2)"
        End Get
    End Property

    Public Overrides Sub Print(ByVal au As ManagerAuthority)

    End Sub
    Public Overrides Function Create() As Boolean

    End Function
    Public Overrides Function Edit(ByVal a As ManagerAuthority) As Boolean

    End Function

End Class
