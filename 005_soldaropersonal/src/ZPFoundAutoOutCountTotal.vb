' Declares pay component 19, directed at the individual manager and edited in Simple mode. No
' custom editor control is created here.
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.services


Public Class ZPFoundAutoOutCountTotal
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    Public Overrides Function DoCalculation(manager As Manager, period As FinancePeriod, settings As Xml.XmlDocument) As FoundResult

        Return Nothing
    End Function

    Public Overrides ReadOnly Property EditMode As EditModes
        Get
            Return EditModes.Simple
        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            ' The ID returned here is 19 and does not follow the class name, so other code that
            ' looks components up by number must use 19.
            Return 19
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Автосалон: За выдачу автомобиля"
        End Get
    End Property
End Class
