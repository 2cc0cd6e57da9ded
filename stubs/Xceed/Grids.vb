' Stand-in for the Xceed Grid for WinForms, written from its callers in this suite: detail grids and groups.
Imports Xceed.Grid.Collections

Namespace Xceed.Grid
    Public Class GroupBase
        Inherits VisualGridElement
        Friend Owner As GridElement
        Friend Template As GroupBase
        Protected _collapsed As Boolean
        Private ReadOnly _header As GridList(Of Row) = RowList(), _footer As GridList(Of Row) = RowList()
        ''' <summary>Raised for a shown detail grid or group (on it and on its template), not for a template itself.</summary>
        Public Event CollapsedChanged As EventHandler

        Private Function RowList() As GridList(Of Row)
            Return New GridList(Of Row) With {.Added = Sub(r)
                                                          r.Owner = Me
                                                          Changed()
                                                      End Sub, .Removed = Sub(r) Changed()}
        End Function

        Public ReadOnly Property HeaderRows As GridList(Of Row)
            Get
                Return If(Template?.HeaderRows, _header)
            End Get
        End Property
        Public ReadOnly Property FooterRows As GridList(Of Row)
            Get
                Return If(Template?.FooterRows, _footer)
            End Get
        End Property

        Public Overridable Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(value As Boolean)
                If value = _collapsed Then Return
                _collapsed = value
                Dim t = If(Template Is Nothing, Nothing, Me)
                Do While t IsNot Nothing
                    t.CollapsedChangedEvent?.Invoke(Me, EventArgs.Empty)
                    t = t.Template
                Loop
                Changed()
            End Set
        End Property
        Public Sub Expand()
            Collapsed = False
        End Sub
        Public Sub Collapse()
            Collapsed = True
        End Sub

        Friend Overrides Function FindGrid() As GridControl
            Return Owner?.FindGrid()
        End Function
        Friend Overrides Iterator Function AmbientChain() As IEnumerable(Of VisualGridElement)
            Yield Me
            If Template IsNot Nothing Then Yield Template
        End Function
    End Class

    ''' <summary>A grid of data rows: the grid control's master grid, a detail grid template, or a detail grid of one data row.</summary>
    Public Class DetailGrid
        Inherits GroupBase
        Private _rowTemplate As DataRow
        Friend Grid As GridControl
        Private ReadOnly _columns As New ColumnList
        Private ReadOnly _details As New GridList(Of DetailGrid)
        Private ReadOnly _groupTemplates As New GridList(Of Group)
        Private ReadOnly _sorted As New GridList(Of Column)
        Public ReadOnly Property DataRows As New DataRowList
        Private _parentRow As DataRow
        Public ReadOnly Property ParentDataRow As DataRow
            Get
                Return _parentRow
            End Get
        End Property

        Public Sub New()
            DataRows.Owner = Me
            DataRows.Unique = False
            DataRows.Added = Sub(r)
                                 r.Owner = Me
                                 Changed()
                             End Sub
            DataRows.Removed = Sub(r)
                                   FindGrid()?.Forget(r)
                                   Changed()
                               End Sub
            _columns.Added = Sub(c)
                                 c.Owner = Me
                                 If _rowTemplate IsNot Nothing AndAlso Not _rowTemplate.Cells.Any(Function(x) String.Equals(x.FieldName, c.FieldName, StringComparison.OrdinalIgnoreCase)) Then
                                     Dim dc As New DataCell : dc.Initialize(c.FieldName) : _rowTemplate.Cells.Add(dc)
                                 End If
                                 ' The rows already there get the column's cell too: data rows a copy of the template's, the others their own kind.
                                 For Each r In CellRows().Where(Function(x) x.CellFor(c.FieldName) Is Nothing)
                                     Dim t = _rowTemplate?.CellFor(c.FieldName)
                                     If TypeOf r Is DataRow AndAlso t IsNot Nothing Then r.Cells.Add(t.CloneFor(r)) : Continue For
                                     Dim nc As Cell = If(TypeOf r Is ValueRow, New ValueCell, If(TypeOf r Is ColumnManagerRow, New ColumnManagerCell, If(TypeOf r Is SummaryRow, New SummaryCell, If(TypeOf r Is InsertionRow, New InsertionCell, CType(New DataCell, Cell)))))
                                     nc.Initialize(c.FieldName) : r.Cells.Add(nc)
                                 Next
                                 If c.SortDirection <> SortDirection.None Then _sorted.Add(c)
                                 Changed()
                             End Sub
            _columns.Removed = Sub(c)
                                   _sorted.Remove(c)
                                   ' Its cells go with it, the template's too (a column added again gets new ones).
                                   For Each r In CellRows().Append(_rowTemplate).Where(Function(x) x?.CellFor(c.FieldName) IsNot Nothing)
                                       r.Cells.Remove(r.CellFor(c.FieldName))
                                   Next
                                   Changed()
                               End Sub
            _details.Added = Sub(d) d.Owner = Me
            _groupTemplates.Added = Sub(g)
                                g.Owner = Me
                                Changed()
                            End Sub
            _groupTemplates.Removed = Sub(g) Changed()
            _sorted.Added = Sub(c) Changed()
            _sorted.Removed = Sub(c) Changed()
        End Sub

        ''' <summary>The rows holding a cell per column, besides the template: data, header and footer rows, and the grid's fixed rows.</summary>
        Private Function CellRows() As List(Of CellRow)
            Dim rows = DataRows.Items.Cast(Of Row).Concat(HeaderRows.Items).Concat(FooterRows.Items)
            If Grid IsNot Nothing Then rows = rows.Concat(Grid.FixedHeaderRows.Items).Concat(Grid.FixedFooterRows.Items)
            Return rows.OfType(Of CellRow).ToList()
        End Function

        Public ReadOnly Property Columns As ColumnList
            Get
                Return If(DirectCast(Template, DetailGrid)?.Columns, _columns)
            End Get
        End Property
        Public ReadOnly Property DetailGridTemplates As GridList(Of DetailGrid)
            Get
                Return If(DirectCast(Template, DetailGrid)?.DetailGridTemplates, _details)
            End Get
        End Property
        Public ReadOnly Property GroupTemplates As GridList(Of Group)
            Get
                Return If(DirectCast(Template, DetailGrid)?.GroupTemplates, _groupTemplates)
            End Get
        End Property
        Public ReadOnly Property SortedColumns As GridList(Of Column)
            Get
                Return If(DirectCast(Template, DetailGrid)?.SortedColumns, _sorted)
            End Get
        End Property
        Public Property DataRowTemplate As DataRow
            Get
                Return If(DirectCast(Template, DetailGrid)?.DataRowTemplate, _rowTemplate)
            End Get
            Set(value As DataRow)
                _rowTemplate = value
                If value IsNot Nothing Then value.Owner = Me
            End Set
        End Property
        ''' <summary>The groups of this grid's rows as last laid out.</summary>
        Public ReadOnly Property Groups As New GridList(Of Group)

        Friend Overrides Function FindGrid() As GridControl
            Return If(Grid, MyBase.FindGrid())
        End Function

        Friend Function NewDataRow() As DataRow
            Dim t = DataRowTemplate
            Dim r As DataRow
            If t Is Nothing Then
                r = New DataRow()
                For Each c In Columns
                    Dim dc As New DataCell
                    dc.Initialize(c.FieldName)
                    r.Cells.Add(dc)
                Next
            Else
                r = DirectCast(t.CloneRow(), DataRow)
                r.ShowPlusMinus = t.ShowPlusMinus
            End If
            For Each d In DetailGridTemplates
                Dim i As New DetailGrid With {.Template = d, ._collapsed = d.Collapsed, ._parentRow = r}
                i.CopyLook(d)
                r.DetailGrids.Add(i)
                i.Owner = r
            Next
            DataRows.Add(r)
            Return r
        End Function

        Friend Sub CopyLook(t As DetailGrid)
            _back = t._back : _fore = t._fore : _font = t._font : _wrap = t._wrap : _trim = t._trim
            _valign = t._valign : _halign = t._halign : _ro = t._ro
        End Sub

        ''' <summary>Visible data rows in the order of SortedColumns.</summary>
        Friend Function SortedRows() As List(Of DataRow)
            Dim rows = DataRows.Items.Where(Function(r) r.Visible)
            Dim cmp = DataSources.ValueComparer.Instance
            Dim ordered As IOrderedEnumerable(Of DataRow) = Nothing
            For Each c In SortedColumns.Items.ToArray()
                Dim f = c.FieldName
                Dim key As Func(Of DataRow, Object) = Function(r) r.CellFor(f)?.Value
                If c.SortDirection = SortDirection.Descending Then
                    ordered = If(ordered Is Nothing, rows.OrderByDescending(key, cmp), ordered.ThenByDescending(key, cmp))
                Else
                    ordered = If(ordered Is Nothing, rows.OrderBy(key, cmp), ordered.ThenBy(key, cmp))
                End If
            Next
            Return If(ordered, rows).ToList()
        End Function
    End Class

    ''' <summary>A group template (GroupBy names a column's field) or a group of rows sharing that field's value.</summary>
    Public Class Group
        Inherits GroupBase
        Private _groupBy As String
        Friend Key As Object, Path As String, Rows As New List(Of DataRow), SubGroups As New List(Of Group)
        Public ReadOnly Property SideMargin As New PaneSettings(12, AddressOf Changed)

        Public Property GroupBy As String
            Get
                Return If(DirectCast(Template, Group)?.GroupBy, _groupBy)
            End Get
            Set(value As String)
                _groupBy = value : Changed()
            End Set
        End Property

        ''' <summary>The group's rows in display order; with recursive False only the rows of this level.</summary>
        Public Function GetSortedDataRows(recursive As Boolean) As List(Of DataRow)
            If recursive OrElse SubGroups.Count = 0 Then Return New List(Of DataRow)(Rows)
            Return New List(Of DataRow)
        End Function

        Public Overrides Property Collapsed As Boolean
            Get
                Return MyBase.Collapsed
            End Get
            Set(value As Boolean)
                Dim g = FindGrid()
                If Template IsNot Nothing AndAlso g IsNot Nothing Then g.GroupStates(Path) = value
                MyBase.Collapsed = value
            End Set
        End Property

        Friend Function Instance(key As Object, path As String, collapsed As Boolean) As Group
            Return New Group With {.Template = Me, .Key = key, .Path = path, ._collapsed = collapsed, .Owner = Owner}
        End Function
    End Class
End Namespace
