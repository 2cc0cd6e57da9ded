' Fetches the ZPFound plugins on first use of ZPFounds and caches them for the rest of the
' program.
Imports soldaro.services
Imports soldaro.shop
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports taa.ui

Module ZPFoundsModule
    Private c_founds As Collection
    Public ReadOnly Property ZPFounds As Collection
        Get
            ' If the lookup returns Nothing, the cache stays empty and the next read looks the
            ' plugins up again.
            If c_founds Is Nothing Then
                c_founds = Plugin.GetPluginsByType(GetType(ZPFound))
            End If
            Return c_founds
        End Get
    End Property
End Module
