' Defines calculation kind 28, a percentage of parts turnover for the department an employee is
' assigned to, through constant ZPFound overrides. It has the same destination and edit mode as
' the per-user turnover kinds 26 and 27.
Imports System
Imports System.Data.SqlClient
Imports soldaro.pos

Public Class ZPFoundGoodSalesOborotDevision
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
            Return 28
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Процент с оборота по запчастям (по отделу приписки)"
        End Get
    End Property


End Class
