' Abstract base for pluggable authority kinds: each subclass supplies an ID and Name and can
' create or edit an Authority, while Types fetches all registered subclasses once and caches them.
Imports soldaro.tasks

Public MustInherit Class AuthorityType
    Private Shared _types As Collection
    Public Shared ReadOnly Property Types() As Collection
        Get
            If _types Is Nothing Then
                _types = soldaro.services.Plugin.GetPluginsByType(GetType(AuthorityType))
            End If
            Return _types
        End Get
    End Property

    Protected Sub New()
    End Sub

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String

    Public MustOverride Function Create() As Authority
    Public MustOverride Function Edit(ByVal au As Authority) As Boolean
End Class
