Imports soldaro.core
''' <summary>
''' Expert-visit appraisal service line: count is fixed, and neither article nor code is shown.
''' </summary>
Public Class GoodOcencaDriveExpert
    Inherits Good
    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            ' Must differ from other goods' IDs, such as GoodJalsania's 30, because lines are
            ' matched by this value.
            Return 28
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Оценка: Выезд эксперта"
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode As Good.NameEditModes
        Get
            ' Unlike GoodJalsania, the name edit mode is internal and EditEntry is not overridden
            ' here.
            Return Good.NameEditModes.internal
        End Get
    End Property

    Public Overrides ReadOnly Property CanEditCount As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return False
        End Get
    End Property
End Class
