Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.autoservice.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property account_functions() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("account_functions", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property award_star_bronze_blue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("award_star_bronze_blue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property baggage_cart_box() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("baggage_cart_box", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_red_7() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_red_7", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_valid_blue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_valid_blue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_valid_cent() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_valid_cent", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error_checking() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error_checking", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock_grey() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock_grey", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outlook_calendar_work_week() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("outlook_calendar_work_week", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property small_car_blue_add32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("small_car_blue_add32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tree_list() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tree_list", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
