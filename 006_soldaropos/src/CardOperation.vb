' Base for the kinds of card operation: each subclass supplies its ID, Name and Create, while Edit
' and CanEdit refuse editing unless overridden. Types finds every plugin registered for this type
' and caches the collection in a shared field.
Imports soldaro.services

Public MustInherit Class CardOperation

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String

    Public MustOverride Function Create(Optional ByVal card As Integer = 0) As Boolean
    Public Overridable Function Edit(ByVal op As CardsOperations) As Boolean
        Return False
    End Function


    Public Overridable ReadOnly Property CanEdit() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Shared c_types As Collection
    Public Shared ReadOnly Property Types() As Collection
        Get
            ' The plugin lookup runs only on the first read; later reads return the same
            ' collection.
            If c_types Is Nothing Then
                c_types = Plugin.GetPluginsByType(GetType(CardOperation))
            End If
            Return c_types
        End Get
    End Property

End Class
