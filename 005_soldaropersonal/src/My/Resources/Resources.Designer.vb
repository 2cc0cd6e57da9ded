Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.personal.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property book() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_notes_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_notes_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property empty() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("empty", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fingerprint_attendant() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fingerprint_attendant", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property full() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("full", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property part() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("part", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report_user() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report_user", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_money_zp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_money_zp", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_search_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_search_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone_money() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone_money", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
