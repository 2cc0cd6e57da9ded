' Declares pay component 1 in Simple edit mode. Unlike the other components here, it is directed
' at a division rather than a single manager.
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.services

Public Class ZPFoundPrimary
    Inherits ZPFound

    Public Overrides Function DoCalculation(manager As Manager, period As FinancePeriod, settings As Xml.XmlDocument) As FoundResult

        Return Nothing
    End Function

    Public Overrides ReadOnly Property EditMode As EditModes
        Get
            Return EditModes.Simple
        End Get
    End Property

    Public Overrides ReadOnly Property Destination As Destinations
        Get
            ' Devision is the only destination among the components shown that is not Manager, so
            ' this result belongs to a whole division.
            Return Destinations.Devision

        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Оборот запчастей"
        End Get
    End Property
End Class
