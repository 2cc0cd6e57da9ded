' Stand-in for DevExpress WinForms (written from the callers): Utils, Svg, skins, look and feel,
' spell checking, and the list type the stand-in's collections share.
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
    Public Enum Trimming
        [Default]
        EllipsisCharacter
    End Enum

    ''' <summary>A list that tells its owner when it changes (pages, groups, links, items, columns...).</summary>
    Public Class DxList(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Public Event Changed As EventHandler
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items : Add(i) : Next
        End Sub
        ''' <summary>An index past the end appends (Designer and connector code insert at 99).</summary>
        Public Shadows Sub Insert(index As Integer, item As T)
            MyBase.Insert(Math.Max(0, Math.Min(index, Count)), item)
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Friend Function Format(v As Object) As String
            If v Is Nothing OrElse FormatString = "" OrElse Not TypeOf v Is IFormattable Then Return If(v?.ToString(), "")
            Return DirectCast(v, IFormattable).ToString(FormatString, Nothing)
        End Function
    End Class
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Shared ReadOnly Property DefaultOptionsMultiLine As New TextOptions With {.WordWrap = WordWrap.Wrap}
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
        Public Property Trimming As Trimming
        Friend Function Flags() As TextFormatFlags
            Dim f = If(WordWrap = WordWrap.NoWrap, TextFormatFlags.SingleLine, TextFormatFlags.WordBreak)
            If HAlignment = HorzAlignment.Center Then f = f Or TextFormatFlags.HorizontalCenter
            If HAlignment = HorzAlignment.Far Then f = f Or TextFormatFlags.Right
            If VAlignment = VertAlignment.Center Then f = f Or TextFormatFlags.VerticalCenter
            If VAlignment = VertAlignment.Bottom Then f = f Or TextFormatFlags.Bottom
            If Trimming = Trimming.EllipsisCharacter Then f = f Or TextFormatFlags.EndEllipsis
            Return f
        End Function
    End Class

    ''' <summary>Font and colours of an element; when bound to a control, setting them paints the control.</summary>
    Public Class AppearanceObject
        Private ReadOnly c_owner As Control
        Private c_font As Font, c_fore As Color, c_back As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Event Changed As EventHandler
        Public Sub New(Optional owner As Control = Nothing)
            c_owner = owner
        End Sub
        Public Property Font As Font
            Get
                Return If(c_font, If(c_owner IsNot Nothing, c_owner.Font, Control.DefaultFont))
            End Get
            Set(value As Font)
                c_font = value : If c_owner IsNot Nothing AndAlso value IsNot Nothing Then c_owner.Font = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return If(c_fore.IsEmpty AndAlso c_owner IsNot Nothing, c_owner.ForeColor, c_fore)
            End Get
            Set(value As Color)
                c_fore = value : If c_owner IsNot Nothing Then c_owner.ForeColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return If(c_back.IsEmpty AndAlso c_owner IsNot Nothing, c_owner.BackColor, c_back)
            End Get
            Set(value As Color)
                c_back = value
                If c_owner IsNot Nothing Then
                    Try
                        c_owner.BackColor = value
                    Catch ex As ArgumentException ' a control that takes no transparent back colour keeps its own
                    End Try
                End If
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Sub DrawBackground(cache As Drawing.GraphicsCache, bounds As Rectangle)
            Using b As New SolidBrush(If(BackColor.IsEmpty, SystemColors.Window, BackColor))
                cache.Graphics.FillRectangle(b, bounds)
            End Using
        End Sub
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of Object)
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Items.Select(Function(i) CStr(CallByName(i, "Text", CallType.Get))))
        End Function
    End Class
    Public Class ToolTipTitleItem
        Public Property Text As String
    End Class
    Public Class ToolTipItem
        Public Property Text As String
        Public Property LeftIndent As Integer
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Class GraphicsCache
        Public ReadOnly Property Graphics As Graphics
        Public Sub New(g As Graphics)
            Graphics = g
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Text
    Public Class TextUtils
        Public Shared Function GetStringSize(g As Graphics, text As String, font As Font, format As StringFormat, maxWidth As Integer) As Size
            Return Size.Ceiling(g.MeasureString(text, font, maxWidth, format))
        End Function
    End Class
    Public Class StringPainter
        Public Shared ReadOnly Property [Default] As New StringPainter
        Public Sub DrawString(cache As Drawing.GraphicsCache, appearance As AppearanceObject, text As String, bounds As Rectangle, options As TextOptions)
            TextRenderer.DrawText(cache.Graphics, text, appearance.Font, bounds, appearance.ForeColor, options.Flags())
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>An SVG picture kept as its bytes (this stand-in does not draw SVG).</summary>
    <Serializable>
    Public Class SvgImage
        Public ReadOnly Property Data As Byte()
        Public Sub New(stream As IO.Stream)
            Using m As New IO.MemoryStream
                stream.CopyTo(m) : Data = m.ToArray()
            End Using
        End Sub
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.Skins
    ''' <summary>Keeps the skin assemblies it is given; this stand-in paints no skins.</summary>
    Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager
        Public Shared Property FormSkinsEnabled As Boolean
        Public ReadOnly Property Assemblies As New List(Of Reflection.Assembly)
        Public Sub RegisterAssembly(a As Reflection.Assembly)
            If Not Assemblies.Contains(a) Then Assemblies.Add(a)
        End Sub
        Public Shared Sub EnableFormSkins()
            FormSkinsEnabled = True
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraSpellChecker
    Public Enum SpellCheckMode
        OnDemand
        AsYouType
    End Enum
    Public Class SpellCheckerOpenOfficeDictionary
        Public Property DictionaryPath As String
        Public Property GrammarPath As String
        Public Property Culture As Globalization.CultureInfo
        Private c_words As HashSet(Of String)
        ''' <summary>The words of the Hunspell .dic file (each line's word before its '/' flags).</summary>
        Friend Function Words() As HashSet(Of String)
            If c_words Is Nothing AndAlso IO.File.Exists(DictionaryPath) Then
                ' Only the exact word forms listed in the .dic file count as known words. The
                ' affix rules in the file at GrammarPath are never read, so inflected forms that
                ' the library would accept through those rules are treated as unknown here.
                c_words = New HashSet(Of String)(IO.File.ReadLines(DictionaryPath).Skip(1).Select(Function(l) l.Split("/"c)(0).Trim()), StringComparer.OrdinalIgnoreCase)
            End If
            Return c_words
        End Function
    End Class
    Public Class RegistrationManager
        Public ReadOnly Property Classes As New Dictionary(Of Type, Type)
        Public Sub RegisterClass(control As Type, handler As Type)
            Classes(control) = handler
        End Sub
    End Class
    Public Class SpellCheckTextControllersManager
        Public Shared ReadOnly Property [Default] As New RegistrationManager
    End Class
    Public Class SpellCheckTextBoxBaseFinderManager
        Public Shared ReadOnly Property [Default] As New RegistrationManager
    End Class
    ''' <summary>Checks a control's words against its dictionaries and shows unknown words in red.</summary>
    Public Class SpellChecker
        Inherits Component
        Public ReadOnly Property Dictionaries As New List(Of SpellCheckerOpenOfficeDictionary)
        Public Property Culture As Globalization.CultureInfo
        Public Property SpellCheckMode As SpellCheckMode
        Private ReadOnly c_colors As New Dictionary(Of Control, Color)
        Public Function CanCheck(c As Control) As Boolean
            Return c IsNot Nothing AndAlso Dictionaries.Any(Function(d) d.Words() IsNot Nothing)
        End Function
        ''' <summary>
        ''' Check marks the control's text, whatever the mode, where the library's Check in OnDemand
        ''' mode opens its spelling dialog for the control.
        ''' </summary>
        Public Sub Check(c As Control)
            If Not c_colors.ContainsKey(c) Then
                c_colors(c) = c.ForeColor
                If SpellCheckMode = SpellCheckMode.AsYouType Then AddHandler c.TextChanged, Sub() Mark(c)
            End If
            Mark(c)
        End Sub
        Private Sub Mark(c As Control)
            Dim bad = System.Text.RegularExpressions.Regex.Matches(c.Text, "\p{L}+").Cast(Of System.Text.RegularExpressions.Match)().
                Any(Function(m) Not Dictionaries.Any(Function(d) d.Words() IsNot Nothing AndAlso d.Words().Contains(m.Value)))
            ' A single unknown word turns the whole control's text red, and text with no unknown
            ' words gets back the colour saved on the first Check. The library instead underlines
            ' each misspelled word on its own.
            c.ForeColor = If(bad, Color.Red, c_colors(c))
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraSpellChecker.Native
    Public Class SimpleTextEditTextController
    End Class
    Public Class TextEditTextBoxFinder
    End Class
End Namespace

Namespace DevExpress.XtraExport.Helpers
    ' The C# part's using line needs this namespace to exist.
    Friend Class NamespaceAnchor
    End Class
End Namespace
