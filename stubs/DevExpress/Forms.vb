' Stand-in for DevExpress WinForms (written from the callers): forms, labels, buttons, split
' containers, tab controls, the tabbed MDI manager and the progress panel.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraEditors
    Public Class FormIconOptions
        Private ReadOnly c_form As Form
        Friend Sub New(f As Form)
            c_form = f
        End Sub
        Public Property ShowIcon As Boolean
            Get
                Return c_form.ShowIcon
            End Get
            Set(value As Boolean)
                c_form.ShowIcon = value
            End Set
        End Property
        Public Property Icon As Icon
            Get
                Return c_form.Icon
            End Get
            Set(value As Icon)
                If value IsNot Nothing Then c_form.Icon = value
            End Set
        End Property
    End Class

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property IconOptions As FormIconOptions
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            Appearance = New AppearanceObject(Me) : IconOptions = New FormIconOptions(Me)
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
    End Class

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>A label that wraps, trims and aligns by its Appearance; simple HTML tags are shown as plain text.</summary>
    Public Class LabelControl
        Inherits Label
        Private Shared ReadOnly s_tips As New ToolTip
        Private c_mode As LabelAutoSizeMode, c_tip As String
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property AllowHtmlString As Boolean
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AddHandler Appearance.Changed, Sub() Invalidate()
            AutoSize = True
        End Sub
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return c_mode
            End Get
            Set(value As LabelAutoSizeMode)
                c_mode = value
                If AutoSize AndAlso value <> LabelAutoSizeMode.Default AndAlso value <> LabelAutoSizeMode.Horizontal Then Size = PreferredSize
                AutoSize = value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal
                FitHeight()
            End Set
        End Property
        Public Property ToolTip As String
            Get
                Return c_tip
            End Get
            Set(value As String)
                c_tip = value : s_tips.SetToolTip(Me, value)
            End Set
        End Property
        Protected ReadOnly Property ShownText As String
            Get
                Return If(AllowHtmlString OrElse TypeOf Me Is HyperlinkLabelControl, System.Text.RegularExpressions.Regex.Replace(Text, "<[^>]*>", ""), Text)
            End Get
        End Property
        Private Sub FitHeight()
            If c_mode = LabelAutoSizeMode.Vertical AndAlso Width > 0 Then
                Height = TextRenderer.MeasureText(ShownText, Font, New Size(Width - Padding.Horizontal, 0), TextFormatFlags.WordBreak).Height + Padding.Vertical
            End If
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : FitHeight()
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : FitHeight()
        End Sub
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Return TextRenderer.MeasureText(ShownText, Font) + Padding.Size
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r = New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            Dim f = Appearance.TextOptions.Flags()
            If AutoEllipsis Then f = f Or TextFormatFlags.EndEllipsis
            TextRenderer.DrawText(e.Graphics, ShownText, Font, r, If(Enabled, ForeColor, SystemColors.GrayText), f)
        End Sub
    End Class

    ''' <summary>A label drawn as a link (blue, underlined, hand cursor); callers handle Click.</summary>
    Public Class HyperlinkLabelControl
        Inherits LabelControl
        Public Sub New()
            ForeColor = Color.Blue : Cursor = Cursors.Hand
        End Sub
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            If Not Font.Underline Then Font = New Font(Font, Font.Style Or FontStyle.Underline) Else MyBase.OnFontChanged(e)
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl() : OnFontChanged(EventArgs.Empty)
        End Sub
        ' An empty link keeps its clickable size.
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Return If(ShownText = "", Size, MyBase.GetPreferredSize(proposedSize))
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub
    End Class

    Public Enum SplitFixedPanel
        None
        Panel1
        Panel2
    End Enum
    Public Enum SplitCollapsePanel
        None
        Panel1
        Panel2
    End Enum
    Public Enum SplitPanelVisibility
        Both
        Panel1
        Panel2
    End Enum

    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>Two panels side by side (Horizontal) or one above the other, with a splitter the user drags.</summary>
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize
        ' The panels' children are anchored to the panels' sizes at EndInit, once the designer has sized the splitter.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout() : Panel1.SuspendLayout() : Panel2.SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnLayout(Nothing) : Panel1.ResumeLayout(False) : Panel2.ResumeLayout(False) : ResumeLayout()
        End Sub
        Private Const Bar As Integer = 6
        Private c_pos As Integer = 100, c_horz As Boolean = True, c_fixed As SplitFixedPanel = SplitFixedPanel.Panel1
        Private c_collapse As SplitCollapsePanel, c_collapsed As Boolean, c_vis As SplitPanelVisibility, c_drag As Boolean
        Public ReadOnly Property Panel1 As New SplitGroupPanel
        Public ReadOnly Property Panel2 As New SplitGroupPanel
        Public Sub New()
            Controls.Add(Panel1) : Controls.Add(Panel2)
        End Sub
        Private Sub Apply(Of T)(ByRef field As T, value As T)
            field = value : PerformLayout() : Invalidate()
        End Sub
        Public Property SplitterPosition As Integer
            Get
                Return c_pos
            End Get
            Set(value As Integer)
                Apply(c_pos, Math.Max(0, value))
            End Set
        End Property
        Public Property Horizontal As Boolean
            Get
                Return c_horz
            End Get
            Set(value As Boolean)
                Apply(c_horz, value)
            End Set
        End Property
        Public Property FixedPanel As SplitFixedPanel
            Get
                Return c_fixed
            End Get
            Set(value As SplitFixedPanel)
                Apply(c_fixed, value)
            End Set
        End Property
        Public Property CollapsePanel As SplitCollapsePanel
            Get
                Return c_collapse
            End Get
            Set(value As SplitCollapsePanel)
                Apply(c_collapse, value)
            End Set
        End Property
        Public Property Collapsed As Boolean
            Get
                Return c_collapsed
            End Get
            Set(value As Boolean)
                Apply(c_collapsed, value)
            End Set
        End Property
        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return c_vis
            End Get
            Set(value As SplitPanelVisibility)
                Apply(c_vis, value)
            End Set
        End Property
        Private ReadOnly Property Length As Integer
            Get
                Return If(c_horz, Width, Height)
            End Get
        End Property
        ''' <summary>Size of the first panel along the split.</summary>
        Private Function FirstSize() As Integer
            Dim p = If(c_fixed = SplitFixedPanel.Panel2, Length - Bar - c_pos, c_pos)
            Return Math.Max(0, Math.Min(p, Length - Bar))
        End Function
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            Dim show1 = c_vis <> SplitPanelVisibility.Panel2 AndAlso Not (c_collapsed AndAlso c_collapse = SplitCollapsePanel.Panel1)
            Dim show2 = c_vis <> SplitPanelVisibility.Panel1 AndAlso Not (c_collapsed AndAlso c_collapse = SplitCollapsePanel.Panel2)
            Panel1.Visible = show1 : Panel2.Visible = show2
            ' A collapsed panel leaves its splitter bar, which a click opens again.
            Dim cb = If(c_collapsed AndAlso c_collapse <> SplitCollapsePanel.None, Bar, 0), c1 = If(c_collapse = SplitCollapsePanel.Panel1, cb, 0)
            Dim full = If(c_horz, New Rectangle(c1, 0, Width - cb, Height), New Rectangle(0, c1, Width, Height - cb))
            If show1 AndAlso Not show2 Then Panel1.Bounds = full : Return
            If show2 AndAlso Not show1 Then Panel2.Bounds = full : Return
            Dim a = FirstSize()
            If c_horz Then
                Panel1.Bounds = New Rectangle(0, 0, a, Height) : Panel2.Bounds = New Rectangle(a + Bar, 0, Width - a - Bar, Height)
            Else
                Panel1.Bounds = New Rectangle(0, 0, Width, a) : Panel2.Bounds = New Rectangle(0, a + Bar, Width, Height - a - Bar)
            End If
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : PerformLayout()
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Cursor = If(Panel1.Visible AndAlso Panel2.Visible, If(c_horz, Cursors.VSplit, Cursors.HSplit), Cursors.Default)
            If c_drag Then
                Dim p = If(c_horz, e.X, e.Y)
                SplitterPosition = If(c_fixed = SplitFixedPanel.Panel2, Length - Bar - p, p)
            End If
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e) : c_drag = Panel1.Visible AndAlso Panel2.Visible AndAlso e.Button = MouseButtons.Left
            If c_collapsed Then Collapsed = False
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e) : c_drag = False
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum
End Namespace

Namespace DevExpress.XtraTab
    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(prev As XtraTabPage, page As XtraTabPage)
            PrevPage = prev : Me.Page = page
        End Sub
    End Class
    Public Class TabPageChangingEventArgs
        Inherits TabPageChangedEventArgs
        Public Property Cancel As Boolean
        Public Sub New(prev As XtraTabPage, page As XtraTabPage)
            MyBase.New(prev, page)
        End Sub
    End Class
    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)
    Public Delegate Sub TabPageChangingEventHandler(sender As Object, e As TabPageChangingEventArgs)

    Public Class XtraTabPage
        Inherits TabPage
        Private c_visible As Boolean = True, c_image As Image
        Public Property PageVisible As Boolean
            Get
                Return c_visible
            End Get
            Set(value As Boolean)
                If c_visible = value Then Return
                c_visible = value
                TryCast(If(Parent, c_owner), XtraTabControl)?.SyncPage(Me)
            End Set
        End Property
        Friend c_owner As XtraTabControl
        Public Property Image As Image
            Get
                Return c_image
            End Get
            Set(value As Image)
                c_image = value : c_owner?.SyncImage(Me)
            End Set
        End Property
    End Class

    ''' <summary>A TabControl whose pages can be hidden (PageVisible) and carry an image.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        ''' <summary>
        ''' Both calls do nothing in this stub, whereas DevExpress defers the control's layout
        ''' between BeginInit and EndInit while the designer code sets it up.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private ReadOnly c_pages As New List(Of XtraTabPage)
        Private c_prev As XtraTabPage, c_syncing As Boolean
        Public Event SelectedPageChanged As TabPageChangedEventHandler
        Public Event SelectedPageChanging As TabPageChangingEventHandler
        Public Shadows Property Padding As Padding
            Get
                Return CType(Me, Control).Padding
            End Get
            Set(value As Padding)
                CType(Me, Control).Padding = value
            End Set
        End Property
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p = TryCast(e.Control, XtraTabPage)
            If p Is Nothing OrElse c_syncing Then Return
            If Not c_pages.Contains(p) Then c_pages.Add(p)
            p.c_owner = Me : SyncImage(p)
            If c_prev Is Nothing Then c_prev = p
            If Not p.PageVisible Then SyncPage(p)
        End Sub
        Friend Sub SyncPage(p As XtraTabPage)
            c_syncing = True
            Try
                If Not p.PageVisible Then
                    TabPages.Remove(p)
                ElseIf Not TabPages.Contains(p) Then
                    TabPages.Insert(c_pages.TakeWhile(Function(x) x IsNot p).Count(Function(x) x.PageVisible), p)
                End If
            Finally
                c_syncing = False
            End Try
        End Sub
        Friend Sub SyncImage(p As XtraTabPage)
            If p.Image Is Nothing Then
                If ImageList IsNot Nothing Then p.ImageIndex = -1
                Return
            End If
            If ImageList Is Nothing Then ImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}
            Dim key = "img" & p.Image.GetHashCode()
            If Not ImageList.Images.ContainsKey(key) Then ImageList.Images.Add(key, p.Image)
            p.ImageIndex = ImageList.Images.IndexOfKey(key)
        End Sub
        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If c_syncing Then Return
            Dim a As New TabPageChangingEventArgs(c_prev, TryCast(e.TabPage, XtraTabPage))
            RaiseEvent SelectedPageChanging(Me, a)
            e.Cancel = a.Cancel
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim prev = c_prev
            c_prev = SelectedTabPage
            If prev IsNot c_prev Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, c_prev))
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTabbedMdi
    Public Enum FloatPageDragMode
        [Default]
        Preview
        FullWindow
    End Enum

    ''' <summary>Shows the MDI children of its parent maximized, with a tab strip to switch between them.</summary>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize
        ''' <summary>
        ''' Both calls do nothing in this stub, whereas DevExpress defers the manager's work until
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private c_parent As Form, c_strip As ToolStrip
        ''' <summary>
        ''' Controller, FloatOnDrag and FloatPageDragMode are only stored and never read here. In
        ''' DevExpress, FloatOnDrag lets the user drag a tab out into a floating window, and
        ''' FloatPageDragMode sets how that drag is shown. In this stub a tab cannot float.
        ''' </summary>
        Public Property Controller As XtraBars.BarAndDockingController
        Public Property FloatOnDrag As DefaultBoolean
        Public Property FloatPageDragMode As FloatPageDragMode
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property MdiParent As Form
            Get
                Return c_parent
            End Get
            Set(value As Form)
                If c_parent IsNot Nothing Then RemoveHandler c_parent.MdiChildActivate, AddressOf Sync
                c_parent = value
                If value Is Nothing Then Return
                ' In this stub the tabs are plain buttons on a ToolStrip, each labelled with a
                ' child's Text as it was at the last Sync. A later change to a child's Text
                ' therefore shows only after the next activation or close. DevExpress instead
                ' draws real tab headers that follow the form's caption.
                If c_strip Is Nothing Then c_strip = New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Visible = False}
                value.Controls.Add(c_strip)
                AddHandler value.MdiChildActivate, AddressOf Sync
            End Set
        End Property
        Private Sub Sync(sender As Object, e As EventArgs)
            c_strip.Items.Clear()
            For Each f In c_parent.MdiChildren.Where(Function(c) Not c.IsDisposed)
                ' A child closing while another is active raises no MdiChildActivate: its own FormClosed redraws the strip once it is gone.
                RemoveHandler f.FormClosed, AddressOf ChildClosed : AddHandler f.FormClosed, AddressOf ChildClosed
                Dim b As New ToolStripButton(f.Text) With {.Checked = f Is c_parent.ActiveMdiChild}
                AddHandler b.Click, Sub() f.Activate()
                c_strip.Items.Add(b)
                If f Is c_parent.ActiveMdiChild AndAlso f.WindowState <> FormWindowState.Maximized Then f.WindowState = FormWindowState.Maximized
                ' Mono leaves a child shown after a maximized one closed at its own size (narrower or wider), though it reports it maximized: maximized anew once shown.
                If f Is c_parent.ActiveMdiChild AndAlso f.ClientSize <> f.Parent.ClientSize Then
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        f.WindowState = FormWindowState.Normal
                                                        f.WindowState = FormWindowState.Maximized
                                                    End Sub))
                End If
            Next
            c_strip.Visible = c_strip.Items.Count > 0
        End Sub
        Private Sub ChildClosed(sender As Object, e As FormClosedEventArgs)
            c_parent.BeginInvoke(New EventHandler(AddressOf Sync), sender, e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraWaitForm
    ''' <summary>A running marquee bar with a caption and a description.</summary>
    Public Class ProgressPanel
        Inherits Control
        Private ReadOnly c_bar As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Size = New Size(40, 10)}
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property AppearanceDescription As New AppearanceObject
        ''' <summary>
        ''' AutoWidth, AutoHeight, BarAnimationElementThickness and RingAnimationDiameter are stored
        ''' but never read in this stub. In DevExpress they size the panel to its content and shape
        ''' its animation. Here the panel keeps whatever size its owner gives it, and the animation
        ''' is always the fixed 40 by 10 Windows marquee bar.
        ''' </summary>
        Public Property AutoWidth As Boolean
        Public Property AutoHeight As Boolean
        Public Property BarAnimationElementThickness As Integer
        Public Property RingAnimationDiameter As Integer
        Private c_caption As String = "", c_descr As String = "", c_showDescr As Boolean = True
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
            ' It only shows progress, as a progress bar: the focus passes it by.
            SetStyle(ControlStyles.Selectable, False)
            Controls.Add(c_bar)
        End Sub
        Public Property Caption As String
            Get
                Return c_caption
            End Get
            Set(value As String)
                c_caption = value : Invalidate()
            End Set
        End Property
        Public Property Description As String
            Get
                Return c_descr
            End Get
            Set(value As String)
                c_descr = value : Invalidate()
            End Set
        End Property
        Public Property ShowDescription As Boolean
            Get
                Return c_showDescr
            End Get
            Set(value As Boolean)
                c_showDescr = value : Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            c_bar.Location = New Point(4, Math.Max(0, (Height - c_bar.Height) \ 2))
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x = c_bar.Right + 6, capH = TextRenderer.MeasureText(c_caption, AppearanceCaption.Font).Height
            Dim y = If(c_showDescr, (Height - capH * 2) \ 2, (Height - capH) \ 2)
            TextRenderer.DrawText(e.Graphics, c_caption, AppearanceCaption.Font, New Point(x, y), ForeColor)
            If c_showDescr Then TextRenderer.DrawText(e.Graphics, c_descr, AppearanceDescription.Font, New Point(x, y + capH), ForeColor)
        End Sub
    End Class
End Namespace
