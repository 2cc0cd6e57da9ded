' Supplies calculation kind 5, service pay for completed work as the performer, which its display
' text marks as old. It overrides ZPFound's properties with constants, and its DoCalculation
' yields Nothing.
Imports System
Imports System.Data.SqlClient
Imports soldaro.pos
Public Class ZPFoundWorks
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
            ' Simple editing, the same as service kinds 33 and 34.
            Return EditModes.Simple
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 5
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Сервис: За выполненные работы (как исполнитель) !СТАРОЕ!"
        End Get
    End Property


End Class
