' Stand-in for DevExpress WinForms (written from the callers): bar items, bars and the bar manager,
' menus and popups. Items are shown as ToolStrip items; a click raises ItemClick with the item.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum
    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum
    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum
    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum
    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum
    Public Enum BarButtonStyle
        [Default]
        DropDown
        Check
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item : Me.Link = link
        End Sub
    End Class
    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class BarItemImageOptions
        ''' <summary>
        ''' Nothing reads this image, so an item only ever shows Glyph or LargeGlyph; DevExpress
        ''' draws the SVG image when one is set.
        ''' </summary>
        Public Property SvgImage As Svg.SvgImage
    End Class

    Public Class BarItemAppearance
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    ''' <summary>A command shown by links in bars, menus, ribbon groups and the status bar.</summary>
    Public Class BarItem
        Inherits Component
        Private c_caption As String = "", c_hint As String = "", c_enabled As Boolean = True, c_vis As BarItemVisibility
        Private ReadOnly c_views As New List(Of KeyValuePair(Of ToolStripItem, BarItemLink))
        Public Property Id As Integer
        Public Property Name As String
        Public Property Tag As Object
        Public Property Description As String
        Public Property AccessibleName As String
        Public Property RibbonStyle As Ribbon.RibbonItemStyles
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Alignment As BarItemLinkAlignment
        ''' <summary>
        ''' This flag is never read. The caption reaches the ToolStrip item as plain text, so HTML
        ''' tags show as typed, whereas DevExpress renders them when this is True.
        ''' </summary>
        Public Property AllowHtmlText As DefaultBoolean
        Public Property Manager As BarManager
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public ReadOnly Property ItemAppearance As New BarItemAppearance
        Private c_tip As SuperToolTip, c_glyph As Image, c_large As Image
        Public Event ItemClick As ItemClickEventHandler
        Private c_shortcut As BarShortcut
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            Me.Manager = manager : c_caption = caption
            manager?.Items.Add(Me)
        End Sub
        ''' <summary>Keys that click the item while a form showing it is active.</summary>
        Public Property ItemShortcut As BarShortcut
            Get
                Return c_shortcut
            End Get
            Set(value As BarShortcut)
                c_shortcut = value
                If value IsNot Nothing Then ShortcutFilter.Register(Me)
            End Set
        End Property
        Private NotInheritable Class ShortcutFilter
            Implements IMessageFilter
            Private Shared s_items As List(Of BarItem)
            Shared Sub Register(i As BarItem)
                If s_items Is Nothing Then s_items = New List(Of BarItem) : Application.AddMessageFilter(New ShortcutFilter)
                If Not s_items.Contains(i) Then s_items.Add(i)
            End Sub
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False
                Dim key = CType(m.WParam.ToInt32(), Keys) Or Control.ModifierKeys
                Dim hit = s_items.FirstOrDefault(Function(i) i.c_shortcut IsNot Nothing AndAlso i.c_shortcut.Key = key AndAlso i.c_enabled AndAlso
                    i.c_views.Any(Function(v) Not v.Key.IsDisposed AndAlso v.Key.Visible AndAlso v.Key.Owner?.FindForm() Is Form.ActiveForm))
                hit?.PerformClick()
                Return hit IsNot Nothing
            End Function
        End Class
        Private Sub SetValue(Of T)(ByRef field As T, value As T)
            field = value : UpdateViews()
        End Sub
        Public Property Caption As String
            Get
                Return c_caption
            End Get
            Set(value As String)
                SetValue(c_caption, value)
            End Set
        End Property
        Public Property Hint As String
            Get
                Return c_hint
            End Get
            Set(value As String)
                SetValue(c_hint, value)
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return c_enabled
            End Get
            Set(value As Boolean)
                SetValue(c_enabled, value)
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return c_vis
            End Get
            Set(value As BarItemVisibility)
                SetValue(c_vis, value)
            End Set
        End Property
        Public Property SuperTip As SuperToolTip
            Get
                Return c_tip
            End Get
            Set(value As SuperToolTip)
                SetValue(c_tip, value)
            End Set
        End Property
        Public Property Glyph As Image
            Get
                Return c_glyph
            End Get
            Set(value As Image)
                SetValue(c_glyph, value)
            End Set
        End Property
        Public Property LargeGlyph As Image
            Get
                Return c_large
            End Get
            Set(value As Image)
                SetValue(c_large, value)
            End Set
        End Property

        ''' <summary>
        ''' This is Friend here, so code outside the stub cannot click an item from code, unlike
        ''' DevExpress, where BarItem.PerformClick is public.
        ''' </summary>
        Friend Sub PerformClick(Optional link As BarItemLink = Nothing)
            If c_enabled Then OnClick(link)
        End Sub
        Protected Overridable Sub OnClick(link As BarItemLink)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub

        ''' <summary>Makes the ToolStrip item that shows this item's link (a menu item inside menus).</summary>
        Friend Overridable Function CreateView(link As BarItemLink, menu As Boolean, large As Boolean) As ToolStripItem
            Dim v As ToolStripItem = If(menu, New ToolStripMenuItem, New ToolStripButton)
            AddHandler v.Click, Sub() PerformClick(link)
            Return Track(v, link, large)
        End Function
        ''' <summary>Keeps the view up to date; ribbon tells a view in a ribbon group, which shows its caption unless SmallWithoutText.</summary>
        Friend Function Track(v As ToolStripItem, link As BarItemLink, ribbon As Boolean) As ToolStripItem
            If ribbon AndAlso IsLarge Then v.TextImageRelation = TextImageRelation.ImageAboveText : v.ImageScaling = ToolStripItemImageScaling.None
            If Alignment = BarItemLinkAlignment.Right Then v.Alignment = ToolStripItemAlignment.Right
            v.Tag = ribbon
            c_views.Add(New KeyValuePair(Of ToolStripItem, BarItemLink)(v, link))
            UpdateView(v, link)
            Return v
        End Function
        Friend Sub UpdateViews()
            c_views.RemoveAll(Function(p) p.Key.IsDisposed)
            For Each p In c_views : UpdateView(p.Key, p.Value) : Next
        End Sub
        Protected Overridable Sub UpdateView(v As ToolStripItem, link As BarItemLink)
            v.Text = c_caption
            v.Enabled = c_enabled
            v.Visible = c_vis <> BarItemVisibility.Never AndAlso c_vis <> BarItemVisibility.OnlyInCustomizing AndAlso (link Is Nothing OrElse link.Visible)
            v.Image = If(CBool(v.Tag) AndAlso IsLarge AndAlso LargeGlyph IsNot Nothing, LargeGlyph, Glyph)
            v.ToolTipText = If(c_tip IsNot Nothing, c_tip.ToString(), c_hint)
            v.DisplayStyle = If(v.Image Is Nothing OrElse PaintStyle = BarItemPaintStyle.CaptionGlyph OrElse (CBool(v.Tag) AndAlso RibbonStyle <> Ribbon.RibbonItemStyles.SmallWithoutText) OrElse TypeOf v Is ToolStripMenuItem OrElse RibbonStyle = Ribbon.RibbonItemStyles.SmallWithText,
                                ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
            If v.Image Is Nothing Then v.DisplayStyle = ToolStripItemDisplayStyle.Text
            ' Only the font of the Normal appearance is carried over and its colours are ignored,
            ' whereas DevExpress also applies the colours that the appearance options enable.
            If ItemAppearance.Normal.Options.UseFont Then v.Font = ItemAppearance.Normal.Font
        End Sub
        Private ReadOnly Property IsLarge As Boolean
            Get
                Return (RibbonStyle And Ribbon.RibbonItemStyles.Large) <> 0
            End Get
        End Property
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        ''' <summary>
        ''' A Check-style button keeps its pressed state only in this field. DevExpress exposes it
        ''' as the Down property with a DownChanged event, but here callers can neither read nor set
        ''' it.
        ''' </summary>
        Private c_down As Boolean
        Public Property ButtonStyle As BarButtonStyle
        Public Property ActAsDropDown As Boolean
        ''' <summary>A PopupMenu or PopupControlContainer shown from the button's arrow.</summary>
        Public Property DropDownControl As Component
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            MyBase.New(manager, caption)
        End Sub
        Protected Overrides Sub OnClick(link As BarItemLink)
            If ButtonStyle = BarButtonStyle.Check Then c_down = Not c_down : UpdateViews()
            MyBase.OnClick(link)
        End Sub
        Friend Overrides Function CreateView(link As BarItemLink, menu As Boolean, large As Boolean) As ToolStripItem
            Dim popup = TryCast(DropDownControl, PopupMenu)
            Dim box = TryCast(DropDownControl, PopupControlContainer)
            If DropDownControl Is Nothing OrElse menu Then Return MyBase.CreateView(link, menu, large)
            Dim v As ToolStripDropDownItem
            ' ActAsDropDown is in effect for a drop-down style only: a plain button keeps its ItemClick, its menu opens from the arrow.
            If ActAsDropDown AndAlso ButtonStyle <> BarButtonStyle.Default Then v = New ToolStripDropDownButton Else v = New ToolStripSplitButton
            If popup IsNot Nothing Then v.DropDown = popup.Menu
            AddHandler v.DropDownOpening, Sub()
                                              popup?.Prepare()
                                              If box IsNot Nothing Then box.ShowPopup(v.Owner.PointToScreen(New Point(v.Bounds.Left, v.Bounds.Bottom)))
                                          End Sub
            If TypeOf v Is ToolStripSplitButton Then AddHandler DirectCast(v, ToolStripSplitButton).ButtonClick, Sub() PerformClick(link)
            Return Track(v, link, large)
        End Function
        Protected Overrides Sub UpdateView(v As ToolStripItem, link As BarItemLink)
            MyBase.UpdateView(v, link)
            If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = c_down
            If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = c_down
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem
        Private c_checked As Boolean
        Public Event CheckedChanged As ItemClickEventHandler
        Public Property Checked As Boolean
            Get
                Return c_checked
            End Get
            Set(value As Boolean)
                If c_checked = value Then Return
                c_checked = value : UpdateViews()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, Nothing))
            End Set
        End Property
        Protected Overrides Sub OnClick(link As BarItemLink)
            Checked = Not Checked
            MyBase.OnClick(link)
        End Sub
        Protected Overrides Sub UpdateView(v As ToolStripItem, link As BarItemLink)
            MyBase.UpdateView(v, link)
            If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = c_checked
            If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = c_checked
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Friend Overrides Function CreateView(link As BarItemLink, menu As Boolean, large As Boolean) As ToolStripItem
            Dim v As New ToolStripLabel
            AddHandler v.Click, Sub() PerformClick(link)
            Return Track(v, link, large)
        End Function
    End Class

    ''' <summary>An item that opens a menu of its own links; Popup is raised before it opens.</summary>
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Event Popup As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            MyBase.New(manager, caption)
        End Sub
        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function
        Friend Overrides Function CreateView(link As BarItemLink, menu As Boolean, large As Boolean) As ToolStripItem
            Dim v As ToolStripDropDownItem = If(menu, New ToolStripMenuItem, New ToolStripDropDownButton)
            v.DropDownItems.Add(New ToolStripMenuItem) ' lets the arrow show; filled on opening
            AddHandler v.DropDownOpening, Sub()
                                              RaiseEvent Popup(Me, EventArgs.Empty)
                                              BarRender.Fill(v.DropDownItems, ItemLinks, True, False)
                                          End Sub
            Return Track(v, link, large)
        End Function
    End Class

    ''' <summary>One appearance of an item in a container.</summary>
    Public Class BarItemLink
        Private c_visible As Boolean = True
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Property Visible As Boolean
            Get
                Return c_visible
            End Get
            Set(value As Boolean)
                c_visible = value : Item.UpdateViews()
            End Set
        End Property
        Public ReadOnly Property Enabled As Boolean
            Get
                Return Item.Enabled
            End Get
        End Property
    End Class

    Public Class BarItemLinkCollection
        Inherits DxList(Of BarItemLink)
        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function
        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l As New BarItemLink(item) With {.BeginGroup = beginGroup}
            Add(l)
            Return l
        End Function
        Public Overloads Function Insert(index As Integer, item As BarItem) As BarItemLink
            Dim l As New BarItemLink(item)
            Insert(index, l)
            Return l
        End Function
        Public Overloads Sub Remove(item As BarItem)
            For Each l In Me.Where(Function(x) x.Item Is item).ToList() : Remove(l) : Next
        End Sub
    End Class

    Friend Module BarRender
        ''' <summary>Replaces the ToolStrip items with views of the links (ribbon: of a ribbon group).</summary>
        Sub Fill(items As ToolStripItemCollection, links As IEnumerable(Of BarItemLink), menu As Boolean, ribbon As Boolean)
            Dim old = items.Cast(Of ToolStripItem)().ToList()
            items.Clear()
            For Each o In old : o.Dispose() : Next
            For Each l In links
                If l.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator)
                items.Add(l.Item.CreateView(l, menu, ribbon))
            Next
        End Sub
    End Module

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class BarOptions
        Public Property UseWholeRow As Boolean
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
    End Class

    ''' <summary>A toolbar of a BarManager, shown as a ToolStrip in the bar dock control of its DockStyle.</summary>
    Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New DxList(Of LinkPersistInfo)
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        ''' <summary>
        ''' The grip is always hidden and CanDockStyle is never read, so a bar cannot be dragged to
        ''' another side or floated as it can in DevExpress.
        ''' </summary>
        Friend ReadOnly Strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
        Public Sub New()
            AddHandler LinksPersistInfo.Changed, Sub()
                                                     ItemLinks.Clear()
                                                     For Each p In LinksPersistInfo : ItemLinks.Add(p.Item, p.BeginGroup) : Next
                                                 End Sub
            AddHandler ItemLinks.Changed, Sub() BarRender.Fill(Strip.Items, ItemLinks, False, False)
        End Sub
        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function
    End Class

    ''' <summary>The strip along one side of the form that holds the bars docked there.</summary>
    Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
        Friend Sub Arrange()
            Dim bars = Controls.OfType(Of ToolStrip)().ToList()
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then
                Width = bars.Sum(Function(b) b.PreferredSize.Width)
            Else
                Height = bars.Sum(Function(b) b.PreferredSize.Height)
            End If
        End Sub
    End Class

    Public Class BarAndDockingControllerBarProperties
        Public Property AllowLinkLighting As Boolean = True
    End Class
    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property PropertiesBar As New BarAndDockingControllerBarProperties
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class DefaultBarAndDockingController
        Inherits Component
        Public ReadOnly Property Controller As New BarAndDockingController
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
    End Class

    ''' <summary>Owns the bars and items of a form and shows the bars in its bar dock controls.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private c_init As Boolean
        Public Property Form As Control
        Public Property MaxItemId As Integer
        ''' <summary>
        ''' These customization flags are stored but never read. The stub offers no runtime
        ''' customization or toolbars popup, unlike DevExpress.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public Property DockManager As Docking.DockManager
        Public Property StatusBar As Bar
        Public ReadOnly Property Bars As New DxList(Of Bar)
        Public ReadOnly Property Items As New DxList(Of BarItem)
        Public ReadOnly Property DockControls As New DxList(Of BarDockControl)
        Public Sub New()
            AddHandler Bars.Changed, Sub() If Not c_init Then Arrange()
            AddHandler Items.Changed, Sub()
                                          For Each i In Items : i.Manager = Me : Next
                                      End Sub
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            c_init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            c_init = False : Arrange()
        End Sub
        Private Sub Arrange()
            ' DockCol is ignored and each bar gets a ToolStrip of its own. Bars that DevExpress
            ' would place side by side in one row are stacked here, ordered only by DockRow.
            For Each b In Bars.OrderByDescending(Function(x) x.DockRow)
                ' Both None and Standalone end up on the top side here. DevExpress would float a
                ' bar with None and put a Standalone bar in its StandaloneBarDockControl.
                Dim side = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, If(b.DockStyle = BarDockStyle.Left, DockStyle.Left, If(b.DockStyle = BarDockStyle.Right, DockStyle.Right, DockStyle.Top)))
                Dim host As Control = DockControls.FirstOrDefault(Function(d) d.Dock = side)
                If host Is Nothing Then host = Form
                If host Is Nothing Then Continue For
                b.Strip.Dock = If(side = DockStyle.Left OrElse side = DockStyle.Right, side, DockStyle.Top)
                If b.Strip.Dock <> DockStyle.Top Then b.Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                If b Is StatusBar Then b.Strip.Dock = DockStyle.Bottom : b.Strip.BackColor = SystemColors.Control
                If b.Strip.Parent IsNot host Then host.Controls.Add(b.Strip)
            Next
            For Each d In DockControls : d.Arrange() : Next
        End Sub
    End Class

    ''' <summary>A context menu of links (a ContextMenuStrip); Popup is raised before it opens.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Friend ReadOnly Menu As New ContextMenuStrip
        Public Property Name As String
        Public Property Manager As BarManager
        Public Property Ribbon As Ribbon.RibbonControl
        Public Property MenuCaption As String
        Public Property ShowCaption As Boolean
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Event Popup As EventHandler
        Public Sub New()
            AddHandler Menu.Opening, Sub() Prepare()
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function
        Friend Sub Prepare()
            RaiseEvent Popup(Me, EventArgs.Empty)
            BarRender.Fill(Menu.Items, ItemLinks, True, False)
            If ShowCaption AndAlso MenuCaption <> "" Then
                Menu.Items.Insert(0, New ToolStripLabel(MenuCaption) With {.Font = New Font(Menu.Font, FontStyle.Bold)})
                Menu.Items.Insert(1, New ToolStripSeparator)
            End If
        End Sub
        Public Sub ShowPopup(screenPoint As Point)
            Menu.Show(screenPoint)
        End Sub
        Public Sub HidePopup()
            Menu.Close()
        End Sub
    End Class

    ''' <summary>A panel of controls shown as a drop-down at a screen point.</summary>
    Public Class PopupControlContainer
        Inherits Panel
        Implements ISupportInitialize
        Private c_drop As ToolStripDropDown
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property Manager As BarManager
        Public Shadows Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub ShowPopup(screenPoint As Point)
            If c_drop Is Nothing Then
                Dim sz = Size
                Location = Point.Empty
                c_drop = New ToolStripDropDown With {.Padding = Padding.Empty}
                c_drop.Items.Add(New ToolStripControlHost(Me) With {.AutoSize = False, .Size = sz, .Padding = Padding.Empty, .Margin = Padding.Empty})
            End If
            Visible = True
            c_drop.Show(screenPoint)
        End Sub
        Public Sub HidePopup()
            c_drop?.Close()
        End Sub
    End Class
End Namespace
