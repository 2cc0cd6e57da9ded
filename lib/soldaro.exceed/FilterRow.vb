Imports System.Globalization
Imports Xceed.Grid

Namespace soldaro.exceed
    ''' <summary>A row of filter cells under a grid's column headers. Each field added ties a column to a
    ''' SQL expression; GetCurrentFilter joins the conditions of the filled-in fields into a WHERE
    ''' fragment ("" when none), and FilterUpdated is raised whenever it changes.</summary>
    Public Class FilterRow
        Public MustInherit Class Field
            Public ReadOnly Property Column As String
            Public ReadOnly Property Expression As String
            ''' <summary>
            ''' Set by Add to the row's cell whose FieldName matches Column, ignoring case; stays
            ''' Nothing when the grid has no such column, and then the field still filters but is
            ''' neither shown nor edited.
            ''' </summary>
            Friend Cell As Cell

            Protected Sub New(column As String, expression As String)
                Me.Column = column
                Me.Expression = expression
            End Sub

            ''' <summary>The field's SQL condition, or "" when it does not filter.</summary>
            Public MustOverride Function GetFilter() As String
            ''' <summary>
            ''' Text that Updated writes into the field's cell; it must match what Typed can read
            ''' back, or the user's typing is replaced.
            ''' </summary>
            Friend MustOverride Function DisplayText() As String
        End Class

        Public Class TextField : Inherits Field
            Public Property Value As String = ""
            Public Sub New(column As String, expression As String)
                MyBase.New(column, expression)
            End Sub
            Public Overrides Function GetFilter() As String
                ' Blank or all-space text gives no condition rather than "like '%%'".
                If Value.Trim() = "" Then Return ""
                ' Trimmed, with each quote doubled, so " O'Neil " becomes "expr like '%O''Neil%'".
                Return $"{Expression} like '%{Value.Trim().Replace("'", "''")}%'"
            End Function
            Friend Overrides Function DisplayText() As String
                Return Value
            End Function
        End Class

        Public Class IntegerField : Inherits Field
            Public Property Value As Integer?
            Public Sub New(column As String, expression As String)
                MyBase.New(column, expression)
            End Sub
            Public Overrides Function GetFilter() As String
                ' A cleared value gives no condition; 42 gives "expr = 42".
                Return If(Value.HasValue, $"{Expression} = {Value.Value}", "")
            End Function
            Friend Overrides Function DisplayText() As String
                Return If(Value.HasValue, Value.Value.ToString(), "")
            End Function
        End Class

        ''' <summary>Yes, no or either; a click on its cell steps through them.</summary>
        Public Class BooleanField : Inherits Field
            Public Property Value As Boolean?
            Public Sub New(column As String, expression As String)
                MyBase.New(column, expression)
            End Sub
            Public Overrides Function GetFilter() As String
                ' The flag is written as 1 or 0, so true gives "expr = 1".
                Return If(Value.HasValue, $"{Expression} = {If(Value.Value, 1, 0)}", "")
            End Function
            Friend Overrides Function DisplayText() As String
                Return If(Value.HasValue, If(Value.Value, "да", "нет"), "")
            End Function
        End Class

        ''' <summary>
        ''' Min and Max are only the limits given to the drop-down editors; HaveMin and HaveMax
        ''' choose which of ValueMin and ValueMax enter the condition, so stored values survive
        ''' while unchecked.
        ''' </summary>
        Public MustInherit Class RangeField(Of T As Structure) : Inherits Field
            Public Property Min As T
            Public Property Max As T
            Public Property HaveMin As Boolean
            Public Property HaveMax As Boolean
            Public Property ValueMin As T
            Public Property ValueMax As T
            Protected Sub New(column As String, expression As String)
                MyBase.New(column, expression)
            End Sub
            Protected MustOverride Function Literal(v As T) As String
            Protected MustOverride Function Show(v As T) As String
            Protected Overridable Function UpperCondition() As String
                Return $"{Expression} <= {Literal(ValueMax)}"
            End Function
            Public Overrides Function GetFilter() As String
                Dim parts As New List(Of String)
                If HaveMin Then parts.Add($"{Expression} >= {Literal(ValueMin)}")
                If HaveMax Then parts.Add(UpperCondition())
                ' Both bounds give "expr >= a and expr <= b", one gives a single comparison,
                ' neither gives "" so GetCurrentFilter skips the field.
                Return String.Join(" and ", parts)
            End Function
            Friend Overrides Function DisplayText() As String
                ' Only a minimum gives "с a" once Trim drops the trailing space; only a maximum
                ' gives "по b"; neither gives "".
                Return (If(HaveMin, "с " & Show(ValueMin) & " ", "") & If(HaveMax, "по " & Show(ValueMax), "")).Trim()
            End Function
        End Class

        ''' <summary>A date range; a maximum without a time of day takes in that whole day.</summary>
        Public Class DateRangeField : Inherits RangeField(Of Date)
            Public Sub New(column As String, expression As String)
                MyBase.New(column, expression)
                Max = Date.MaxValue
            End Sub
            Protected Overrides Function Literal(v As Date) As String
                ' Invariant culture and a fixed pattern keep the literal the same under any user
                ' locale.
                Return "'" & v.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture) & "'"
            End Function
            Protected Overrides Function Show(v As Date) As String
                Return v.ToShortDateString()
            End Function
            Protected Overrides Function UpperCondition() As String
                If ValueMax.TimeOfDay <> TimeSpan.Zero Then Return MyBase.UpperCondition()
                ' A maximum at midnight of day D becomes "expr < midnight of D+1", so rows timed
                ' later on D still match; Clicked always stores the maximum as a date, so
                ' picker-set ranges take this branch.
                Return $"{Expression} < {Literal(ValueMax.AddDays(1))}"
            End Function
        End Class

        Public Class DoubleRangeField : Inherits RangeField(Of Double)
            Public Sub New(column As String, expression As String)
                MyBase.New(column, expression)
                ' These limits become the NumericUpDown Minimum and Maximum in Clicked and must
                ' fit in Decimal.
                Min = -10 ^ 10 : Max = 10 ^ 10
            End Sub
            Protected Overrides Function Literal(v As Double) As String
                ' "R" with invariant culture gives a round-trip value with "." as the decimal
                ' point whatever the locale; Show uses the current culture only for display.
                Return v.ToString("R", CultureInfo.InvariantCulture)
            End Function
            Protected Overrides Function Show(v As Double) As String
                Return v.ToString("N2")
            End Function
        End Class

        Private ReadOnly _grid As GridControl
        ''' <summary>
        ''' At most one field per column, compared ignoring case; order of adding sets the order of
        ''' conditions in GetCurrentFilter.
        ''' </summary>
        Private ReadOnly _fields As New List(Of Field)
        ''' <summary>
        ''' Nesting depth of BatchBegin calls; FilterUpdated is raised only at depth 0.
        ''' </summary>
        Private _batch As Integer
        ''' <summary>
        ''' True while Updated writes cells, so the ValueChanged events that writing causes are
        ''' ignored by Typed.
        ''' </summary>
        Private _showing As Boolean

        Public ReadOnly Property Row As ValueRow
        Public Event FilterUpdated(sender As FilterRow)

        Public Sub New(grid As GridControl)
            _grid = grid
            Row = New ValueRow With {.BackColor = Color.LightYellow}
            For Each col As Column In grid.Columns
                ' One read-only cell per grid column, matched to fields later by FieldName;
                ' columns added to the grid after construction get no cell.
                Dim c As New ValueCell With {.ReadOnly = True, .NullText = ""} ' an unset filter shows nothing, not its column's NullText
                c.Initialize(col.FieldName)
                Row.Cells.Add(c)
            Next
            ' As a fixed header row the filter row stays under the column headers while the grid
            ' scrolls.
            grid.FixedHeaderRows.Add(Row)
        End Sub

        Public Sub BatchBegin()
            _batch += 1
        End Sub

        ''' <summary>Ends a batch of changes; raise tells whether to raise FilterUpdated for it.</summary>
        Public Sub BatchEnd(raise As Boolean)
            ' Clamped at zero so an unmatched BatchEnd cannot push the depth negative; with raise
            ' True but an outer batch still open, cells are refreshed and no event is raised.
            _batch = Math.Max(0, _batch - 1)
            If raise Then Updated()
        End Sub

        Public Function GetCurrentFilter() As String
            ' Each non-empty condition is wrapped in parentheses so a range's own "and" stays
            ' grouped: a text and a range field give "(a like '%x%') and (b >= 1 and b <= 5)".
            Return String.Join(" and ", _fields.Select(Function(f) f.GetFilter()).Where(Function(s) s <> "").Select(Function(s) "(" & s & ")"))
        End Function

        Public Function GetField(column As String) As Field
            ' Case-insensitive; Nothing when no field was added for the column.
            Return _fields.Find(Function(f) String.Equals(f.Column, column, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function Add(Of T As Field)(f As T, editable As Boolean) As T
            ' Adding a second field for a column replaces the first in the list and moves the
            ' column's condition to the end of the filter.
            _fields.RemoveAll(Function(x) String.Equals(x.Column, f.Column, StringComparison.OrdinalIgnoreCase))
            _fields.Add(f)
            f.Cell = Row.Cells.Cast(Of Cell).FirstOrDefault(Function(c) String.Equals(c.FieldName, f.Column, StringComparison.OrdinalIgnoreCase))
            If f.Cell IsNot Nothing Then
                f.Cell.ReadOnly = Not editable
                ' Text and integer fields are typed into the cell; boolean and range fields keep
                ' it read-only and open their editor on a click.
                If editable Then
                    AddHandler f.Cell.ValueChanged, Sub() Typed(f)
                Else
                    AddHandler f.Cell.Click, Sub() Clicked(f)
                End If
            End If
            ' Shows the new field's text and raises FilterUpdated unless a batch is open.
            Updated()
            Return f
        End Function

        Public Function AddTextField(column As String, expression As String) As TextField
            Return Add(New TextField(column, expression), True)
        End Function

        Public Function AddDirectInteger(column As String, expression As String) As IntegerField
            Return Add(New IntegerField(column, expression), True)
        End Function

        Public Function AddBoolean(column As String, expression As String) As BooleanField
            Return Add(New BooleanField(column, expression), False)
        End Function

        Public Function AddRangeDate(column As String, expression As String) As DateRangeField
            Return Add(New DateRangeField(column, expression), False)
        End Function

        Public Function AddRangeDouble(column As String, expression As String) As DoubleRangeField
            Return Add(New DoubleRangeField(column, expression), False)
        End Function

        ''' <summary>Applies the date range set in code on the field of that column.</summary>
        Public Sub ChangeDate(column As String)
            Updated()
        End Sub

        Public Sub ChangeDouble(column As String)
            ' Updated redisplays every field and raises FilterUpdated unless inside a batch, so
            ' the caller must set the field's properties first.
            Updated()
        End Sub

        Public Sub ChangeInteger(column As String, value As Integer)
            ' A column with no field makes DirectCast give Nothing and the assignment throw
            ' NullReferenceException; a field of another kind throws InvalidCastException.
            DirectCast(GetField(column), IntegerField).Value = value
            Updated()
        End Sub

        Private Sub Updated()
            _showing = True
            ' Every field is redisplayed, not only the changed one, so values set in code also
            ' reach their cells.
            For Each f In _fields
                If f.Cell IsNot Nothing Then f.Cell.Value = f.DisplayText()
            Next
            _showing = False
            If _batch = 0 Then RaiseEvent FilterUpdated(Me)
        End Sub

        Private Sub Typed(f As Field)
            ' Skips the ValueChanged events caused by Updated's own writes, which would otherwise
            ' recurse.
            If _showing Then Return
            Dim s = Convert.ToString(f.Cell.Value)
            ' Only text and integer fields are wired to ValueChanged, so any other field reaching
            ' here is an IntegerField.
            If TypeOf f Is TextField Then
                DirectCast(f, TextField).Value = s
            Else
                Dim n As Integer
                ' Unparsable text such as "12a" clears the value, and Updated then writes "" back,
                ' wiping the typing; " 42 " parses and is shown as "42".
                DirectCast(f, IntegerField).Value = If(Integer.TryParse(s, n), n, CType(Nothing, Integer?))
            End If
            Updated()
        End Sub

        Private Sub Clicked(f As Field)
            If TypeOf f Is BooleanField Then
                Dim b = DirectCast(f, BooleanField)
                ' Steps unset, yes, no, then unset again.
                b.Value = If(Not b.Value.HasValue, True, If(b.Value.Value, False, CType(Nothing, Boolean?)))
                Updated()
            ElseIf TypeOf f Is DateRangeField Then
                Dim d = DirectCast(f, DateRangeField)
                ' The picker's MinDate is the later of the field's Min and the lowest date the
                ' picker allows; Clamp replaces a stored value below either with today, such as an
                ' unset ValueMin.
                Dim lo = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .MinDate = Max(d.Min, DateTimePicker.MinimumDateTime), .Value = Clamp(d.ValueMin, d.Min)}
                Dim hi = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .MinDate = lo.MinDate, .Value = Clamp(d.ValueMax.Date, d.Min)}
                ShowRange(f, d.HaveMin, d.HaveMax, lo, hi, Sub(hm, hx)
                                                               d.HaveMin = hm : d.HaveMax = hx
                                                               d.ValueMin = lo.Value.Date : d.ValueMax = hi.Value.Date
                                                           End Sub)
            ElseIf TypeOf f Is DoubleRangeField Then
                Dim d = DirectCast(f, DoubleRangeField)
                ' The value is clamped into [Min, Max] before being given to the NumericUpDown.
                Dim mk = Function(v As Double) New NumericUpDown With {.DecimalPlaces = 2, .Minimum = CDec(d.Min), .Maximum = CDec(d.Max), .Value = CDec(Math.Min(d.Max, Math.Max(d.Min, v)))}
                ' Both editors share the field's limits, so a minimum above the maximum is not
                ' prevented here.
                Dim lo = mk(d.ValueMin), hi = mk(d.ValueMax)
                ShowRange(f, d.HaveMin, d.HaveMax, lo, hi, Sub(hm, hx)
                                                               d.HaveMin = hm : d.HaveMax = hx
                                                               d.ValueMin = lo.Value : d.ValueMax = hi.Value
                                                           End Sub)
            End If
        End Sub

        Private Shared Function Max(a As Date, b As Date) As Date
            Return If(a > b, a, b)
        End Function

        Private Shared Function Clamp(v As Date, min As Date) As Date
            ' Returns today for a value below either limit, such as Date.MinValue in a range never
            ' set.
            If v < min OrElse v < DateTimePicker.MinimumDateTime Then Return Today
            Return v
        End Function

        ''' <summary>A drop-down under the cell with "from" and "to" editors, each with a check box to use it.</summary>
        Private Sub ShowRange(f As Field, haveMin As Boolean, haveMax As Boolean, lo As Control, hi As Control, apply As Action(Of Boolean, Boolean))
            ' With two columns the controls fill rows in order: check box and editor for "с", the
            ' same for "по", then OK.
            Dim p As New TableLayoutPanel With {.ColumnCount = 2, .AutoSize = True, .Padding = New Padding(4)}
            Dim cLo As New CheckBox With {.Text = "с", .Checked = haveMin, .AutoSize = True}
            Dim cHi As New CheckBox With {.Text = "по", .Checked = haveMax, .AutoSize = True}
            Dim ok As New Button With {.Text = "OK", .AutoSize = True}
            p.Controls.AddRange({cLo, lo, cHi, hi, ok})
            ' AutoClose lets a click elsewhere close the drop-down without calling apply, leaving
            ' the field unchanged.
            Dim dd As New ToolStripDropDown With {.AutoClose = True}
            dd.Items.Add(New ToolStripControlHost(p) With {.AutoSize = True})
            AddHandler ok.Click, Sub()
                                     ' Apply first, then Updated, so the cell text and
                                     ' FilterUpdated reflect the new bounds.
                                     apply(cLo.Checked, cHi.Checked)
                                     dd.Close()
                                     Updated()
                                 End Sub
            ' Opened at the mouse position translated into the grid's coordinates.
            dd.Show(_grid, _grid.PointToClient(Cursor.Position))
        End Sub
    End Class
End Namespace
