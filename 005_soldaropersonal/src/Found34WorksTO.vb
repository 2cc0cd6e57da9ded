' Defines calculation kind 34, service pay for completed work on ТО work orders, by overriding
' ZPFound's descriptor properties with constants.
Imports System
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Public Class Found34WorksTO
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
            Return 34
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Сервис: За выполненные работы (заказ-наряды ТО)"
        End Get
    End Property


    ''' <summary>
    ''' Kinds 33 to 37 and 31 return True here and kinds 32 and 2 return False; the remaining kinds
    ''' inherit the base value.
    ''' </summary>
    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return True
        End Get
    End Property


End Class
