' Stand-in for Janus.Windows.UI.Dock (UIPanelManager, UIPanel, UIPanelInnerContainer) and
' Janus.Windows.UI enums: docking panels with a caption, placed by the manager's panel info.
Imports System.ComponentModel

Namespace Janus.Windows.UI
    Public Enum OfficeColorScheme
        Black
        Gray
        Managed
    End Enum

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum
End Namespace

Namespace Janus.Windows.UI.Dock
    Public Enum PanelVisualStyle
        Office2003
        Office2007
        Office2010
    End Enum

    ''' <summary>
    ''' Only Left is defined, where Janus also docks panels to the other sides.
    ''' </summary>
    Public Enum PanelDockStyle
        Left
    End Enum

    Public Class UIPanelManager
        Inherits Component
        Implements ISupportInitialize

        Public Property ContainerControl As ContainerControl
        ''' <summary>
        ''' Color scheme and visual style are stored but never used in painting: the caption always
        ''' draws in system caption colours.
        ''' </summary>
        Public Property OfficeColorScheme As Janus.Windows.UI.OfficeColorScheme
        Public Property VisualStyle As PanelVisualStyle
        Public ReadOnly Property Panels As New List(Of UIPanel)

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub BeginPanelInfo()
        End Sub

        Public Sub EndPanelInfo()
        End Sub

        ''' <summary>Docks the panel with this id at the given side and size, shown or hidden.</summary>
        Public Sub AddDockPanelInfo(id As Guid, dockStyle As PanelDockStyle, size As Size, visible As Boolean)
            Dim p = Panels.Find(Function(x) x.Id = id)
            If p Is Nothing Then Return
            p.Dock = CType([Enum].Parse(GetType(DockStyle), dockStyle.ToString()), DockStyle)
            p.Size = size
            p.Visible = visible
        End Sub

        ''' <summary>Where the panel floats when undocked; panels here stay docked.</summary>
        Public Sub AddFloatingPanelInfo(id As Guid, location As Point, size As Size, visible As Boolean)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIPanelInnerContainer
        Inherits Panel
    End Class

    ''' <summary>A panel with a caption bar (its Text) and a close button that hides it.</summary>
    Public Class UIPanel
        Inherits Panel
        Implements ISupportInitialize

        Private Const CaptionHeight As Integer = 22
        Private _inner As UIPanelInnerContainer

        Public Property Id As Guid
        Public Property CloseButtonVisible As Janus.Windows.UI.InheritableBoolean

        Public Sub New()
            Padding = New Padding(0, CaptionHeight, 0, 0)
            DoubleBuffered = True
        End Sub

        Public Property InnerContainer As UIPanelInnerContainer
            Get
                Return _inner
            End Get
            Set(value As UIPanelInnerContainer)
                If _inner IsNot Nothing Then Controls.Remove(_inner)
                _inner = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                End If
            End Set
        End Property

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property CloseBox As Rectangle
            Get
                Return New Rectangle(Width - CaptionHeight, 0, CaptionHeight, CaptionHeight)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim cap As New Rectangle(0, 0, Width, CaptionHeight)
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, cap)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, Width - CaptionHeight - 4, CaptionHeight),
                                  SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            ' Default counts as shown here, while in Janus a Default inheritable value takes its
            ' setting from the panel manager.
            If CloseButtonVisible <> Janus.Windows.UI.InheritableBoolean.False Then
                TextRenderer.DrawText(e.Graphics, "×", Font, CloseBox, SystemColors.ActiveCaptionText,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If CloseButtonVisible <> Janus.Windows.UI.InheritableBoolean.False AndAlso CloseBox.Contains(e.Location) Then Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
