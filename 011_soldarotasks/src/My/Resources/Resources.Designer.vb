Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("soldaro.tasks.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property attach() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("attach", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note_pin() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note_pin", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tag_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tag_red", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tag_yellow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tag_yellow", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
