Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.wms.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property arrow_branch() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_branch", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bookmark_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bookmark_red", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_search() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_search", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_green", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property car() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("car", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inbox_download() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inbox_download", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inbox_upload() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inbox_upload", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lorry_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lorry_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pause_green", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property time_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("time_red", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property world_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("world_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
