' Stand-in for DevExpress WinForms (written from the callers): the editors. Each hosts a native
' System.Windows.Forms control, edits its value, honours ReadOnly and raises the editor events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Ellipsis
        Combo
        DropDown
    End Enum
    Public Enum CameraMenuItemVisibility
        Auto
        Always
        Never
    End Enum
    Public Enum CalendarSelectionBehavior
        Simple
        OutlookStyle
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Friend ReadOnly Property Shown As String
            Get
                Return If(Kind = ButtonPredefines.Ellipsis, "…", "▼")
            End Get
        End Property
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class
    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class RadioGroupItem
        Private c_value As Object, c_descr As String, c_enabled As Boolean = True
        Friend Owner As RepositoryItem
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            c_value = value : c_descr = description
        End Sub
        Public Property Value As Object
            Get
                Return c_value
            End Get
            Set(v As Object)
                c_value = v : Owner?.OnChanged()
            End Set
        End Property
        Public Property Description As String
            Get
                Return c_descr
            End Get
            Set(v As String)
                c_descr = v : Owner?.OnChanged()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return c_enabled
            End Get
            Set(v As Boolean)
                c_enabled = v : Owner?.OnChanged()
            End Set
        End Property
    End Class

    Public Class DateRange
        Public ReadOnly Property StartDate As Date
        Public ReadOnly Property EndDate As Date
        Public Sub New(startDate As Date, endDate As Date)
            Me.StartDate = startDate : Me.EndDate = endDate
        End Sub
    End Class

    ''' <summary>A month calendar; SelectedRanges hold the chosen days (each range's EndDate is the day after).</summary>
    Public Class CalendarControl
        Inherits Control
        ' Mono's calendar gives a day's cell the font's height (13 px at Tahoma 8.25, substituted) and shows whole
        ' lines only, while that font's line takes 14 px: no day was drawn. At 8 pt the line fits its cell.
        Private ReadOnly c_cal As New MonthCalendar With {.Dock = DockStyle.Fill, .MaxSelectionCount = 1, .Font = New Font("Tahoma", 8.0F)}
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        ''' <summary>
        ''' CellPadding, BorderStyle and SelectionBehavior are only stored here. Nothing reads them,
        ''' so the hosted MonthCalendar looks and selects the same whatever they hold, whereas the
        ''' DevExpress calendar uses them for its cell spacing, border and selection handling.
        ''' </summary>
        Public Property CellPadding As Padding
        Public Property BorderStyle As BorderStyles
        Public Property SelectionBehavior As CalendarSelectionBehavior
        Public Event DateTimeChanged As EventHandler
        Public Sub New()
            Controls.Add(c_cal)
            AddHandler c_cal.DateChanged, Sub() RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub
        Public Property SelectionMode As CalendarSelectionMode
            Get
                Return If(c_cal.MaxSelectionCount > 1, CalendarSelectionMode.Multiple, CalendarSelectionMode.Single)
            End Get
            Set(value As CalendarSelectionMode)
                ' Multiple lets the WinForms MonthCalendar select one run of up to 366 consecutive
                ' days. It cannot hold separate dates, which the DevExpress calendar's multiple
                ' selection allows.
                c_cal.MaxSelectionCount = If(value = CalendarSelectionMode.Multiple, 366, 1)
            End Set
        End Property
        Public Property DateTime As Date
            Get
                Return c_cal.SelectionStart
            End Get
            Set(value As Date)
                c_cal.SetDate(value)
            End Set
        End Property
        Public Property MinValue As Date
            Get
                Return c_cal.MinDate
            End Get
            Set(value As Date)
                ' The calendar's days start at midnight: a minimum with a time of day (a document's date and
                ' time plus one day) is its day, else Mono refuses it past the selection it moves there.
                c_cal.MinDate = value.Date
            End Set
        End Property
        Public ReadOnly Property SelectedRanges As List(Of DateRange)
            Get
                ' The getter builds a new one-item list on every call from the MonthCalendar's
                ' single contiguous selection. Adding ranges to it or clearing it changes nothing
                ' on screen, unlike the DevExpress SelectedRanges collection, which can hold
                ' several ranges and can be edited to select dates.
                Return New List(Of DateRange) From {New DateRange(c_cal.SelectionStart.Date, c_cal.SelectionEnd.Date.AddDays(1))}
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Enum CalendarSelectionMode
        [Single]
        Multiple
    End Enum

    Public Class MaskProperties
        ''' <summary>
        ''' Neither EditMask nor UseMaskAsDisplayFormat is read by any editor in this stub, so typed
        ''' input is never checked against a mask, unlike DevExpress, which applies the mask while
        ''' editing.
        ''' </summary>
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    ''' <summary>The settings of an editor; those with a visible effect are applied to it when set.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Friend Owner As BaseEdit
        Private c_readOnly As Boolean, c_init As Boolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' BorderStyle, AllowFocused, AllowHtmlDraw and LookAndFeel are only kept. Sync applies
        ''' none of them to the hosted control, so a stub editor with AllowFocused = False still
        ''' takes focus, unlike in DevExpress.
        ''' </summary>
        Public Property BorderStyle As BorderStyles
        Public Property AllowFocused As Boolean = True
        Public Property AllowHtmlDraw As DefaultBoolean = DefaultBoolean.Default
        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnChanged()
        End Sub
        Public Property [ReadOnly] As Boolean
            Get
                Return c_readOnly
            End Get
            Set(value As Boolean)
                c_readOnly = value : OnChanged()
            End Set
        End Property
        Friend Sub OnChanged()
            If Not c_init Then Owner?.Sync()
        End Sub
        Protected Sub SetValue(Of T)(ByRef field As T, value As T)
            field = value : OnChanged()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            c_init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            c_init = False : OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private c_max As Integer, c_case As CharacterCasing, c_pwd As Boolean
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New MaskProperties
        ''' <summary>
        ''' NullText is stored but never shown. An empty or null EditValue leaves the box blank
        ''' here, whereas a DevExpress text editor displays NullText in that case.
        ''' </summary>
        Public Property NullText As String = ""
        Public Property MaxLength As Integer
            Get
                Return c_max
            End Get
            Set(value As Integer)
                SetValue(c_max, value)
            End Set
        End Property
        Public Property CharacterCasing As CharacterCasing
            Get
                Return c_case
            End Get
            Set(value As CharacterCasing)
                SetValue(c_case, value)
            End Set
        End Property
        Public Property UseSystemPasswordChar As Boolean
            Get
                Return c_pwd
            End Get
            Set(value As Boolean)
                SetValue(c_pwd, value)
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Private c_wrap As Boolean = True
        Public Property WordWrap As Boolean
            Get
                Return c_wrap
            End Get
            Set(value As Boolean)
                SetValue(c_wrap, value)
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        ''' <summary>
        ''' A new list holds no buttons, so a stub ButtonEdit or ComboBoxEdit shows none until the
        ''' caller adds some. A DevExpress ButtonEdit starts with one ellipsis button, and a
        ''' DevExpress combo box starts with its drop-down button.
        ''' </summary>
        Public ReadOnly Property Buttons As New DxList(Of EditorButton)
        Public Sub New()
            AddHandler Buttons.Changed, Sub() OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New DxList(Of Object)
        Public Event SelectedIndexChanged As EventHandler
        Friend Sub RaiseSelectedIndexChanged(sender As Object)
            RaiseEvent SelectedIndexChanged(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private c_caption As String = ""
        Public Property Caption As String
            Get
                Return c_caption
            End Get
            Set(value As String)
                SetValue(c_caption, value)
            End Set
        End Property
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
        Private c_on As String = "On", c_off As String = "Off"
        ''' <summary>
        ''' AutoWidth is stored only; the switch keeps whatever size it is given.
        ''' </summary>
        Public Property AutoWidth As Boolean
        Public Property OnText As String
            Get
                Return c_on
            End Get
            Set(value As String)
                SetValue(c_on, value)
            End Set
        End Property
        Public Property OffText As String
            Get
                Return c_off
            End Get
            Set(value As String)
                SetValue(c_off, value)
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Private c_cols As Integer
        Public ReadOnly Property Items As New DxList(Of RadioGroupItem)
        Public Property ItemVertAlignment As RadioItemVertAlignment
        Public Sub New()
            AddHandler Items.Changed, Sub()
                                          For Each i In Items : i.Owner = Me : Next
                                          OnChanged()
                                      End Sub
        End Sub
        Public Property Columns As Integer
            Get
                Return c_cols
            End Get
            Set(value As Integer)
                SetValue(c_cols, value)
            End Set
        End Property
    End Class

    Public Class TrackBarLabel
        Public Property Label As String
        Public Property Value As Integer
        Public Property Visible As Boolean = True
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem
        Private c_large As Integer = 5, c_show As Boolean
        Public ReadOnly Property Labels As New DxList(Of TrackBarLabel)
        Public ReadOnly Property LabelAppearance As New AppearanceObject
        Public Sub New()
            AddHandler Labels.Changed, Sub() OnChanged()
        End Sub
        Public Property LargeChange As Integer
            Get
                Return c_large
            End Get
            Set(value As Integer)
                SetValue(c_large, value)
            End Set
        End Property
        Public Property ShowLabels As Boolean
            Get
                Return c_show
            End Get
            Set(value As Boolean)
                SetValue(c_show, value)
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        ''' <summary>
        ''' ShowMenu and ShowCameraMenuItem are ignored. The stub's PictureBox has no context menu,
        ''' while a DevExpress PictureEdit offers one for loading, saving and clearing the picture.
        ''' </summary>
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum RadioItemVertAlignment
        Center
        Top
        Bottom
    End Enum

    ''' <summary>Base of the editors: hosts Inner (docked), forwards its keyboard and mouse events, keeps EditValue.</summary>
    Public MustInherit Class BaseEdit
        Inherits Control
        Implements ISupportInitialize
        Protected ReadOnly Inner As Control
        Protected ReadOnly Props As RepositoryItem
        Public Event EditValueChanged As EventHandler
        Protected Sub New(inner As Control, props As RepositoryItem)
            Me.Inner = inner : Me.Props = props : props.Owner = Me
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler inner.TextChanged, Sub(s, e) OnTextChanged(e)
            Size = New Size(100, 20)
        End Sub
        Public Property [ReadOnly] As Boolean
            Get
                Return Props.ReadOnly
            End Get
            Set(value As Boolean)
                Props.ReadOnly = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Inner.Text
            End Get
            Set(value As String)
                Inner.Text = value
            End Set
        End Property
        Public Overridable Property EditValue As Object
            Get
                ' The base EditValue always hands back the Text string, so a value set as a number
                ' comes back as its text (5 in gives "5" out). A DevExpress editor keeps the
                ' object it was given.
                Return Text
            End Get
            Set(value As Object)
                Text = If(value?.ToString(), "")
            End Set
        End Property
        Protected Sub RaiseEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
        ''' <summary>Applies the editor's Properties to the hosted control.</summary>
        Friend Overridable Sub Sync()
            If TypeOf Inner IsNot TextBoxBase Then Inner.Enabled = Not Props.ReadOnly
            Dim a = Props.Appearance
            If a.Options.UseFont Then Inner.Font = a.Font
            If a.Options.UseForeColor Then Inner.ForeColor = a.ForeColor
            If a.Options.UseBackColor AndAlso a.BackColor.A = 255 Then Inner.BackColor = a.BackColor
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e) : Inner.Focus()
        End Sub
        ''' <summary>Mono skips the docking of the hosted control while the editor is hidden; it is done on showing.</summary>
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e) : PerformLayout()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Sync()
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit
        Public Sub New()
            Me.New(New TextBox, New RepositoryItemTextEdit)
        End Sub
        Protected Sub New(inner As Control, props As RepositoryItemTextEdit)
            MyBase.New(inner, props)
            AddHandler inner.TextChanged, Sub() RaiseEditValueChanged()
            AddHandler inner.Leave, Sub() ShowDisplayFormat()
        End Sub
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(Props, RepositoryItemTextEdit)
            End Get
        End Property
        Protected ReadOnly Property TextBox As TextBox
            Get
                Return TryCast(Inner, TextBox)
            End Get
        End Property
        Public Property SelectedText As String
            Get
                Return If(TextBox?.SelectedText, "")
            End Get
            Set(value As String)
                If TextBox IsNot Nothing Then TextBox.SelectedText = value
            End Set
        End Property
        Private ReadOnly Property Numeric As Boolean
            Get
                Return Properties.DisplayFormat.FormatType = FormatType.Numeric OrElse Properties.EditFormat.FormatType = FormatType.Numeric
            End Get
        End Property
        ''' <summary>A numeric editor shows its number in DisplayFormat and hands EditValue back as a Decimal.</summary>
        Public Overrides Property EditValue As Object
            Get
                Dim d As Decimal
                If Numeric Then Return If(Decimal.TryParse(Text, d), d, 0D)
                Return Text
            End Get
            Set(value As Object)
                Text = Properties.DisplayFormat.Format(value)
            End Set
        End Property
        Private Sub ShowDisplayFormat()
            Dim d As Decimal
            If Numeric AndAlso Decimal.TryParse(Text, d) Then Text = Properties.DisplayFormat.Format(d)
        End Sub
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Numeric AndAlso Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
                Not Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator.Contains(e.KeyChar) AndAlso e.KeyChar <> "-"c Then e.Handled = True
        End Sub
        Friend Overrides Sub Sync()
            MyBase.Sync()
            If TextBox Is Nothing Then Return
            Dim p = Properties
            TextBox.ReadOnly = p.ReadOnly
            TextBox.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            TextBox.CharacterCasing = p.CharacterCasing
            TextBox.UseSystemPasswordChar = p.UseSystemPasswordChar
            If TypeOf p Is RepositoryItemMemoEdit Then TextBox.WordWrap = DirectCast(p, RepositoryItemMemoEdit).WordWrap
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            MyBase.New(New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}, New RepositoryItemMemoEdit)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(Props, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ''' <summary>A text editor with buttons at its right end; a click raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly c_buttons As New Panel With {.Dock = DockStyle.Right, .Width = 0}
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Sub New()
            Me.New(New TextBox, New RepositoryItemButtonEdit)
        End Sub
        Protected Sub New(inner As Control, props As RepositoryItemButtonEdit)
            MyBase.New(inner, props)
            Controls.Add(c_buttons) : c_buttons.SendToBack()
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(Props, RepositoryItemButtonEdit)
            End Get
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync()
            For Each c In c_buttons.Controls.Cast(Of Control)().ToList() : c.Dispose() : Next
            c_buttons.Width = 20 * Properties.Buttons.Count
            For Each b In Properties.Buttons
                Dim btn As New Button With {.Text = b.Shown, .Width = 20, .Dock = DockStyle.Right, .Margin = Padding.Empty, .TabStop = False, .Enabled = Not Properties.ReadOnly}
                AddHandler btn.Click, Sub() OnButtonClick(b)
                c_buttons.Controls.Add(btn)
            Next
        End Sub
        Protected Overridable Sub OnButtonClick(b As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(b))
        End Sub
    End Class

    ''' <summary>A text editor with a drop-down list of Properties.Items (opened by its button, F4 or Alt+Down).</summary>
    Public Class ComboBoxEdit
        Inherits ButtonEdit
        Private c_index As Integer = -1
        Public Event SelectedIndexChanged As EventHandler
        Public Sub New()
            MyBase.New(New TextBox, New RepositoryItemComboBox)
            AddHandler Inner.TextChanged, Sub() SelectByText()
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(Props, RepositoryItemComboBox)
            End Get
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return c_index
            End Get
            Set(value As Integer)
                Text = If(value >= 0 AndAlso value < Properties.Items.Count, Convert.ToString(Properties.Items(value)), "")
                SetIndex(value)
            End Set
        End Property
        Public Property SelectedItem As Object
            Get
                Return If(c_index >= 0 AndAlso c_index < Properties.Items.Count, Properties.Items(c_index), Nothing)
            End Get
            Set(value As Object)
                SelectedIndex = Properties.Items.IndexOf(value)
            End Set
        End Property
        Private Sub SetIndex(i As Integer)
            If i = c_index Then Return
            c_index = i : Properties.RaiseSelectedIndexChanged(Me) : RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub
        Private Sub SelectByText()
            Dim i = -1
            For k = 0 To Properties.Items.Count - 1
                If Convert.ToString(Properties.Items(k)) = Text Then i = k : Exit For
            Next
            SetIndex(i)
        End Sub
        Protected Overrides Sub OnButtonClick(b As EditorButton)
            If b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown Then ShowPopup()
            MyBase.OnButtonClick(b)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then ShowPopup() : e.Handled = True
        End Sub
        Private Sub ShowPopup()
            If Properties.ReadOnly OrElse Properties.Items.Count = 0 Then Return
            Dim list As New ListBox With {.IntegralHeight = False, .Width = Width, .Height = Math.Min(200, Properties.Items.Count * 16 + 6), .BorderStyle = BorderStyle.None}
            list.Items.AddRange(Properties.Items.ToArray())
            list.SelectedIndex = c_index
            Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
            drop.Items.Add(New ToolStripControlHost(list) With {.Padding = Padding.Empty, .AutoSize = False, .Size = list.Size})
            Dim pick = Sub()
                           If list.SelectedIndex >= 0 Then SelectedIndex = list.SelectedIndex
                           drop.Close()
                       End Sub
            AddHandler list.Click, Sub() pick()
            AddHandler list.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then pick()
            drop.Show(Me, New Point(0, Height))
            list.Focus()
        End Sub
    End Class

    ''' <summary>A time editor (spin box); EditValue is a Date (a TimeSpan given is taken as today's time).</summary>
    Public Class TimeEdit
        Inherits BaseEdit
        Public Sub New()
            MyBase.New(New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "HH:mm:ss", .ShowUpDown = True}, New RepositoryItemTimeEdit)
            AddHandler Picker.ValueChanged, Sub() RaiseEditValueChanged()
        End Sub
        Private ReadOnly Property Picker As DateTimePicker
            Get
                Return DirectCast(Inner, DateTimePicker)
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(Props, RepositoryItemTimeEdit)
            End Get
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return Picker.Value
            End Get
            Set(value As Object)
                If TypeOf value Is TimeSpan Then value = Date.Today.Add(DirectCast(value, TimeSpan))
                If TypeOf value Is Date Then Picker.Value = If(CDate(value) < DateTimePicker.MinimumDateTime, DateTimePicker.MinimumDateTime, CDate(value))
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync()
            Dim f = Properties.EditFormat
            If f.FormatType = FormatType.Custom AndAlso f.FormatString <> "" Then Picker.CustomFormat = f.FormatString
        End Sub
    End Class

    ''' <summary>A colour box; its button opens a colour dialog. EditValue is the Color.</summary>
    Public Class ColorEdit
        Inherits ButtonEdit
        Private c_color As Color = Color.Empty
        Public Sub New()
            MyBase.New(New TextBox With {.ReadOnly = True}, New RepositoryItemColorEdit)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return DirectCast(Props, RepositoryItemColorEdit)
            End Get
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return c_color
            End Get
            Set(value As Object)
                Dim c = If(TypeOf value Is Color, DirectCast(value, Color), Color.Empty)
                If c = c_color Then Return ' as the editors do, only a new value is a change
                c_color = c
                Inner.BackColor = If(c_color.IsEmpty, SystemColors.Window, Color.FromArgb(255, c_color))
                Inner.Text = If(c_color.IsEmpty, "", c_color.Name)
                RaiseEditValueChanged()
            End Set
        End Property
        ''' <summary>
        ''' The button opens the standard ColorDialog as a modal window. The DevExpress ColorEdit
        ''' opens a drop-down colour palette instead.
        ''' </summary>
        Protected Overrides Sub OnButtonClick(b As EditorButton)
            Using d As New ColorDialog With {.Color = c_color, .FullOpen = True}
                If d.ShowDialog(Me) = DialogResult.OK Then EditValue = Color.FromArgb(d.Color.ToArgb()) ' a picked value, not a named colour
            End Using
            MyBase.OnButtonClick(b)
        End Sub
        Friend Overrides Sub Sync()
            MyBase.Sync() : TextBox.ReadOnly = True
        End Sub
    End Class

    Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler
        Public Sub New()
            MyBase.New(New CheckBox, New RepositoryItemCheckEdit)
            AddHandler Box.CheckedChanged, Sub()
                                               RaiseEvent CheckedChanged(Me, EventArgs.Empty) : RaiseEditValueChanged()
                                           End Sub
        End Sub
        Private ReadOnly Property Box As CheckBox
            Get
                Return DirectCast(Inner, CheckBox)
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(Props, RepositoryItemCheckEdit)
            End Get
        End Property
        Public Property Checked As Boolean
            Get
                Return Box.Checked
            End Get
            Set(value As Boolean)
                Box.Checked = value
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync() : Box.Text = Properties.Caption
        End Sub
    End Class

    ''' <summary>An on/off switch (a push-like check box showing OnText or OffText).</summary>
    Public Class ToggleSwitch
        Inherits BaseEdit
        Public Sub New()
            MyBase.New(New CheckBox With {.Appearance = Appearance.Button, .TextAlign = ContentAlignment.MiddleCenter}, New RepositoryItemToggleSwitch)
            AddHandler Box.CheckedChanged, Sub()
                                               Sync() : RaiseEditValueChanged()
                                           End Sub
        End Sub
        Private ReadOnly Property Box As CheckBox
            Get
                Return DirectCast(Inner, CheckBox)
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemToggleSwitch
            Get
                Return DirectCast(Props, RepositoryItemToggleSwitch)
            End Get
        End Property
        Public Property IsOn As Boolean
            Get
                Return Box.Checked
            End Get
            Set(value As Boolean)
                Box.Checked = value
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return IsOn
            End Get
            Set(value As Object)
                IsOn = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync() : Box.Text = If(Box.Checked, Properties.OnText, Properties.OffText)
        End Sub
    End Class

    ''' <summary>Radio buttons built from Properties.Items in Properties.Columns columns; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits BaseEdit
        Private c_index As Integer = -1
        Private c_value As Object
        Public Event SelectedIndexChanged As EventHandler
        Public Property AutoSizeInLayoutControl As Boolean
        Public Sub New()
            MyBase.New(New TableLayoutPanel, New RepositoryItemRadioGroup)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(Props, RepositoryItemRadioGroup)
            End Get
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return c_index
            End Get
            Set(value As Integer)
                If value = c_index Then Return
                c_index = If(value < Properties.Items.Count, value, -1)
                Dim t = DirectCast(Inner, TableLayoutPanel)
                For i = 0 To t.Controls.Count - 1
                    DirectCast(t.Controls(i), RadioButton).Checked = i = c_index
                Next
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty) : RaiseEditValueChanged()
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return If(c_index >= 0, Properties.Items(c_index).Value, Nothing)
            End Get
            Set(value As Object)
                c_value = value
                SelectedIndex = Properties.Items.ToList().FindIndex(Function(i) Equals(i.Value, value))
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync()
            Dim t = DirectCast(Inner, TableLayoutPanel)
            t.SuspendLayout() : t.Controls.Clear() : t.ColumnStyles.Clear() : t.RowStyles.Clear()
            ' An EditValue set before the items (as Designer code does) chooses its item once they come.
            If c_index < 0 AndAlso c_value IsNot Nothing Then c_index = Properties.Items.ToList().FindIndex(Function(i) Equals(i.Value, c_value))
            Dim n = Properties.Items.Count, cols = If(Properties.Columns > 0, Properties.Columns, 1)
            t.ColumnCount = cols : t.RowCount = Math.Max(1, CInt(Math.Ceiling(n / cols)))
            For c = 1 To cols : t.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / cols)) : Next
            For r = 1 To t.RowCount : t.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / t.RowCount)) : Next
            For i = 0 To n - 1
                Dim k = i
                Dim rb As New RadioButton With {.Text = System.Text.RegularExpressions.Regex.Replace(If(Properties.Items(i).Description, ""), "<[^>]*>", ""),
                    .Dock = DockStyle.Fill, .AutoCheck = Not Properties.ReadOnly, .Checked = i = c_index, .Enabled = Properties.Items(i).Enabled,
                    .CheckAlign = If(Properties.ItemVertAlignment = RadioItemVertAlignment.Top, ContentAlignment.TopLeft, ContentAlignment.MiddleLeft),
                    .TextAlign = If(Properties.ItemVertAlignment = RadioItemVertAlignment.Top, ContentAlignment.TopLeft, ContentAlignment.MiddleLeft)}
                AddHandler rb.CheckedChanged, Sub() If rb.Checked Then SelectedIndex = k
                t.Controls.Add(rb, i Mod cols, i \ cols)
            Next
            t.ResumeLayout()
        End Sub
    End Class

    ''' <summary>A track bar with optional labels under its ticks; EditValue is its Value.</summary>
    Public Class TrackBarControl
        Inherits BaseEdit
        Public Sub New()
            MyBase.New(New TrackBar With {.TickStyle = TickStyle.BottomRight}, New RepositoryItemTrackBar)
            Inner.Dock = DockStyle.Top
            AddHandler Bar.ValueChanged, Sub() RaiseEditValueChanged()
        End Sub
        Private ReadOnly Property Bar As TrackBar
            Get
                Return DirectCast(Inner, TrackBar)
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return DirectCast(Props, RepositoryItemTrackBar)
            End Get
        End Property
        Public Property Value As Integer
            Get
                Return Bar.Value
            End Get
            Set(v As Integer)
                Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, v))
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = If(v Is Nothing OrElse IsDBNull(v), Bar.Minimum, CInt(v))
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync()
            Bar.LargeChange = Properties.LargeChange
            Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not Properties.ShowLabels OrElse Bar.Maximum = Bar.Minimum Then Return
            Dim span = Bar.Width - 26
            For Each l In Properties.Labels.Where(Function(x) x.Visible)
                Dim x = 13 + CInt(span * (l.Value - Bar.Minimum) / (Bar.Maximum - Bar.Minimum))
                TextRenderer.DrawText(e.Graphics, l.Label, Font, New Rectangle(x - 40, Bar.Bottom, 80, Height - Bar.Bottom), ForeColor, TextFormatFlags.HorizontalCenter)
            Next
        End Sub
    End Class

    Public Class PictureEdit
        Inherits BaseEdit
        Public Sub New()
            MyBase.New(New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom}, New RepositoryItemPictureEdit)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return DirectCast(Props, RepositoryItemPictureEdit)
            End Get
        End Property
        Public Property Image As Image
            Get
                Return DirectCast(Inner, PictureBox).Image
            End Get
            Set(value As Image)
                DirectCast(Inner, PictureBox).Image = value : RaiseEditValueChanged()
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
        Friend Overrides Sub Sync()
            MyBase.Sync() : Inner.Enabled = True
        End Sub
    End Class

    ''' <summary>Holds an SVG picture; this stand-in does not draw SVG, so the box stays blank.</summary>
    Public Class SvgImageBox
        Inherits Control
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Property SvgImage As Utils.Svg.SvgImage
    End Class

    Public Class ListBoxDrawItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cache As Utils.Drawing.GraphicsCache
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Index As Integer
        Public Property Handled As Boolean
        Public Sub New(cache As Utils.Drawing.GraphicsCache, appearance As AppearanceObject, bounds As Rectangle, index As Integer)
            Me.Cache = cache : Me.Appearance = appearance : Me.Bounds = bounds : Me.Index = index
        End Sub
    End Class
    Public Delegate Sub ListBoxDrawItemEventHandler(sender As Object, e As ListBoxDrawItemEventArgs)

    ''' <summary>A list box whose items the caller may measure (ItemAutoHeight) and draw (DrawItem).</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' AllowHtmlDraw is stored only. Default drawing writes item text as plain text, tags
        ''' included, unlike DevExpress, which renders the HTML tags when this is on.
        ''' </summary>
        Public Property AllowHtmlDraw As DefaultBoolean
        Public Shadows Event DrawItem As ListBoxDrawItemEventHandler
        Public Sub New()
            Appearance = New AppearanceObject(Me)
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub
        Public Property ItemAutoHeight As Boolean
            Get
                Return DrawMode = DrawMode.OwnerDrawVariable
            End Get
            Set(value As Boolean)
                DrawMode = If(value, DrawMode.OwnerDrawVariable, DrawMode.OwnerDrawFixed)
            End Set
        End Property
        Public Overloads Function GetItemText(index As Integer) As String
            Return If(index >= 0 AndAlso index < Items.Count, MyBase.GetItemText(Items(index)), "")
        End Function
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim selected = (e.State And DrawItemState.Selected) <> 0
            Dim a As New AppearanceObject With {.Font = Font, .ForeColor = If(selected, SystemColors.HighlightText, ForeColor), .BackColor = If(selected, SystemColors.Highlight, BackColor)}
            Dim args As New ListBoxDrawItemEventArgs(New Utils.Drawing.GraphicsCache(e.Graphics), a, e.Bounds, e.Index)
            RaiseEvent DrawItem(Me, args)
            If args.Handled Then Return
            a.DrawBackground(args.Cache, e.Bounds)
            TextRenderer.DrawText(e.Graphics, GetItemText(e.Index), Font, e.Bounds, a.ForeColor, TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
