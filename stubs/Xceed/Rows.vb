' Stand-in for the Xceed Grid for WinForms, written from its callers in this suite: rows.
Imports Xceed.Grid.Collections

Namespace Xceed.Grid
    ''' <summary>A visible/width setting of a part of the grid (row selector pane, side margin, splitter).</summary>
    Public Class PaneSettings
        Private _visible As Boolean = True, _width As Integer
        Private ReadOnly _changed As Action
        Friend Sub New(width As Integer, changed As Action)
            _width = width : _changed = changed
        End Sub
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : _changed?.Invoke()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : _changed?.Invoke()
            End Set
        End Property
        Friend ReadOnly Property Shown As Integer
            Get
                Return If(_visible, _width, 0)
            End Get
        End Property
    End Class

    Public Class Row
        Inherits VisualGridElement
        Friend Owner As GridElement
        Friend _height As Integer?
        Private _min As Integer
        Public Property AutoHeightMode As AutoHeightMode
        Public Property CanBeCurrent As Boolean = True
        Private _selectable As Boolean?
        ''' <summary>Data rows can be selected unless told otherwise; other rows only when told so.</summary>
        Public Property CanBeSelected As Boolean
            Get
                Return If(_selectable, TypeOf Me Is DataRow)
            End Get
            Set(value As Boolean)
                _selectable = value
            End Set
        End Property
        Friend LastHeight As Integer

        Public Property MinHeight As Integer
            Get
                Return _min
            End Get
            Set(value As Integer)
                _min = value : Changed()
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return If(_height, If(LastHeight > 0, LastHeight, Math.Max(_min, Font.Height + 6)))
            End Get
            Set(value As Integer)
                _height = value : Changed()
            End Set
        End Property

        ''' <summary>The grid (master or detail) the row belongs to.</summary>
        Public ReadOnly Property ParentGrid As DetailGrid
            Get
                Dim o = Owner
                If TypeOf o Is Group Then o = DirectCast(o, Group).Owner
                Return TryCast(o, DetailGrid)
            End Get
        End Property
        Public ReadOnly Property GridControl As GridControl
            Get
                Return FindGrid()
            End Get
        End Property
        ''' <summary>The detail grid holding the row, or the grid control for rows of the master grid.</summary>
        Public ReadOnly Property AmbientParent As Object
            Get
                Dim p = ParentGrid
                Return If(p Is Nothing OrElse p.ParentDataRow Is Nothing, CObj(FindGrid()), p)
            End Get
        End Property
        Public ReadOnly Property IsSelected As Boolean
            Get
                Dim g = FindGrid()
                Return g IsNot Nothing AndAlso g.SelectedRows.Contains(Me)
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Dim d = TryCast(Me, DataRow)
                Return If(d Is Nothing OrElse ParentGrid Is Nothing, -1, ParentGrid.DataRows.IndexOf(d))
            End Get
        End Property

        Public Sub Remove()
            Dim g = FindGrid()
            Dim d = TryCast(Me, DataRow)
            If d IsNot Nothing AndAlso ParentGrid IsNot Nothing Then ParentGrid.DataRows.Remove(d) Else g?.RemoveFixedRow(Me)
        End Sub
        Public Sub BringIntoView()
            FindGrid()?.ScrollIntoView(Me)
        End Sub

        Friend Overrides Function FindGrid() As GridControl
            Return Owner?.FindGrid()
        End Function
        Friend Overrides Iterator Function AmbientChain() As IEnumerable(Of VisualGridElement)
            Yield Me
            Dim o = TryCast(Owner, VisualGridElement)
            If o IsNot Nothing Then
                For Each e In o.AmbientChain()
                    Yield e
                Next
            End If
        End Function

        Friend Sub CopyLook(t As Row)
            _back = t._back : _fore = t._fore : _font = t._font : _wrap = t._wrap : _trim = t._trim
            _valign = t._valign : _halign = t._halign : _ro = t._ro
            _min = t._min : _height = t._height : AutoHeightMode = t.AutoHeightMode
            CanBeCurrent = t.CanBeCurrent : _selectable = t._selectable
        End Sub
    End Class

    Public Class CellRow
        Inherits Row
        Private _editing As Boolean
        Public ReadOnly Property Cells As New CellList With {.Added = Sub(c) c.SetParent(Me)}

        Friend Function CellFor(fieldName As String) As Cell
            Return Cells.Items.Find(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Holds back the grid's relayout until EndEdit.</summary>
        Public Sub BeginEdit()
            If _editing Then Return
            _editing = True
            FindGrid()?.BeginInit()
        End Sub
        ''' <summary>Commits a cell edit under way in this row and shows the row's values.</summary>
        Public Sub EndEdit()
            Dim g = FindGrid()
            If g IsNot Nothing AndAlso g.EditedCell IsNot Nothing AndAlso g.EditedCell.ParentRow Is Me Then g.StopEdit(True)
            If _editing Then
                _editing = False
                g?.EndInit()
            Else
                Changed()
            End If
        End Sub

        Friend Function CloneRow() As CellRow
            Dim r = DirectCast(Activator.CreateInstance(Me.GetType()), CellRow)
            r.CopyLook(Me)
            For Each c In Cells
                r.Cells.Add(c.CloneFor(r))
            Next
            Return r
        End Function
    End Class

    Public Class DataRow
        Inherits CellRow
        Private _plus As ShowPlusMinus
        Public ReadOnly Property DetailGrids As New GridList(Of DetailGrid)
        Public ReadOnly Property RowSelector As New PaneSettings(0, AddressOf Changed)

        Public Property ShowPlusMinus As ShowPlusMinus
            Get
                Return _plus
            End Get
            Set(value As ShowPlusMinus)
                _plus = value : Changed()
            End Set
        End Property

        ''' <summary>Show (the default) offers the box until an expanded detail grid turns out empty.</summary>
        Friend ReadOnly Property HasPlusMinus As Boolean
            Get
                If DetailGrids.Count = 0 OrElse _plus = ShowPlusMinus.Never Then Return False
                Return _plus = ShowPlusMinus.Always OrElse DetailGrids.Items.Exists(Function(d) d.Collapsed OrElse d.DataRows.Count > 0)
            End Get
        End Property
    End Class

    Public Class ValueRow : Inherits CellRow
    End Class

    Public Class SummaryRow : Inherits CellRow
    End Class

    Public Class ColumnManagerRow : Inherits CellRow
        Public Property AllowSort As Boolean = True
    End Class

    ''' <summary>A row where a new data row is typed; committing it adds the row to the grid and raises RowInserted.</summary>
    Public Class InsertionRow : Inherits CellRow
        Public Event RowInserted As RowInsertedEventHandler
        Friend Dirty As Boolean

        Friend Sub Commit()
            If Not Dirty Then Return
            Dirty = False
            Dim grid = If(ParentGrid, FindGrid()?.Master)
            Dim r = grid.DataRows.AddNew()
            For Each c In Cells
                Dim t = r.CellFor(c.FieldName)
                If t IsNot Nothing Then t.Value = c.Value : t.Tag = c.Tag
                c.SetValueQuiet(Nothing)
            Next
            RaiseEvent RowInserted(Me, New RowInsertedEventArgs(r))
            Changed()
        End Sub
    End Class

    Public Class GroupByRow : Inherits Row
        Public Property NoGroupText As String
    End Class

    Public Class GroupManagerRow : Inherits Row
        Public Property TitleFormat As String = "%ColumnTitle%: %GroupTitle%"
    End Class

    Public Class TextRow : Inherits Row
        Public Property Text As String
    End Class
End Namespace
