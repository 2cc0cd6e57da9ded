' Defines calculation kind 9 through constant ZPFound property overrides with Manager destination
' and Simple editing. The kind is a percentage of margin profit paid for standing in for the
' director.
Imports soldaro.pos
Public Class ZPFoundZamDirector
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    ''' <summary>
    ''' The arguments are ignored, and every call yields Nothing.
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
            Return 9
        End Get
    End Property

    ''' <summary>
    ''' CrossDevision is not overridden, so the base value applies.
    ''' </summary>
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Процент с маржинальной прибыли за замещение директора"
        End Get
    End Property


End Class
