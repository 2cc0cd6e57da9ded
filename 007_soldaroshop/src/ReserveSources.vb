' ReserveSource is the abstract base for places a reserve can come from, and its concrete kinds
' are discovered from plugins and cached in a shared collection. ReserveSourceRealisation, with ID
' 1, resolves a link to an order through a stored procedure and opens that order.
Imports System.Collections.ObjectModel
Imports soldaro.services

Public Class ReserveSourceRealisation
    Inherits ReserveSource
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Реализация"
        End Get
    End Property

    Public Overrides ReadOnly Property CanOpenSource As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub Open(ByVal link As Guid, ByVal direct As Guid)
        Dim ordid As Integer = Program.Session.ExecuteScalar(String.Format("exec dbo.order_GetByLink '{0}'", link.ToString))
        ' A result of 0 shows an error and stops before any Order is constructed.
        If ordid = 0 Then lordetra.ui.UI.Error("Нет доступа в выбранной реализации") : Exit Sub
        Dim o As New Order(ordid)
        o.OpenMe()
    End Sub
End Class

Public MustInherit Class ReserveSource
    Private Shared c_sources As Collection
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' The default False with an empty Open lets subclasses opt in to opening their source by
    ''' overriding both.
    ''' </summary>
    Public Overridable ReadOnly Property CanOpenSource As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Sub Open(ByVal link As Guid, ByVal direct As Guid)

    End Sub

    ''' <summary>
    ''' Filled from the plugin list on first read and reused for every later call.
    ''' </summary>
    Public Shared ReadOnly Property Sources As Collection
        Get
            If IsNothing(c_sources) Then c_sources = Plugin.GetPluginsByType(GetType(ReserveSource))
            Return c_sources
        End Get
    End Property
End Class
