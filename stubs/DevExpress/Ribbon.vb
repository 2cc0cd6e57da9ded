' Stand-in for DevExpress WinForms (written from the callers): the ribbon. Page captions are a
' strip of tab buttons (with the quick-access and page-header links); the selected page shows its
' groups, each a ToolStrip of its links over its caption. Clicking a link raises its ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon
    <Flags>
    Public Enum RibbonItemStyles
        [Default] = 0
        Large = 1
        SmallWithText = 2
        SmallWithoutText = 4
        All = 7
    End Enum

    Public Class RibbonPageGroupEventArgs
        Inherits EventArgs
        Public ReadOnly Property PageGroup As RibbonPageGroup
        Public Sub New(group As RibbonPageGroup)
            PageGroup = group
        End Sub
    End Class
    Public Delegate Sub RibbonPageGroupEventHandler(sender As Object, e As RibbonPageGroupEventArgs)

    ''' <summary>Base of pages and groups: tells the ribbon to show it again when a shown property changes.</summary>
    Public Class RibbonElement
        Inherits Component
        Private c_text As String = "", c_visible As Boolean = True
        Friend Ribbon As RibbonControl
        Public Property Name As String
        Public Property Tag As Object
        Protected Sub Changed()
            Ribbon?.Rebuild()
        End Sub
        Protected Sub SetValue(Of T)(ByRef field As T, value As T)
            field = value : Changed()
        End Sub
        Public Property Text As String
            Get
                Return c_text
            End Get
            Set(value As String)
                SetValue(c_text, value)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return c_visible
            End Get
            Set(value As Boolean)
                SetValue(c_visible, value)
            End Set
        End Property
    End Class

    Public Class RibbonPageGroup
        Inherits RibbonElement
        Private c_enabled As Boolean = True, c_capButton As Boolean = True
        Public Property CaptionButtonVisible As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Event CaptionButtonClick As RibbonPageGroupEventHandler
        Public Sub New()
            AddHandler ItemLinks.Changed, Sub() Changed()
        End Sub
        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub
        Public Property Enabled As Boolean
            Get
                Return c_enabled
            End Get
            Set(value As Boolean)
                SetValue(c_enabled, value)
            End Set
        End Property
        Public Property ShowCaptionButton As Boolean
            Get
                Return c_capButton
            End Get
            Set(value As Boolean)
                SetValue(c_capButton, value)
            End Set
        End Property
        Friend Sub ClickCaptionButton()
            RaiseEvent CaptionButtonClick(Me, New RibbonPageGroupEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonPage
        Inherits RibbonElement
        Public ReadOnly Property Groups As New DxList(Of RibbonPageGroup)
        Public Sub New()
            AddHandler Groups.Changed, Sub()
                                           For Each g In Groups : g.Ribbon = Ribbon : Next
                                           Changed()
                                       End Sub
        End Sub
        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub
        Friend Sub Attach(r As RibbonControl)
            Ribbon = r
            For Each g In Groups : g.Ribbon = r : Next
        End Sub
    End Class

    Public Class RibbonQuickAccessToolbar
        ''' <summary>
        ''' Stored only: this stub draws no customize item on the quick-access strip, whereas
        ''' DevExpress shows the customize drop-down when this is True.
        ''' </summary>
        Public Property ShowCustomizeItem As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly c_top As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly c_body As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True, .Padding = New Padding(2)}
        Private c_selected As RibbonPage, c_minimized As Boolean, c_init As Boolean, c_pending As Boolean
        Public ReadOnly Property Pages As New DxList(Of RibbonPage)
        Public ReadOnly Property Items As New DxList(Of BarItem)
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public ReadOnly Property PageHeaderItemLinks As New BarItemLinkCollection
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public ReadOnly Property SearchEditItem As New BarButtonItem With {.Visibility = BarItemVisibility.Never}
        Public ReadOnly Property Manager As New BarManager
        Public Property MaxItemId As Integer
        Public Property StatusBar As RibbonStatusBar
        ''' <summary>
        ''' ShowApplicationButton, ShowToolbarCustomizeItem and AutoSaveLayoutToXmlPath are stored
        ''' but never read. This stub draws no application button and writes nothing to the XML
        ''' path, whereas DevExpress can show the application button and saves the ribbon layout to
        ''' that path by itself.
        ''' </summary>
        Public Property ShowApplicationButton As DefaultBoolean
        Public Property ShowToolbarCustomizeItem As Boolean
        Public Property AutoSaveLayoutToXmlPath As String
        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(c_body) : Controls.Add(c_top)
            AddHandler Pages.Changed, Sub()
                                          For Each p In Pages : p.Attach(Me) : Next
                                          If c_selected IsNot Nothing AndAlso Not Pages.Contains(c_selected) Then c_selected = Nothing
                                          Rebuild()
                                      End Sub
            AddHandler Toolbar.ItemLinks.Changed, Sub() Rebuild()
            AddHandler PageHeaderItemLinks.Changed, Sub() Rebuild()
            AddHandler Items.Changed, Sub()
                                          For Each i In Items : i.Manager = Manager : Next
                                      End Sub
            Rebuild()
        End Sub
        Public ReadOnly Property QuickToolbarItemLinks As BarItemLinkCollection
            Get
                Return Toolbar.ItemLinks
            End Get
        End Property
        Public Property SelectedPage As RibbonPage
            Get
                Return If(c_selected, Pages.FirstOrDefault(Function(p) p.Visible))
            End Get
            Set(value As RibbonPage)
                If value Is c_selected Then Return
                c_selected = value : Rebuild()
            End Set
        End Property
        Public Property Minimized As Boolean
            Get
                Return c_minimized
            End Get
            Set(value As Boolean)
                c_minimized = value : Rebuild()
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            c_init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            c_init = False : Rebuild()
        End Sub

        ''' <summary>Shows the page captions, the header links and the selected page's groups again.</summary>
        Friend Sub Rebuild()
            If c_init OrElse c_pending Then Return
            c_pending = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf DoRebuild))
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e) : DoRebuild()
        End Sub
        Private Sub DoRebuild()
            If Not c_pending OrElse IsDisposed Then Return
            c_pending = False
            SuspendLayout()
            BarRender.Fill(c_top.Items, Toolbar.ItemLinks, False, False)
            If c_top.Items.Count > 0 Then c_top.Items.Add(New ToolStripSeparator)
            Dim sel = SelectedPage
            For Each p In Pages.Where(Function(x) x.Visible)
                Dim tab As New ToolStripButton(p.Text) With {.Checked = p Is sel AndAlso Not c_minimized, .Font = New Font(c_top.Font, If(p Is sel, FontStyle.Bold, FontStyle.Regular))}
                AddHandler tab.Click, Sub() SelectedPage = p
                AddHandler tab.DoubleClick, Sub() Minimized = Not Minimized
                tab.DoubleClickEnabled = True
                c_top.Items.Add(tab)
            Next
            For Each l In PageHeaderItemLinks.Reverse()
                Dim v = l.Item.CreateView(l, False, False)
                v.Alignment = ToolStripItemAlignment.Right
                c_top.Items.Add(v)
            Next
            Dim old = c_body.Controls.Cast(Of Control)().ToList()
            c_body.Controls.Clear()
            For Each c In old : c.Dispose() : Next
            If sel IsNot Nothing AndAlso Not c_minimized Then
                For Each g In sel.Groups.Where(Function(x) x.Visible)
                    c_body.Controls.Add(GroupBox(g))
                Next
            End If
            c_body.Visible = Not c_minimized
            Height = c_top.PreferredSize.Height + If(c_minimized, 0, 96 + SystemInformation.HorizontalScrollBarHeight)
            ResumeLayout()
        End Sub

        Private Function GroupBox(g As RibbonPageGroup) As Control
            Dim box As New Panel With {.Height = 88, .Enabled = g.Enabled, .Margin = New Padding(2), .BorderStyle = BorderStyle.FixedSingle}
            Dim strip As New ToolStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden, .CanOverflow = False, .AutoSize = False}
            BarRender.Fill(strip.Items, g.ItemLinks, False, True)
            ' Mono lays out items once overflowed (while the strip is still narrow) in the overflow drop-down
            ' and leaves them there on top of each other: a group's items never overflow; the box fits them.
            For Each i As ToolStripItem In strip.Items : i.Overflow = ToolStripItemOverflow.Never : Next
            Dim caption As New Panel With {.Dock = DockStyle.Bottom, .Height = 18}
            caption.Controls.Add(New Label With {.Text = g.Text, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = SystemColors.GrayText})
            If g.ShowCaptionButton AndAlso g.CaptionButtonVisible <> DefaultBoolean.False Then
                ' A label: Mono draws a flat 18-pixel button's text below its edge, so the button showed empty.
                Dim b As New Label With {.Text = "↘", .Dock = DockStyle.Right, .Width = 18, .TextAlign = ContentAlignment.MiddleCenter, .Cursor = Cursors.Hand}
                AddHandler b.Click, Sub() g.ClickCaptionButton()
                caption.Controls.Add(b)
            End If
            box.Controls.Add(strip) : box.Controls.Add(caption)
            box.Width = Math.Max(strip.PreferredSize.Width, TextRenderer.MeasureText(g.Text, Font).Width + 24) + 4
            Return box
        End Function
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip
        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub New()
            AddHandler ItemLinks.Changed, Sub() BarRender.Fill(Items, ItemLinks, False, False)
        End Sub
    End Class

    Public Class RibbonForm
        Inherits XtraEditors.XtraForm
        Private c_ribbon As RibbonControl, c_status As RibbonStatusBar
        Public Property Ribbon As RibbonControl
            Get
                Return c_ribbon
            End Get
            Set(value As RibbonControl)
                c_ribbon = value
                If value IsNot Nothing AndAlso value.Parent IsNot Me Then Controls.Add(value)
            End Set
        End Property
        Public Property StatusBar As RibbonStatusBar
            Get
                Return c_status
            End Get
            Set(value As RibbonStatusBar)
                c_status = value
                If value IsNot Nothing AndAlso value.Parent IsNot Me Then Controls.Add(value)
            End Set
        End Property
    End Class
End Namespace
