' Defines calculation kind 37, pay to the service reception master for parts sold on all work
' orders, as constant overrides of ZPFound's properties.
Imports System
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Public Class ZPFound37WorksMasterParts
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
            ' This is the highest ID among these files.
            Return 37
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Сервис: Мастер-приемщик продажа запчастей (все заказ-наряды)"
        End Get
    End Property

    ''' <summary>
    ''' True, the same as for service kinds 33 to 36.
    ''' </summary>
    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return True
        End Get
    End Property


End Class
