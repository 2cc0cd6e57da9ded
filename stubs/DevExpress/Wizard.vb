' Stand-in for DevExpress WinForms (written from the callers): the wizard. Pages show one at a time
' under a header with the page's text; Back / Next (Finish on the last page) / Cancel move between
' them, and a page's PageValidating can refuse the move with a message; Finish closes a modal form with OK
' unless its FinishClick cancels.
Imports System.ComponentModel

Namespace DevExpress.XtraWizard
    Public Enum WizardStyle
        Wizard97
        WizardAero
    End Enum
    Public Enum Direction
        Forward
        Backward
    End Enum

    Public Class WizardPageValidatingEventArgs
        Inherits EventArgs
        Public ReadOnly Property Direction As Direction
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
        Public Property ErrorIconType As MessageBoxIcon = MessageBoxIcon.Error
        Public Sub New(direction As Direction)
            Me.Direction = direction
        End Sub
    End Class
    Public Delegate Sub WizardPageValidatingEventHandler(sender As Object, e As WizardPageValidatingEventArgs)

    Public Class BaseWizardPage
        Inherits Panel
        Private c_next As Boolean = True, c_back As Boolean = True, c_finish As Boolean = True, c_cancel As Boolean = True, c_descr As String = ""
        Public Event PageValidating As WizardPageValidatingEventHandler
        Private Sub SetValue(Of T)(ByRef field As T, value As T)
            field = value : TryCast(Parent, WizardControl)?.UpdateButtons()
        End Sub
        Public Property AllowNext As Boolean
            Get
                Return c_next
            End Get
            Set(value As Boolean)
                SetValue(c_next, value)
            End Set
        End Property
        Public Property AllowBack As Boolean
            Get
                Return c_back
            End Get
            Set(value As Boolean)
                SetValue(c_back, value)
            End Set
        End Property
        Public Property AllowFinish As Boolean
            Get
                Return c_finish
            End Get
            Set(value As Boolean)
                SetValue(c_finish, value)
            End Set
        End Property
        Public Property AllowCancel As Boolean
            Get
                Return c_cancel
            End Get
            Set(value As Boolean)
                SetValue(c_cancel, value)
            End Set
        End Property
        Public Property DescriptionText As String
            Get
                Return c_descr
            End Get
            Set(value As String)
                SetValue(c_descr, value)
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : TryCast(Parent, WizardControl)?.UpdateButtons()
        End Sub
        Friend Function Validate(d As Direction) As Boolean
            Dim a As New WizardPageValidatingEventArgs(d)
            RaiseEvent PageValidating(Me, a)
            If Not a.Valid AndAlso a.ErrorText <> "" Then MessageBox.Show(FindForm(), a.ErrorText, FindForm()?.Text, MessageBoxButtons.OK, a.ErrorIconType)
            Return a.Valid
        End Function
    End Class
    Public Class WizardPage
        Inherits BaseWizardPage
    End Class
    Public Class WelcomeWizardPage
        Inherits BaseWizardPage
    End Class
    Public Class CompletionWizardPage
        Inherits BaseWizardPage
    End Class

    Public Class WizardControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly c_header As New Label With {.Dock = DockStyle.Top, .Height = 56, .Padding = New Padding(12, 8, 12, 4), .BackColor = SystemColors.Window}
        Private ReadOnly c_buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(6)}
        Private ReadOnly c_cancel As New Button With {.Text = "Cancel", .Width = 85}
        Private ReadOnly c_next As New Button With {.Text = "Next >", .Width = 85}
        Private ReadOnly c_back As New Button With {.Text = "< Back", .Width = 85}
        Private c_selected As BaseWizardPage
        Public ReadOnly Property Pages As New Utils.DxList(Of BaseWizardPage)
        ''' <summary>
        ''' Stored but never read here: pages and buttons lay out the same for either style, while
        ''' DevExpress draws Wizard97 and Aero wizards differently, with the Aero Back button in the
        ''' header rather than beside Next.
        ''' </summary>
        Public Property WizardStyle As WizardStyle
        Public Property FinishText As String = "&Finish"
        Public Property UseAcceptButton As Boolean = True
        Public Property UseCancelButton As Boolean = True
        Public Event FinishClick As CancelEventHandler
        Public Event CancelClick As CancelEventHandler
        Public Sub New()
            c_buttons.Controls.AddRange({c_cancel, c_next, c_back})
            Controls.Add(c_buttons) : Controls.Add(c_header)
            AddHandler c_next.Click, Sub() OnNext()
            AddHandler c_back.Click, Sub() OnBack()
            AddHandler c_cancel.Click, Sub() OnCancel()
            AddHandler Pages.Changed, Sub() UpdateButtons()
        End Sub
        Public Property PreviousButtonCausesValidation As Boolean
            Get
                Return c_back.CausesValidation
            End Get
            Set(value As Boolean)
                c_back.CausesValidation = value
            End Set
        End Property
        Public Property SelectedPage As BaseWizardPage
            Get
                Return If(c_selected, Pages.FirstOrDefault())
            End Get
            Set(value As BaseWizardPage)
                If value Is c_selected Then Return
                c_selected = value : UpdateButtons()
                ' As the wizard does, the page shown takes the focus at its first control in tab order, so that typing
                ' goes there: Mono leaves none in the form after a dialog over it closed, and a click then selects
                ' a box in a user control (the PIN box of PhoneCheck) without focusing it.
                FirstStop(value)?.Focus()
            End Set
        End Property
        Private Shared Function FirstStop(c As Control) As Control
            For Each x In c.Controls.Cast(Of Control)().OrderBy(Function(y) y.TabIndex)
                If x.CanSelect AndAlso x.TabStop AndAlso Not TypeOf x Is ContainerControl Then Return x
                Dim inner = FirstStop(x)
                If inner IsNot Nothing Then Return inner
            Next
            Return Nothing
        End Function
        Private ReadOnly Property Index As Integer
            Get
                Return Pages.IndexOf(SelectedPage)
            End Get
        End Property
        Private ReadOnly Property OnLast As Boolean
            Get
                Return Index = Pages.Count - 1
            End Get
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is BaseWizardPage Then e.Control.BringToFront() : UpdateButtons()
        End Sub
        ' An Aero wizard's page keeps 30 px each side and 167 px in all for its title and buttons, so that a page
        ' shows at the size it was designed at in a wizard of the designed size (its centred controls stay in place).
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            For Each p In Controls.OfType(Of BaseWizardPage)()
                ' The Aero-style margins are used whatever WizardStyle holds.
                p.SetBounds(30, c_header.Bottom + 35, Math.Max(0, Width - 60), Math.Max(0, Height - 167))
            Next
        End Sub
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            Dim f = FindForm()
            If f Is Nothing Then Return
            If UseAcceptButton AndAlso f.AcceptButton Is Nothing Then f.AcceptButton = c_next
            If UseCancelButton AndAlso f.CancelButton Is Nothing Then f.CancelButton = c_cancel
        End Sub
        Friend Sub UpdateButtons()
            Dim p = SelectedPage
            For Each x In Pages : x.Visible = x Is p : Next
            If p Is Nothing Then Return
            c_header.Text = p.Text & If(p.DescriptionText <> "", vbCrLf & p.DescriptionText, "")
            c_header.Font = New Font(Font, FontStyle.Bold)
            c_back.Enabled = Index > 0 AndAlso p.AllowBack
            c_next.Text = If(OnLast, FinishText, "Next >")
            c_next.Enabled = If(OnLast, p.AllowFinish, p.AllowNext)
            c_cancel.Enabled = p.AllowCancel
        End Sub
        ''' <summary>Moves on as the Next button does (the page validates first).</summary>
        Public Sub SetNextPage()
            If Not OnLast AndAlso SelectedPage.Validate(Direction.Forward) Then SelectedPage = Pages(Index + 1)
        End Sub
        Private Sub OnNext()
            If Not OnLast Then
                SetNextPage()
            ElseIf SelectedPage.Validate(Direction.Forward) Then
                Dim a As New CancelEventArgs, f = FindForm()
                RaiseEvent FinishClick(Me, a)
                If Not a.Cancel AndAlso f IsNot Nothing AndAlso f.Modal AndAlso f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.OK
            End If
        End Sub
        Private Sub OnBack()
            If Index > 0 AndAlso SelectedPage.Validate(Direction.Backward) Then SelectedPage = Pages(Index - 1)
        End Sub
        Private Sub OnCancel()
            Dim a As New CancelEventArgs
            RaiseEvent CancelClick(Me, a)
            Dim f = FindForm()
            If Not a.Cancel AndAlso f IsNot Nothing AndAlso Not f.IsDisposed Then
                If f.Modal Then f.DialogResult = DialogResult.Cancel Else f.Close()
            End If
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            UpdateButtons()
        End Sub
    End Class
End Namespace
