Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.tradein.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bullet_delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_green", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property travel_car() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("travel_car", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property
    End Module
End Namespace
