' Supplies calculation kind 7, goods shipped against wages, to ZPFound through constant overrides.
' It requests External editing but, unlike kinds 2 and 31, defines no CreateEditor, so the base
' class's editor method is used.
Imports soldaro.pos
Public Class ZPFoundForSelf
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    Public Overrides Function DoCalculation(ByVal manager As Manager, ByVal period As FinancePeriod, ByVal settings As System.Xml.XmlDocument) As FoundResult
        Return Nothing
    End Function

    Public Overrides ReadOnly Property EditMode() As EditModes
        Get
            Return EditModes.External
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 7
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Отгрузки в счет заработной платы"
        End Get
    End Property


End Class
