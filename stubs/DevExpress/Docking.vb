' Stand-in for DevExpress WinForms (written from the callers): dock panels with auto-hide, the tab
' pane and the tile bar.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Docking.Helpers
    Public Enum DockMode
        Standard
        VS2005
    End Enum
End Namespace

Namespace DevExpress.XtraBars.Docking
    Public Enum DockVisibility
        Visible
        Hidden
        AutoHide
    End Enum
    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    Public Class DockPanelEventArgs
        Inherits EventArgs
        Public ReadOnly Property Panel As DockPanel
        Public Sub New(panel As DockPanel)
            Me.Panel = panel
        End Sub
    End Class
    Public Delegate Sub DockPanelEventHandler(sender As Object, e As DockPanelEventArgs)

    Public Class DockPanelOptions
        Public Property ShowCloseButton As Boolean = True
        Public Property AllowFloating As Boolean = True
    End Class

    ''' <summary>Holds a dock panel's controls.</summary>
    Public Class ControlContainer
        Inherits Panel
    End Class

    ''' <summary>A captioned panel docked at a side of its form; in an AutoHideContainer it shows when its tab is clicked.</summary>
    Public Class DockPanel
        Inherits Panel
        Private ReadOnly c_caption As New Label With {.Dock = DockStyle.Top, .Height = 20, .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .TextAlign = ContentAlignment.MiddleLeft}
        Private c_vis As DockVisibility, c_dock As DockingStyle
        Public ReadOnly Property Options As New DockPanelOptions
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer
        Public Property TabText As String
        Public Property Image As Image
        Public Event Expanded As DockPanelEventHandler
        Public Sub New()
            Controls.Add(c_caption)
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot c_caption Then e.Control.Dock = DockStyle.Fill : e.Control.BringToFront()
        End Sub
        ''' <summary>The width the panel shows with at a side, also when auto-hidden.</summary>
        Public Shadows Property Width As Integer
            Get
                Return If(OriginalSize.Width > 0, OriginalSize.Width, MyBase.Width)
            End Get
            Set(value As Integer)
                OriginalSize = New Size(value, OriginalSize.Height) : MyBase.Width = value
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            c_caption.Text = Text : Host?.Arrange()
        End Sub
        Private ReadOnly Property Host As AutoHideContainer
            Get
                Return TryCast(Parent, AutoHideContainer)
            End Get
        End Property
        Public Shadows Property Dock As DockingStyle
            Get
                Return c_dock
            End Get
            Set(value As DockingStyle)
                c_dock = value
                If Host Is Nothing Then MyBase.Dock = If(value = DockingStyle.Top, DockStyle.Top, If(value = DockingStyle.Bottom, DockStyle.Bottom, If(value = DockingStyle.Left, DockStyle.Left, If(value = DockingStyle.Right, DockStyle.Right, If(value = DockingStyle.Fill, DockStyle.Fill, DockStyle.None)))))
            End Set
        End Property
        Public Property Visibility As DockVisibility
            Get
                Return c_vis
            End Get
            Set(value As DockVisibility)
                c_vis = value
                If Host IsNot Nothing Then
                    Host.Show(If(value = DockVisibility.Visible, Me, Nothing)) : Host.Arrange()
                Else
                    Visible = value = DockVisibility.Visible
                End If
            End Set
        End Property
        Friend Sub RaiseExpanded()
            RaiseEvent Expanded(Me, New DockPanelEventArgs(Me))
        End Sub
    End Class

    ''' <summary>A strip with a tab per auto-hidden panel; clicking a tab shows its panel above the strip (again: hides it).</summary>
    Public Class AutoHideContainer
        Inherits Panel
        Private ReadOnly c_tabs As New ToolStrip With {.Dock = DockStyle.Bottom, .GripStyle = ToolStripGripStyle.Hidden}
        Private c_shown As DockPanel
        Public Sub New()
            Controls.Add(c_tabs)
        End Sub
        Private ReadOnly Property Panels As IEnumerable(Of DockPanel)
            Get
                Return Controls.OfType(Of DockPanel)()
            End Get
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is DockPanel Then
                e.Control.Visible = False : CType(e.Control, Panel).Dock = DockStyle.Fill
                e.Control.BringToFront() : Arrange()
            End If
        End Sub
        Private ReadOnly Property Vertical As Boolean
            Get
                Return Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            End Get
        End Property
        Protected Overrides Sub OnDockChanged(e As EventArgs)
            MyBase.OnDockChanged(e)
            If Vertical Then c_tabs.Dock = Dock : c_tabs.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        End Sub
        Friend Sub Show(p As DockPanel)
            c_shown = p
            For Each x In Panels : x.Visible = x Is p : Next
            If Vertical Then Width = c_tabs.PreferredSize.Width + If(p Is Nothing, 0, If(p.OriginalSize.Width > 0, p.OriginalSize.Width, 300)) : Return
            Dim h = If(p Is Nothing, 0, If(p.OriginalSize.Height > 0, p.OriginalSize.Height, 200))
            Height = c_tabs.PreferredSize.Height + h
        End Sub
        Friend Sub Arrange()
            c_tabs.Items.Clear()
            For Each p In Panels.Where(Function(x) x.Visibility <> DockVisibility.Hidden).Reverse()
                Dim b As New ToolStripButton(p.Text) With {.Checked = p Is c_shown, .Image = p.Image}
                ' Only a click opens or closes a panel here. In the library, an auto-hidden panel
                ' also slides out when the mouse rests on its tab and slides back when it loses
                ' focus.
                AddHandler b.Click, Sub()
                                        If c_shown Is p Then
                                            Show(Nothing)
                                        Else
                                            Show(p) : p.RaiseExpanded()
                                        End If
                                        Arrange()
                                    End Sub
                c_tabs.Items.Add(b)
            Next
            If c_shown Is Nothing Then If Vertical Then Width = c_tabs.PreferredSize.Width Else Height = c_tabs.PreferredSize.Height
        End Sub
    End Class

    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public Property Form As ContainerControl
        Public Property MenuManager As BarManager
        Public Property DockMode As Helpers.DockMode
        Public ReadOnly Property TopZIndexControls As New DxList(Of String)
        Public ReadOnly Property AutoHideContainers As New DxList(Of AutoHideContainer)
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each a In AutoHideContainers : a.Arrange() : Next
        End Sub
        ''' <summary>A new panel at that side of Form, in that side's auto-hide strip (made on first use, inside the ribbon and bars).</summary>
        Public Function AddPanel(style As DockingStyle) As DockPanel
            Dim side = CType(style, DockStyle)
            Dim h = AutoHideContainers.FirstOrDefault(Function(a) a.Dock = side)
            If h Is Nothing Then
                h = New AutoHideContainer With {.Dock = side}
                AutoHideContainers.Add(h) : Form.Controls.Add(h) : h.BringToFront()
            End If
            ' Every new panel goes into the auto-hide strip for its side and stays hidden until
            ' its tab is clicked or Visibility is set, even though Visibility already reads
            ' Visible. The library's AddPanel docks a panel that shows at that side. A Float
            ' style, cast to DockStyle.None above, gives a floating window in the library but only
            ' a strip with no docked side here.
            Dim p As New DockPanel With {.Dock = style}
            h.Controls.Add(p)
            Return p
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraBars.Navigation
    Public Class NavigationPageBase
        Inherits Panel
        Private c_caption As String = ""
        Friend Pane As TabPane
        Public Property Caption As String
            Get
                Return c_caption
            End Get
            Set(value As String)
                c_caption = value : Pane?.Arrange()
            End Set
        End Property
    End Class
    Public Class TabNavigationPage
        Inherits NavigationPageBase
    End Class

    Public Class SelectedPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldPage As NavigationPageBase
        Public ReadOnly Property Page As NavigationPageBase
        Public Sub New(oldPage As NavigationPageBase, page As NavigationPageBase)
            Me.OldPage = oldPage : Me.Page = page
        End Sub
    End Class
    Public Delegate Sub SelectedPageChangedEventHandler(sender As Object, e As SelectedPageChangedEventArgs)

    ''' <summary>Page captions as tab buttons over the selected page.</summary>
    Public Class TabPane
        Inherits Control
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private ReadOnly c_tabs As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private c_selected As NavigationPageBase
        Public ReadOnly Property Pages As New DxList(Of NavigationPageBase)
        Public Property RegularSize As Size
        Public Event SelectedPageChanged As SelectedPageChangedEventHandler
        Public Sub New()
            Controls.Add(c_tabs)
            AddHandler Pages.Changed, Sub()
                                          For Each p In Pages : p.Pane = Me : Next
                                          Arrange()
                                      End Sub
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is NavigationPageBase Then e.Control.Dock = DockStyle.Fill : e.Control.BringToFront() : Arrange()
        End Sub
        Public Property SelectedPage As NavigationPageBase
            Get
                Return If(c_selected, Pages.FirstOrDefault())
            End Get
            Set(value As NavigationPageBase)
                Dim old = SelectedPage
                c_selected = value : Arrange()
                If old IsNot value Then RaiseEvent SelectedPageChanged(Me, New SelectedPageChangedEventArgs(old, value))
            End Set
        End Property
        Friend Sub Arrange()
            c_tabs.Items.Clear()
            Dim sel = SelectedPage
            For Each p In Pages
                Dim b As New ToolStripButton(p.Caption) With {.Checked = p Is sel}
                AddHandler b.Click, Sub() SelectedPage = p
                c_tabs.Items.Add(b)
                p.Visible = p Is sel
            Next
        End Sub
    End Class

    Public Enum TileBarItemSize
        [Default]
        Medium
        Wide
        Large
    End Enum
    Public Class TileBarDropDownOptions
        Public Property BeakColor As Color
    End Class

    Public Class TileBarItem
        Inherits XtraEditors.TileItem
        Public Property ItemSize As TileBarItemSize
        Public ReadOnly Property DropDownOptions As New TileBarDropDownOptions
    End Class
    Public Class TileBarGroup
        Inherits Component
        Friend Bar As TileBar
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Items As New DxList(Of TileBarItem)
        Public Sub New()
            AddHandler Items.Changed, Sub()
                                          For Each i In Items : i.Bar = Bar : Next
                                          Bar?.Arrange()
                                      End Sub
        End Sub
    End Class

    ''' <summary>A row of tile buttons from its groups' visible items; a click raises the item's ItemClick.</summary>
    Public Class TileBar
        Inherits FlowLayoutPanel
        Public ReadOnly Property Groups As New DxList(Of TileBarGroup)
        Public ReadOnly Property DropDownOptions As New TileBarDropDownOptions
        Public Property ItemSize As Integer = 45
        Public Property MaxId As Integer
        Public Property ScrollMode As XtraEditors.TileControlScrollMode
        Public Sub New()
            WrapContents = False
            AddHandler Groups.Changed, Sub()
                                           For Each g In Groups
                                               g.Bar = Me
                                               For Each i In g.Items : i.Bar = Me : Next
                                           Next
                                           Arrange()
                                       End Sub
        End Sub
        Friend Sub Arrange()
            SuspendLayout()
            Dim old = Controls.Cast(Of Control)().ToList()
            Controls.Clear()
            For Each c In old : c.Dispose() : Next
            For Each item In Groups.SelectMany(Function(g) g.Items).Where(Function(i) i.Visible)
                ' Each tile is a flat button showing its elements' texts, one per line. Element
                ' images (SvgImage, ImageUri), ImageToTextAlignment, StretchVertical, ScrollMode
                ' and the drop-down options are never drawn, unlike in the library's TileBar.
                Dim b As New Button With {.Text = String.Join(vbCrLf, item.Elements.Select(Function(e) e.Text)), .Height = ItemSize,
                    .Width = If(item.ItemSize = TileBarItemSize.Wide, ItemSize * 3, ItemSize * 2), .FlatStyle = FlatStyle.Flat, .Margin = New Padding(3)}
                ' A SuperTip shows as a plain tooltip with its items' texts joined by line breaks,
                ' without the library's separate title formatting.
                If item.SuperTip IsNot Nothing Then Tips.SetToolTip(b, item.SuperTip.ToString())
                AddHandler b.Click, Sub() item.PerformClick()
                Controls.Add(b)
            Next
            ResumeLayout()
        End Sub
        Private Shared ReadOnly Tips As New ToolTip
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e) : Arrange()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum TileControlScrollMode
        [Default]
        None
        ScrollButtons
        ScrollBar
    End Enum
    Public Enum TileControlImageToTextAlignment
        [Default]
        None
        Left
        Top
        Right
        Bottom
    End Enum

    Public Class TileItemImageUri
        Public Property Uri As String
    End Class
    Public Class TileItemImageOptions
        Public Property ImageToTextAlignment As TileControlImageToTextAlignment
        Public ReadOnly Property ImageUri As New TileItemImageUri
        Public Property SvgImage As Utils.Svg.SvgImage
    End Class
    Public Class TileItemElement
        Public Property Text As String = ""
        Public Property StretchVertical As Boolean
        Public ReadOnly Property ImageOptions As New TileItemImageOptions
    End Class

    Public Class TileItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As TileItem
        Public Sub New(item As TileItem)
            Me.Item = item
        End Sub
    End Class
    Public Delegate Sub TileItemClickEventHandler(sender As Object, e As TileItemEventArgs)

    Public Class TileItem
        Inherits Component
        Private c_visible As Boolean = True
        Friend Bar As XtraBars.Navigation.TileBar
        Public Property Id As Integer
        Public Property Name As String
        Public Property SuperTip As SuperToolTip
        Public ReadOnly Property Elements As New DxList(Of TileItemElement)
        Public Event ItemClick As TileItemClickEventHandler
        Public Property Visible As Boolean
            Get
                Return c_visible
            End Get
            Set(value As Boolean)
                If c_visible = value Then Return
                c_visible = value : Bar?.Arrange()
            End Set
        End Property
        Friend Sub PerformClick()
            RaiseEvent ItemClick(Me, New TileItemEventArgs(Me))
        End Sub
    End Class
End Namespace
