' Stand-in for the Xceed Grid for WinForms, written from its callers in this suite:
' enums, event args, licence key, lists, text editor and cell viewer.
Namespace Xceed.Grid
    Public Enum VerticalAlignment
        Top = 0
        Center = 1
        Stretch = 3
        Middle = Center
        [Default] = Center
    End Enum

    Public Enum HorizontalAlignment
        Left = 0
        Center = 1
        Right = 2
        Far = Right
    End Enum

    Public Enum SortDirection
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum StatFunction
        None = 0
        Count = 3
        Sum = 4
        Total = Sum
    End Enum

    Public Enum ShowPlusMinus
        Show = 0
        Always = 1
        Never = 2
        Hide = Never
        [True] = Always
    End Enum

    ''' <summary>None keeps rows at their (min) height; every other mode grows a row to fit its content.</summary>
    Public Enum AutoHeightMode
        None = 0
        Minimum = 1
        MinHeight = 1
        MinRowHeight = 1
        Limited = 1
        HeaderCellsHeight = 1
        AllContent = 2
        AllVisibleCells = 2
        AllowCellsToShrink = 2
        Automatic = 2
        BestFit = 2
        Both = 2
        ColumnContent = 2
        CurrentCell = 2
        DisplayContent = 2
        Dynamic = 2
        Fill = 2
        Grow = 2
        Row = 2
        Rows = 2
        VisibleCells = 2
        VisibleCellsWidth = 2
        Word = 2
        WordWrap = 2
        Wrap = 2
        Wrapped = 2
    End Enum

    <Flags> Public Enum ErrorBehaviors
        None = 0
        ShowDisplayErrors = 256
    End Enum

    Public NotInheritable Class Licenser
        Public Shared Property LicenseKey As String
    End Class

    Public Class EditLeftEventArgs : Inherits EventArgs
        Public Sub New(commited As Boolean)
            Me.Commited = commited
        End Sub
        Public ReadOnly Property Commited As Boolean
    End Class

    Public Class EnteringEditEventArgs : Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Class LeavingEditEventArgs : Inherits EventArgs
        Public Sub New(newValue As Object)
            Me.NewValue = newValue
        End Sub
        Public Property Cancel As Boolean
        Public ReadOnly Property NewValue As Object
    End Class

    Public Class RowInsertedEventArgs : Inherits EventArgs
        Public Sub New(row As DataRow)
            DataRow = row
        End Sub
        Public ReadOnly Property DataRow As DataRow
    End Class

    Public Class CellValidationErrorEventArgs : Inherits EventArgs
    End Class

    ''' <summary>Graphics is translated so that (0,0) is the cell's top-left corner.</summary>
    Public Class GridPaintEventArgs : Inherits EventArgs
        Public Sub New(g As Graphics, rect As Rectangle)
            Graphics = g
            DisplayRectangle = rect
        End Sub
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property DisplayRectangle As Rectangle
    End Class

    Public Delegate Sub EditLeftEventHandler(sender As Object, e As EditLeftEventArgs)
    Public Delegate Sub EnteringEditEventHandler(sender As Object, e As EnteringEditEventArgs)
    Public Delegate Sub LeavingEditEventHandler(sender As Object, e As LeavingEditEventArgs)
    Public Delegate Sub RowInsertedEventHandler(sender As Object, e As RowInsertedEventArgs)
    Public Delegate Sub CellValidationErrorEventHandler(sender As Object, e As CellValidationErrorEventArgs)
    Public Delegate Sub GridPaintEventHandler(sender As Object, e As GridPaintEventArgs)
End Namespace

Namespace Xceed.UI
    Public Enum UIStyle
        System = 0
        Office2010 = 1
    End Enum
End Namespace

Namespace Xceed.Utils.Collections
    Public MustInherit Class ListBase
        Implements IEnumerable
        Public MustOverride ReadOnly Property Count As Integer
        Protected MustOverride Function GetItems() As IEnumerator
        Private Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetItems()
        End Function
    End Class
End Namespace

Namespace Xceed.Grid.Collections
    ''' <summary>The grid's lists; the owner hears of every insertion and removal.</summary>
    Public Class GridList(Of T)
        Inherits Xceed.Utils.Collections.ListBase
        Implements IEnumerable(Of T)
        Friend ReadOnly Items As New List(Of T)
        Friend Added As Action(Of T)
        Friend Removed As Action(Of T)
        Friend Unique As Boolean = True

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return Items(index)
            End Get
        End Property
        Public Overridable Sub Add(item As T)
            Insert(Items.Count, item)
        End Sub
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items
                Add(i)
            Next
        End Sub
        Public Sub Insert(index As Integer, item As T)
            If Unique AndAlso Items.Contains(item) Then Return
            Items.Insert(Math.Min(index, Items.Count), item)
            Added?.Invoke(item)
        End Sub
        Public Sub Remove(item As T)
            If Items.Remove(item) Then Removed?.Invoke(item)
        End Sub
        Public Sub RemoveAt(index As Integer)
            Remove(Items(index))
        End Sub
        Public Sub Clear()
            Dim old = Items.ToArray()
            Items.Clear()
            For Each i In old
                Removed?.Invoke(i)
            Next
        End Sub
        Public Function Contains(item As T) As Boolean
            Return Items.Contains(item)
        End Function
        Public Function IndexOf(item As T) As Integer
            Return Items.IndexOf(item)
        End Function
        Protected Overrides Function GetItems() As IEnumerator
            Return Items.GetEnumerator()
        End Function
        Private Function GetTypedEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class ColumnList : Inherits GridList(Of Column)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As Column
            Get
                Return If(fieldName Is Nothing, Nothing, Items.Find(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property
        Public Overloads Function Contains(fieldName As String) As Boolean
            Return Item(fieldName) IsNot Nothing
        End Function
    End Class

    Public Class CellList : Inherits GridList(Of Cell)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As Cell
            Get
                Dim c = Items.Find(Function(x) String.Equals(x.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Throw New ArgumentException("No cell for field " & fieldName)
                Return c
            End Get
        End Property
    End Class

    ''' <summary>The selected rows; For Each over it gives Object, so callers test each row's type.</summary>
    Public Class SelectedRowList : Inherits GridList(Of Row)
        Public Shadows Function GetEnumerator() As IEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class DataRowList : Inherits GridList(Of DataRow)
        Friend Owner As DetailGrid
        Public Function AddNew() As DataRow
            Return Owner.NewDataRow()
        End Function
    End Class
End Namespace

Namespace Xceed.Grid.DataSources
    ''' <summary>Orders cell values for sorting and grouping: Nothing first, numbers and dates by value, text by culture.</summary>
    Friend Class ValueComparer
        Implements IComparer(Of Object)
        Public Shared ReadOnly Instance As New ValueComparer
        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer(Of Object).Compare
            Dim nx = x Is Nothing OrElse TypeOf x Is DBNull, ny = y Is Nothing OrElse TypeOf y Is DBNull
            If nx OrElse ny Then Return If(nx, If(ny, 0, -1), 1)
            If x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then Return DirectCast(x, IComparable).CompareTo(y)
            If IsNumeric(x) AndAlso IsNumeric(y) AndAlso Not TypeOf x Is String Then Return CDbl(x).CompareTo(CDbl(y))
            Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCultureIgnoreCase)
        End Function
    End Class
End Namespace

Namespace Xceed.Editors
    Public Class Margins
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    Public Enum EnhancedBorderStyle
        None = 0
        Solid = 1
    End Enum

    ''' <summary>In a grid's cell, Enter and Escape end the edit, before the form's accept and cancel buttons, and Tab moves to the next cell.</summary>
    Friend Class CellTextBox : Inherits TextBox
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return (keyData = Keys.Enter OrElse keyData = Keys.Escape OrElse (keyData And Not Keys.Shift) = Keys.Tab) AndAlso TypeOf Parent?.Parent Is Xceed.Grid.GridControl OrElse MyBase.IsInputKey(keyData)
        End Function
    End Class

    ''' <summary>The editing control of a TextEditor: a text box area inside a border, with an optional drop-down button.</summary>
    Public Class WinTextBox
        Inherits Control
        Implements ISupportInitialize
        Private _border As EnhancedBorderStyle = EnhancedBorderStyle.Solid
        Private _padding As New Margins(1, 1, 1, 1)
        Public ReadOnly Property TextBoxArea As TextBox = New CellTextBox With {.BorderStyle = Windows.Forms.BorderStyle.None}
        Public Property DropDownButton As Control
        Public Sub New()
            Controls.Add(TextBoxArea)
        End Sub
        Public Property BorderStyle As EnhancedBorderStyle
            Get
                Return _border
            End Get
            Set(value As EnhancedBorderStyle)
                _border = value : PerformLayout() : Invalidate()
            End Set
        End Property
        Public Property TextPadding As Margins
            Get
                Return _padding
            End Get
            Set(value As Margins)
                _padding = value : PerformLayout()
            End Set
        End Property
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim b = If(_border = EnhancedBorderStyle.None, 0, 1)
            Dim w = Width - _padding.Left - _padding.Right - 2 * b - If(DropDownButton Is Nothing, 0, Height)
            TextBoxArea.SetBounds(b + _padding.Left, b + _padding.Top, Math.Max(w, 1), Math.Max(Height - _padding.Top - _padding.Bottom - 2 * b, 1))
            DropDownButton?.SetBounds(Width - Height, 0, Height, Height)
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _border <> EnhancedBorderStyle.None Then e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class
End Namespace

Namespace Xceed.Grid.Editors
    ''' <summary>Edits a cell as text through its TemplateControl, which the grid lays over the cell.</summary>
    Public Class TextEditor
        Inherits Component
        Public ReadOnly Property TemplateControl As New Xceed.Editors.WinTextBox With {.Visible = False}
    End Class
End Namespace

Namespace Xceed.Grid.Viewers
    ''' <summary>Paints a cell's value: as formatted text, or through a control whose named property takes the value.</summary>
    Public Class CellViewerManager
        Private ReadOnly _control As Control, _property As String
        Public Sub New()
        End Sub
        Public Sub New(control As Control, propertyName As String)
            _control = control : _property = propertyName
        End Sub

        Protected Overridable Sub PaintCellForeground(cell As Cell, e As GridPaintEventArgs, ByRef handled As Boolean)
            If _control Is Nothing Then Return
            _control.GetType().GetProperty(_property).SetValue(_control, cell.Value)
            Dim r = e.DisplayRectangle
            If r.Width < 1 OrElse r.Height < 1 Then Return
            _control.Size = r.Size
            Using bmp As New Bitmap(r.Width, r.Height)
                _control.DrawToBitmap(bmp, New Rectangle(Point.Empty, r.Size))
                e.Graphics.DrawImageUnscaled(bmp, r.Location)
            End Using
            handled = True
        End Sub

        Protected Overridable Function GetFittedHeightCore(cell As Cell, mode As AutoHeightMode, cellDisplayWidth As Integer, graphics As Graphics, printing As Boolean) As Integer
            Return cell.MeasureHeight(graphics, cellDisplayWidth)
        End Function

        Friend Sub Paint(cell As Cell, e As GridPaintEventArgs)
            Dim handled As Boolean
            PaintCellForeground(cell, e, handled)
            If Not handled Then cell.PaintText(e)
        End Sub

        Friend Function FittedHeight(cell As Cell, mode As AutoHeightMode, width As Integer, g As Graphics) As Integer
            Return GetFittedHeightCore(cell, mode, width, g, False)
        End Function
    End Class
End Namespace
