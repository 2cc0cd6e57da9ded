' Registers calculation kind 30 with the ZPFound base through constant property overrides, with
' Manager destination and Simple editing. The kind is a percentage of margin profit on clearance
' sales of long-held parts.
Imports System
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports soldaro.pos
Public Class ZPFound30LockedGoodSales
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
            Return 30
        End Get
    End Property

    ''' <summary>
    ''' CrossDevision is not overridden, so the base class value applies.
    ''' </summary>
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Распродажа залежей (% с маржинальной прибыли)"
        End Get
    End Property


End Class
