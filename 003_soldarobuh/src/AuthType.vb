''' <summary>
''' Абстрактный класс определяющий тип доверенности
''' </summary>
Public MustInherit Class AuthType
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public MustOverride Function Create() As Boolean
    Public MustOverride Function Edit(ByVal a As ManagerAuthority) As Boolean
    Public MustOverride Sub Print(ByVal au As ManagerAuthority)

    ''' <summary>
    ''' Область видимости нумерации доверенностей
    ''' </summary>
    Public Overridable ReadOnly Property NumberingScope() As Integer
        Get
            ' Default returned by every subtype that does not override it; neither subtype shown
            ' overrides it.
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Shared cache of the loaded AuthType plugins, filled on first access by either Types overload
    ''' and reused afterwards.
    ''' </summary>
    Private Shared c_types As Collection
    Public Shared ReadOnly Property Types() As Collection
        Get
            If c_types Is Nothing Then
                c_types = services.Plugin.GetPluginsByType(GetType(AuthType))
            End If
            Return c_types
        End Get
    End Property
    Public Shared ReadOnly Property Types(ByVal id As Integer) As AuthType
        Get
            If c_types Is Nothing Then
                c_types = services.Plugin.GetPluginsByType(GetType(AuthType))
            End If
            ' The id is turned into a string key, e.g. 1 becomes "1"; a key missing from the VB
            ' Collection makes this lookup throw.
            Return CType(c_types(CType(id, String)), AuthType)
        End Get
    End Property
End Class
