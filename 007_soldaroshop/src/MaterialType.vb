''' <summary>
''' Abstract base for material kinds: subclasses supply an ID and a Name, which ToString returns,
''' and Types fetches the plugin collection once and caches it.
''' </summary>
Public MustInherit Class MaterialType

    Public MustOverride ReadOnly Property ID() As Integer

    Public MustOverride ReadOnly Property Name() As String

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    Private Shared _types As Collection
    Public Shared ReadOnly Property Types() As Collection
        Get
            If _types Is Nothing Then _types = soldaro.services.Plugin.GetPluginsByType(GetType(MaterialType))
            Return _types
        End Get
    End Property


End Class
