Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("soldaro.shop.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property coins_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("coins_add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1c() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1c", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property actions_add() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("actions_add", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property actions_flag() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("actions_flag", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_view_list() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_view_list", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apply_to_all() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_to_all", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_undo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_undo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property attach() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("attach", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property barcode() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("barcode", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bo_department() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("bo_department", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property bo_price_item() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("bo_price_item", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property bo_scheduler() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("bo_scheduler", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property book() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_down() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_down", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_down_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_down_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property building() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("building", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bullet_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_add", resourceCulture), Global.System.Drawing.Bitmap)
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

        Friend ReadOnly Property bullet_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_red", resourceCulture), Global.System.Drawing.Bitmap)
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

        Friend ReadOnly Property bullet_yellow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bullet_yellow", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property business_creditcard() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("business_creditcard", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property car() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("car", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Card___Visa_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Card___Visa_16x16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Card___Visa__Share__32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Card___Visa__Share__32x32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property card_move() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("card_move", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clipboard_text() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clipboard_text", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins_delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins_delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color_swatch_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("color_swatch_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property datamatrix() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("datamatrix", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property datamatrix_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("datamatrix_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_package() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_package", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property doc_table_z() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("doc_table_z", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property drawer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("drawer", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property elefant() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("elefant", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_explore() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_explore", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property glass_of_wine_empty() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("glass_of_wine_empty", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_bookalt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_bookalt", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property label_invoice() As String
            Get
                Return ResourceManager.GetString("label_invoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lightbulb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightbulb", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lightning() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightning", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lock() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lock", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property magic_wand_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("magic_wand_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money_add_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money_add_16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money_delete_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money_delete_16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money_io() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money_io", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money_page_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money_page_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property neworder() As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("neworder", resourceCulture), Global.DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property page_car() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_car", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_add_act_compare() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_add_act_compare", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_find() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_find", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_magnify() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_magnify", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_stack_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_stack_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pause_green", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plugin_link() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plugin_link", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report_user() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report_user", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shape_group() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shape_group", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("start", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property table_refresh_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("table_refresh_16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property table_refresh_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("table_refresh_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property time_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("time_red", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_comment() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_comment", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vm_card_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vm_card_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vosk() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("vosk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property wand() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wand", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone_money() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone_money", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
