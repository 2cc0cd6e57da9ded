''' <summary>
''' Exposes the CashExType plugins, loaded once on first access and then cached. CashExType is the
''' base that each plugin implements: an ID, a name, an editor and the operation types it handles.
''' </summary>
Public Module CashEx
    Dim c_types As Collection
    Public ReadOnly Property CashExTypes As Collection
        Get
            If c_types Is Nothing Then
                c_types = soldaro.services.Plugin.GetPluginsByType(GetType(CashExType))
            End If
            Return c_types
        End Get
    End Property
End Module
Public MustInherit Class CashExType
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    Public MustOverride Function Edit(co As CashOutputs) As Boolean
    Public MustOverride ReadOnly Property HandledIDs() As Integer()
    Public Overridable ReadOnly Property Icon As Image
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The base returns an empty script, meaning no extra SQL on delete unless a subclass overrides
    ''' it.
    ''' </summary>
    Public Overridable Function DeleteScript(co As CashOutputs) As String
        Return ""
    End Function
End Class
