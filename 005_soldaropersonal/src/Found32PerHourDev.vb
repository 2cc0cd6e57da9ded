' Defines calculation kind 32 for the ZPFound base entirely through read-only property overrides
' that each return a constant: Manager destination, Simple editing, a display name for hourly pay
' by department, and CrossDevision False.
Imports System
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Public Class Found32PerHourDev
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
            ' This ID is distinct from every other ID in these files.
            Return 32
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Почасовая (по отделу)"
        End Get
    End Property

    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return False
        End Get
    End Property


End Class
