''' <summary>
''' Reads the vendor plugins once, on first use of GoodVendors, through the plugin service, and
''' caches that collection for later reads. GoodVendor is the abstract base that each vendor plugin
''' inherits. A plugin must supply an ID, a Name and a browser control for a MemoryOrder. It may
''' override the defaults for quick access, order running, enabling, icon, priority and settings.
''' </summary>
Module GoodVendorModule

    Private c_goodvendors As Microsoft.VisualBasic.Collection = Nothing
    Public ReadOnly Property GoodVendors() As Microsoft.VisualBasic.Collection
        Get
            ' If the lookup returns Nothing, the cache stays empty and the next read queries the
            ' plugin service again.
            If c_goodvendors Is Nothing Then
                c_goodvendors = soldaro.services.Plugin.GetPluginsByType(GetType(GoodVendor))
            End If
            Return c_goodvendors
        End Get
    End Property

End Module

Public MustInherit Class GoodVendor

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String

    Public Overridable ReadOnly Property QuickAccess() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' By default this does no work and reports success for any order.
    ''' </summary>
    Public Overridable Function RunOrder(ByVal mo As DirectOrder) As Boolean
        Return True
    End Function

    Public MustOverride Function CreateBrowser(ByVal mo As MemoryOrder, ByVal xml As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Control

    Public Overridable Function Enabled(ByVal xml As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Boolean
        Return True
    End Function

    Public Overridable ReadOnly Property Icon() As Image
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property Priority() As Integer
        Get
            Return 1000
        End Get
    End Property

    ''' <summary>
    ''' frmVendorSettings lists only vendors whose CanConfig is True, so vendors that keep this
    ''' default never appear there.
    ''' </summary>
    Public Overridable ReadOnly Property CanConfig() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returning True tells the caller to save the settings item. This default returns False, so
    ''' nothing is saved.
    ''' </summary>
    Public Overridable Function Config(ByVal xml As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Boolean
        Return False
    End Function

    Public Overrides Function ToString() As String
        Return Name
    End Function

End Class
