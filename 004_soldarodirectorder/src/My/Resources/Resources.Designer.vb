Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.directorder.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property arrow_undo_block() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_undo_block", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmw() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bmw", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property package_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("package_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_star() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_star", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
