' Supplies calculation kind 8, a percentage of margin profit for the whole shop by assignment, as
' constant ZPFound property overrides with Simple editing.
Imports soldaro.pos
Public Class ZPFoundGoodSalesShop
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    ''' <summary>
    ''' All three arguments are unused, and each call yields Nothing.
    ''' </summary>
    Public Overrides Function DoCalculation(ByVal manager As Manager, ByVal period As FinancePeriod, ByVal settings As System.Xml.XmlDocument) As FoundResult
        Return Nothing
    End Function

    Public Overrides ReadOnly Property EditMode() As EditModes
        Get
            Return EditModes.Simple
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 8
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            ' Kind 31 also covers shop-level margin, but it takes the timesheet into account and
            ' uses an External editor.
            Return "Запчасти: Процент с маржинальной прибыли всего магазина (по приписке)"
        End Get
    End Property


End Class
