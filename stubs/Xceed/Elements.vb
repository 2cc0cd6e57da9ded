' Stand-in for the Xceed Grid for WinForms, written from its callers in this suite:
' grid elements with ambient (inherited) appearance, columns and cells.
Imports Xceed.Grid.Collections
Imports Xceed.Grid.Viewers

Namespace Xceed.Grid
    Public Class GridElement
        Inherits Component
        Implements ISupportInitialize
        Private _visible As Boolean = True
        Friend _ro As Boolean?
        Public Property Tag As Object

        Public Overridable Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value : Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return If(_ro, AmbientReadOnly())
            End Get
            Set(value As Boolean)
                _ro = value : Changed()
            End Set
        End Property

        Friend _valign As VerticalAlignment?
        Public Property VerticalAlignment As VerticalAlignment
            Get
                Return If(_valign, AmbientVerticalAlignment())
            End Get
            Set(value As VerticalAlignment)
                _valign = value : Changed()
            End Set
        End Property
        Friend Overridable Function AmbientVerticalAlignment() As VerticalAlignment
            Return VerticalAlignment.Top
        End Function

        Friend Overridable Function AmbientReadOnly() As Boolean
            Dim g = FindGrid()
            Return g IsNot Nothing AndAlso g.ReadOnly
        End Function

        ''' <summary>The grid control showing this element, if any.</summary>
        Friend Overridable Function FindGrid() As GridControl
            Return Nothing
        End Function

        Friend Sub Changed()
            If Not _initializing Then FindGrid()?.Relayout()
        End Sub

        Private _initializing As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False : Changed()
        End Sub
    End Class

    ''' <summary>An element with appearance; unset values come from the next element of AmbientChain
    ''' (a cell: its row, its column, then the row's grid), then from the grid control.</summary>
    Public Class VisualGridElement
        Inherits GridElement
        Friend _back As Color?, _fore As Color?, _font As Font, _wrap As Boolean?, _trim As StringTrimming?
        Friend _halign As HorizontalAlignment?
        Public Property AccessibleName As String

        ''' <summary>Where the element was last drawn, in grid client coordinates.</summary>
        Public Property Bounds As Rectangle

        Friend Overridable Iterator Function AmbientChain() As IEnumerable(Of VisualGridElement)
            Yield Me
        End Function

        Private Function Amb(Of T)(pick As Func(Of VisualGridElement, Object), fallback As Func(Of GridControl, T), dflt As T) As T
            For Each e In AmbientChain()
                Dim v = pick(e)
                If v IsNot Nothing Then Return CType(v, T)
            Next
            Dim g = FindGrid()
            Return If(g Is Nothing, dflt, fallback(g))
        End Function

        Friend Overrides Function AmbientReadOnly() As Boolean
            For Each e In AmbientChain()
                If e IsNot Me AndAlso e._ro.HasValue Then Return e._ro.Value
            Next
            Return MyBase.AmbientReadOnly()
        End Function

        Public Property BackColor As Color
            Get
                Return Amb(Function(e) e._back, Function(g) SystemColors.Window, SystemColors.Window)
            End Get
            Set(value As Color)
                _back = If(value.IsEmpty, Nothing, CType(value, Color?)) : Changed()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return Amb(Function(e) e._fore, Function(g) g.ForeColor, SystemColors.WindowText)
            End Get
            Set(value As Color)
                _fore = If(value.IsEmpty, Nothing, CType(value, Color?)) : Changed()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Amb(Function(e) e._font, Function(g) g.Font, Control.DefaultFont)
            End Get
            Set(value As Font)
                _font = value : Changed()
            End Set
        End Property
        Public Property WordWrap As Boolean
            Get
                Return Amb(Function(e) e._wrap, Function(g) g.WordWrap, True)
            End Get
            Set(value As Boolean)
                _wrap = value : Changed()
            End Set
        End Property
        Public Property Trimming As StringTrimming
            Get
                Return Amb(Function(e) e._trim, Function(g) g.Trimming, StringTrimming.Character)
            End Get
            Set(value As StringTrimming)
                _trim = value : Changed()
            End Set
        End Property
        Friend Overrides Function AmbientVerticalAlignment() As VerticalAlignment
            For Each e In AmbientChain()
                If e IsNot Me AndAlso e._valign.HasValue Then Return e._valign.Value
            Next
            Return MyBase.AmbientVerticalAlignment()
        End Function
        Public Event Paint As GridPaintEventHandler
        Friend Sub RaisePaint(sender As Object, e As GridPaintEventArgs)
            PaintEvent?.Invoke(sender, e)
        End Sub
        Friend Sub ClearPaint()
            PaintEvent = Nothing
        End Sub
        Public Property HorizontalAlignment As HorizontalAlignment
            Get
                Return Amb(Function(e) e._halign, Function(g) HorizontalAlignment.Left, HorizontalAlignment.Left)
            End Get
            Set(value As HorizontalAlignment)
                _halign = value : Changed()
            End Set
        End Property
        Public Sub ResetBackColor()
            BackColor = Color.Empty
        End Sub
        Public Sub ResetForeColor()
            ForeColor = Color.Empty
        End Sub
        Public Sub ResetFont()
            Font = Nothing
        End Sub
    End Class

    Public Class Column
        Inherits VisualGridElement
        Private _width As Integer = 80, _index As Integer, _sort As SortDirection
        Friend Owner As DetailGrid
        Public Property Title As String
        Public Property FormatSpecifier As String
        Public Property NullText As String
        Public Property MinWidth As Integer = 5
        Public Property MaxWidth As Integer = Integer.MaxValue
        Public Property Fixed As Boolean
        Public Property CanBeGrouped As Boolean = True
        Public Property CanBeSorted As Boolean = True
        Public Property CellEditorManager As Editors.TextEditor
        Public Property CellViewerManager As CellViewerManager
        Private _field As String, _type As Type = GetType(Object)
        Public ReadOnly Property FieldName As String
            Get
                Return _field
            End Get
        End Property
        Public ReadOnly Property DataType As Type
            Get
                Return _type
            End Get
        End Property
        Public Event SortDirectionChanged As EventHandler

        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, dataType As Type)
            Initialize(fieldName, dataType)
        End Sub
        Public Sub Initialize(fieldName As String, dataType As Type)
            _field = fieldName : _type = If(dataType, GetType(Object))
            If Not _halign.HasValue AndAlso IsNumber(_type) Then _halign = HorizontalAlignment.Right
        End Sub
        Friend Shared Function IsNumber(t As Type) As Boolean
            Return Type.GetTypeCode(t) >= TypeCode.SByte AndAlso Type.GetTypeCode(t) <= TypeCode.Decimal
        End Function

        Friend Overrides Function FindGrid() As GridControl
            Return Owner?.FindGrid()
        End Function

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(MinWidth, Math.Min(MaxWidth, value)) : Changed()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value : Changed()
            End Set
        End Property
        Public Property SortDirection As SortDirection
            Get
                Return _sort
            End Get
            Set(value As SortDirection)
                If value = _sort Then Return
                _sort = value
                If Owner IsNot Nothing Then
                    If value = SortDirection.None Then Owner.SortedColumns.Remove(Me) Else Owner.SortedColumns.Add(Me)
                End If
                RaiseEvent SortDirectionChanged(Me, EventArgs.Empty)
                Changed()
            End Set
        End Property
    End Class

    Public Class Cell
        Inherits VisualGridElement
        Private _value As Object
        Friend Template As Cell
        Public Property NullText As String
        Public Property FormatSpecifier As String
        Public Property ErrorDescription As String
        Public Property CellViewerManager As CellViewerManager
        Private _field As String, _row As CellRow
        Public ReadOnly Property FieldName As String
            Get
                Return _field
            End Get
        End Property
        Public ReadOnly Property ParentRow As CellRow
            Get
                Return _row
            End Get
        End Property

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event DragOver As DragEventHandler
        Public Event EnteringEdit As EnteringEditEventHandler
        Public Event LeavingEdit As LeavingEditEventHandler
        Public Event EditLeft As EditLeftEventHandler
        Public Event ValueChanged As EventHandler
        Public Event ValidationError As CellValidationErrorEventHandler

        Public Sub Initialize(fieldName As String)
            _field = fieldName
        End Sub
        Friend Sub SetValueQuiet(v As Object)
            _value = v
        End Sub

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                ' As Xceed does, a value is converted to its column's data type (10 into a Decimal column is 10D).
                Dim t = ParentColumn?.DataType
                If TypeOf value Is IConvertible AndAlso Not TypeOf value Is String AndAlso t IsNot Nothing AndAlso t IsNot GetType(Object) AndAlso Not t.IsInstanceOfType(value) Then
                    Try : value = Convert.ChangeType(value, t) : Catch : End Try
                End If
                If Equals(value, _value) Then Return
                _value = value
                Fire(Sub(c) c.ValueChangedEvent?.Invoke(Me, EventArgs.Empty))
                Changed()
            End Set
        End Property

        Public ReadOnly Property ParentColumn As Column
            Get
                Return ParentGrid?.Columns(FieldName)
            End Get
        End Property
        Public ReadOnly Property ParentGrid As DetailGrid
            Get
                Return ParentRow?.ParentGrid
            End Get
        End Property
        Public ReadOnly Property IsCurrent As Boolean
            Get
                Dim g = FindGrid()
                Return g IsNot Nothing AndAlso g.CurrentCell Is Me
            End Get
        End Property
        Public ReadOnly Property IsBeingEdited As Boolean
            Get
                Dim g = FindGrid()
                Return g IsNot Nothing AndAlso g.EditedCell Is Me
            End Get
        End Property
        Public Sub EnterEdit()
            FindGrid()?.StartEdit(Me, Nothing)
        End Sub
        Public Sub LeaveEdit(commit As Boolean)
            If IsBeingEdited Then FindGrid().StopEdit(commit)
        End Sub

        Friend Overrides Function FindGrid() As GridControl
            Return ParentRow?.FindGrid()
        End Function
        ' A column's own ReadOnly decides for its cells before the row's: an editable column in a read-only row template.
        Friend Overrides Function AmbientReadOnly() As Boolean
            Return If(ParentColumn?._ro, MyBase.AmbientReadOnly())
        End Function
        Friend Overrides Iterator Function AmbientChain() As IEnumerable(Of VisualGridElement)
            Yield Me
            If ParentRow IsNot Nothing Then Yield ParentRow
            If ParentColumn IsNot Nothing Then Yield ParentColumn
            If ParentRow IsNot Nothing Then
                For Each e In ParentRow.AmbientChain().Skip(1)
                    Yield e
                Next
            End If
        End Function
        Friend Sub SetParent(row As CellRow)
            _row = row
        End Sub

        ''' <summary>A copy of this template cell for a new row; events wired on the template fire for the copy too.</summary>
        Friend Function CloneFor(row As CellRow) As Cell
            Dim c = DirectCast(MemberwiseClone(), Cell)
            c.Template = Me : c._row = row
            c.ClickEvent = Nothing : c.DoubleClickEvent = Nothing : c.MouseDownEvent = Nothing : c.MouseUpEvent = Nothing
            c.KeyUpEvent = Nothing : c.KeyPressEvent = Nothing : c.DragOverEvent = Nothing
            c.EnteringEditEvent = Nothing : c.LeavingEditEvent = Nothing : c.EditLeftEvent = Nothing
            c.ValueChangedEvent = Nothing : c.ValidationErrorEvent = Nothing : c.ClearPaint()
            Return c
        End Function

        ''' <summary>Runs an event raiser for this cell and for each template it was copied from.</summary>
        Friend Sub Fire(raise As Action(Of Cell))
            Dim c = Me
            Do While c IsNot Nothing
                raise(c)
                c = c.Template
            Loop
        End Sub
        Friend Sub OnClick(e As EventArgs)
            Fire(Sub(c) c.ClickEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnDoubleClick(e As EventArgs)
            Fire(Sub(c) c.DoubleClickEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnMouseDown(e As MouseEventArgs)
            Fire(Sub(c) c.MouseDownEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnMouseUp(e As MouseEventArgs)
            Fire(Sub(c) c.MouseUpEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnKeyUp(e As KeyEventArgs)
            Fire(Sub(c) c.KeyUpEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnKeyPress(e As KeyPressEventArgs)
            Fire(Sub(c) c.KeyPressEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnDragOver(e As DragEventArgs)
            Fire(Sub(c) c.DragOverEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnEnteringEdit(e As EnteringEditEventArgs)
            Fire(Sub(c) c.EnteringEditEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnLeavingEdit(e As LeavingEditEventArgs)
            Fire(Sub(c) c.LeavingEditEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnEditLeft(e As EditLeftEventArgs)
            Fire(Sub(c) c.EditLeftEvent?.Invoke(Me, e))
        End Sub
        Friend Sub OnValidationError(e As CellValidationErrorEventArgs)
            Fire(Sub(c) c.ValidationErrorEvent?.Invoke(Me, e))
        End Sub

        Friend Overridable Function DisplayText() As String
            Dim v = Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return If(NullText, ParentColumn?.NullText)
            Dim fmt = If(FormatSpecifier, ParentColumn?.FormatSpecifier)
            If Not String.IsNullOrEmpty(fmt) AndAlso TypeOf v Is IFormattable Then
                Try
                    Return DirectCast(v, IFormattable).ToString(fmt, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return v.ToString()
        End Function

        Friend Sub PaintText(e As GridPaintEventArgs)
            Dim r = e.DisplayRectangle
            If TypeOf Value Is Boolean Then
                Dim s = Math.Min(13, r.Height - 2)
                ControlPaint.DrawCheckBox(e.Graphics, AlignRect(r, s, s), If(CBool(Value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf TypeOf Value Is Image Then
                Dim img = DirectCast(Value, Image)
                e.Graphics.DrawImage(img, AlignRect(r, Math.Min(img.Width, r.Width), Math.Min(img.Height, r.Height)))
            Else
                r.Inflate(-2, -1)
                TextRenderer.DrawText(e.Graphics, DisplayText(), Font, r, PaintForeColor, TextFlags())
            End If
        End Sub

        Private Function AlignRect(r As Rectangle, w As Integer, h As Integer) As Rectangle
            Dim x = If(HorizontalAlignment = HorizontalAlignment.Left, r.X + 2, If(HorizontalAlignment = HorizontalAlignment.Right, r.Right - w - 2, r.X + (r.Width - w) \ 2))
            Return New Rectangle(x, r.Y + (r.Height - h) \ 2, w, h)
        End Function

        Friend PaintForeColor As Color

        Friend Function TextFlags() As TextFormatFlags
            Dim f = TextFormatFlags.NoPrefix
            f = f Or If(WordWrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
            If Trimming <> StringTrimming.None AndAlso Trimming <> StringTrimming.Character Then f = f Or If(Trimming = StringTrimming.EllipsisPath, TextFormatFlags.PathEllipsis, TextFormatFlags.EndEllipsis)
            f = f Or If(HorizontalAlignment = HorizontalAlignment.Center, TextFormatFlags.HorizontalCenter, If(HorizontalAlignment = HorizontalAlignment.Right, TextFormatFlags.Right, TextFormatFlags.Left))
            Select Case VerticalAlignment
                Case VerticalAlignment.Top : f = f Or TextFormatFlags.Top
                Case Else : f = f Or TextFormatFlags.VerticalCenter
            End Select
            Return f
        End Function

        Friend Function MeasureHeight(g As Graphics, width As Integer) As Integer
            If TypeOf Value Is Image Then Return DirectCast(Value, Image).Height + 2
            Return TextRenderer.MeasureText(g, If(DisplayText(), "") & " ", Font, New Size(Math.Max(width - 4, 1), 0), TextFlags()).Height + 2
        End Function

        ''' <summary>Paints the cell in r (grid client coordinates), then raises Paint with the cell's origin at (0,0).</summary>
        Friend Overridable Sub PaintCell(g As Graphics, r As Rectangle, back As Color, fore As Color)
            Bounds = r
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
            PaintForeColor = fore
            Dim state = g.Save()
            g.SetClip(r, Drawing2D.CombineMode.Intersect)
            g.TranslateTransform(r.X, r.Y)
            Dim e As New GridPaintEventArgs(g, New Rectangle(0, 0, r.Width, r.Height))
            Dim viewer = If(CellViewerManager, If(ParentColumn?.CellViewerManager, DefaultViewer))
            viewer.Paint(Me, e)
            Fire(Sub(c) c.RaisePaint(Me, e))
            g.Restore(state)
        End Sub
        Friend Shared ReadOnly DefaultViewer As New CellViewerManager

        Friend Function FittedHeight(g As Graphics, width As Integer, mode As AutoHeightMode) As Integer
            Return If(CellViewerManager, If(ParentColumn?.CellViewerManager, DefaultViewer)).FittedHeight(Me, mode, width, g)
        End Function
    End Class

    Public Class DataCell : Inherits Cell
    End Class

    Public Class ValueCell : Inherits Cell
    End Class

    Public Class InsertionCell : Inherits Cell
    End Class

    Public Class ColumnManagerCell : Inherits Cell
        Friend Overrides Function DisplayText() As String
            Return ParentColumn?.Title
        End Function
    End Class

    ''' <summary>Shows StatFunction computed over the data rows of the grid or group the summary row is drawn for.</summary>
    Public Class SummaryCell : Inherits Cell
        Public Property StatFunction As StatFunction
        Public Property TitleFormat As String

        ''' <summary>
        ''' This stub computes only Count and Sum. Any other StatFunction leaves the cell's value as
        ''' it was. Xceed's summary cells also compute functions such as Average, Minimum and
        ''' Maximum.
        ''' </summary>
        Friend Sub Compute(rows As IEnumerable(Of DataRow))
            Dim field = FieldName
            Select Case StatFunction
                Case StatFunction.Count : SetValueQuiet(rows.Count())
                Case StatFunction.Sum
                    Dim s As Double
                    For Each r In rows
                        Dim c = r.Cells.Items.Find(Function(x) String.Equals(x.FieldName, field, StringComparison.OrdinalIgnoreCase))
                        If c IsNot Nothing AndAlso c.Value IsNot Nothing AndAlso IsNumeric(c.Value) Then s += CDbl(c.Value)
                    Next
                    SetValueQuiet(s)
            End Select
        End Sub
        Friend Overrides Function DisplayText() As String
            If StatFunction = StatFunction.None Then Return TitleFormat
            Return MyBase.DisplayText()
        End Function
    End Class
End Namespace
