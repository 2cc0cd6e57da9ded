' Registers calculation kind 26, a percentage of parts turnover per user, with ZPFound by
' overriding Destination, EditMode, ID and Name with constants. DoCalculation and CrossDevision
' are inherited from the base class.
Imports soldaro.pos
Public Class ZPFoundGoodSalesByUser
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property


    Public Overrides ReadOnly Property EditMode() As EditModes
        Get
            Return EditModes.Simple
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 26
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Процент с оборота запчастей по пользователю"
        End Get
    End Property

End Class
