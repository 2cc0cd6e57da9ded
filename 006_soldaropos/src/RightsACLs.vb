Imports soldaro.pos.Accounting
Imports soldaro.services

Public Module RightsACLs
    Private c_acls As Collection
    Public ReadOnly Property ACLs As Collection
        Get
            ' c_acls is filled from the plugin lookup on the first read and then cached, so later
            ' reads skip the lookup.
            If c_acls Is Nothing Then
                c_acls = Plugin.GetPluginsByType(GetType(RightsACLDefinition))
            End If

            Return c_acls
        End Get
    End Property

End Module
