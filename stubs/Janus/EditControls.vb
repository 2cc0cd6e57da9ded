' Stand-in for Janus.Windows.EditControls (UIButton, UICheckBox) and Janus.Windows.GridEX.EditControls
' (EditBox with a button, NumericEditBox) plus Janus.Windows.GridEX.NumericEditValueType.
Imports System.ComponentModel

Namespace Janus.Windows.EditControls
    Public Class UIButton
        Inherits Button
    End Class

    Public Class UICheckBox
        Inherits CheckBox
    End Class
End Namespace

Namespace Janus.Windows.GridEX
    Public Enum NumericEditValueType
        [Decimal] = 0
        Int32 = 9
    End Enum
End Namespace

Namespace Janus.Windows.GridEX.EditControls
    Public Enum EditButtonStyle
        None
        Ellipsis
        Dropdown
    End Enum

    ''' <summary>A text box with an optional button at its right edge that raises ButtonClick.</summary>
    Public Class EditBox
        Inherits TextBox

        Private _style As EditButtonStyle
        Private _button As Button

        Public Event ButtonClick As EventHandler

        Public Property ButtonStyle As EditButtonStyle
            Get
                Return _style
            End Get
            Set(value As EditButtonStyle)
                _style = value
                If value = EditButtonStyle.None Then
                    If _button IsNot Nothing Then Controls.Remove(_button) : _button.Dispose() : _button = Nothing
                    Return
                End If
                If _button Is Nothing Then
                    _button = New Button With {.Dock = DockStyle.Right, .Width = 20, .Cursor = Cursors.Default, .TabStop = False}
                    AddHandler _button.Click, Sub() RaiseEvent ButtonClick(Me, EventArgs.Empty)
                    Controls.Add(_button)
                End If
                _button.Text = If(value = EditButtonStyle.Ellipsis, "...", "▾")
            End Set
        End Property
    End Class

    ''' <summary>A text box holding a number: Value is the text read as a number, shown with DecimalDigits.</summary>
    Public Class NumericEditBox
        Inherits TextBox

        Private _digits As Integer = 2

        Public Property ValueType As Janus.Windows.GridEX.NumericEditValueType

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property DecimalDigits As Integer
            Get
                Return _digits
            End Get
            Set(value As Integer)
                _digits = value
                Me.Value = Me.Value
            End Set
        End Property

        Public Property Value As Decimal
            Get
                Dim d As Decimal
                Decimal.TryParse(Text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d)
                Return Math.Round(d, If(ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32, 0, _digits))
            End Get
            Set(value As Decimal)
                Text = value.ToString("N" & If(ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32, 0, _digits)).Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "")
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim sep = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse
                    (_digits > 0 AndAlso sep.Contains(e.KeyChar))) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            Value = Value
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
