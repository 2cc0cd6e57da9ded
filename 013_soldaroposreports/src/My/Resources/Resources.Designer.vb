Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.posreports.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property exporttoxlsx() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("exporttoxlsx", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property smao_report() As Byte()
            Get
                Return CType(ResourceManager.GetObject("smao_report", resourceCulture), Byte())
            End Get
        End Property
    End Module
End Namespace
