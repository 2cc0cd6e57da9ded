' Stand-in for the Xceed Grid for WinForms, written from its callers in this suite: the grid control.
' It lays its rows out as lines (fixed header, scrolling body with groups and detail grids, fixed
' footer), paints them itself and edits a cell through a TextEditor laid over it.
Imports Xceed.Grid.Collections
Imports Xceed.Grid.Editors

Namespace Xceed.Grid
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Private Class Line
            Public Row As Row, Ctx As GroupBase, Grid As DetailGrid, Indent, Y, H, Zone As Integer
        End Class

        Private Const DetailIndent = 16, PlusWidth = 14
        Friend ReadOnly Master As New DetailGrid With {.Grid = Me}
        Friend ReadOnly GroupStates As New Dictionary(Of String, Boolean)
        Private ReadOnly _lines As New List(Of Line)
        Private ReadOnly _vs As New VScrollBar With {.Visible = False}, _hs As New HScrollBar With {.Visible = False}
        Private ReadOnly _defaultEditor As New TextEditor
        Private ReadOnly _hooked As New HashSet(Of TextEditor)
        Private ReadOnly _tip As New ToolTip
        Private _tipCell As Cell
        Private _init, _headH, _bodyH, _footH, _contentW As Integer
        Private _dirty As Boolean = True
        Private _current As Row, _column As Column, _anchor As Row, _dragColumn As Column, _downCell As Cell, _wasCurrent As Boolean
        Private _gridLine As Color = Color.LightGray, _border As BorderStyle = BorderStyle.Fixed3D
        Private _readOnly As Boolean, _wrap As Boolean = True, _trim As StringTrimming = StringTrimming.Character
        Friend EditedCell As Cell
        Private _editor As TextEditor

        Public ReadOnly Property FixedHeaderRows As GridList(Of Row) = FixedList()
        Public ReadOnly Property FixedFooterRows As GridList(Of Row) = FixedList()
        Public ReadOnly Property SelectedRows As New SelectedRowList With {.Added = Sub(r) SelectionChanged(), .Removed = Sub(r) SelectionChanged()}
        Public ReadOnly Property RowSelectorPane As New PaneSettings(16, AddressOf Relayout)
        Public ReadOnly Property FixedColumnSplitter As New PaneSettings(3, AddressOf Relayout)
        ''' <summary>Style of printed reports; this grid prints nothing, so only the setting is kept.</summary>
        Public ReadOnly Property ReportStyle As New PaneSettings(0, Nothing)
        Public Property SelectionMode As SelectionMode = SelectionMode.MultiExtended
        Public Property HideSelection As Boolean
        Public Property SingleClickEdit As Boolean
        Public Property ShowFocusRectangle As Boolean = True
        Public Property ClipCurrentCellSelection As Boolean = True
        Public Property ErrorBehaviors As ErrorBehaviors = ErrorBehaviors.ShowDisplayErrors
        Public Property ErrorBackColor As Color = Color.Khaki
        Public Property ErrorForeColor As Color = Color.Black
        Public Property UIStyle As Xceed.UI.UIStyle
        ''' <summary>Field whose value in the current row SelectedValue gives.</summary>
        Public Property ValueMember As String

        Public Event CurrentRowChanged As EventHandler
        Public Event CurrentCellChanged As EventHandler
        Public Event CurrentColumnChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler
        Public Event SelectedRowsChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Window
            Controls.Add(_vs) : Controls.Add(_hs)
            AddHandler _vs.ValueChanged, Sub() ScrollMoved()
            AddHandler _hs.ValueChanged, Sub() ScrollMoved()
        End Sub

        ' The grid's ReadOnly is for its data rows: a fixed row's cells keep their own (editable unless told).
        Private Function FixedList() As GridList(Of Row)
            Return New GridList(Of Row) With {.Added = Sub(r)
                                                           r.Owner = Master : r._ro = If(r._ro, False)
                                                           Relayout()
                                                       End Sub, .Removed = Sub(r) Relayout()}
        End Function

#Region "Grid surface"
        Public ReadOnly Property Columns As ColumnList
            Get
                Return Master.Columns
            End Get
        End Property
        Public ReadOnly Property DataRows As DataRowList
            Get
                Return Master.DataRows
            End Get
        End Property
        Public Property DataRowTemplate As DataRow
            Get
                Return Master.DataRowTemplate
            End Get
            Set(value As DataRow)
                Master.DataRowTemplate = value
            End Set
        End Property
        Public ReadOnly Property FooterRows As GridList(Of Row)
            Get
                Return Master.FooterRows
            End Get
        End Property
        Public ReadOnly Property DetailGridTemplates As GridList(Of DetailGrid)
            Get
                Return Master.DetailGridTemplates
            End Get
        End Property
        Public ReadOnly Property GroupTemplates As GridList(Of Group)
            Get
                Return Master.GroupTemplates
            End Get
        End Property
        Public ReadOnly Property SortedColumns As GridList(Of Column)
            Get
                Return Master.SortedColumns
            End Get
        End Property
        Public ReadOnly Property Groups As GridList(Of Group)
            Get
                EnsureLayout()
                Return Master.Groups
            End Get
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Relayout()
            End Set
        End Property
        Public Property WordWrap As Boolean
            Get
                Return _wrap
            End Get
            Set(value As Boolean)
                _wrap = value : Relayout()
            End Set
        End Property
        Public Property Trimming As StringTrimming
            Get
                Return _trim
            End Get
            Set(value As StringTrimming)
                _trim = value : Relayout()
            End Set
        End Property
        Public Property GridLineColor As Color
            Get
                Return _gridLine
            End Get
            Set(value As Color)
                _gridLine = value : Invalidate()
            End Set
        End Property
        Public Property BorderStyle As BorderStyle
            Get
                Return _border
            End Get
            Set(value As BorderStyle)
                _border = value : Relayout()
            End Set
        End Property
        Public ReadOnly Property SelectedValue As Object
            Get
                Return If(String.IsNullOrEmpty(ValueMember), Nothing, TryCast(_current, CellRow)?.CellFor(ValueMember)?.Value)
            End Get
        End Property
#End Region

#Region "Current row, cell and column; selection"
        Public Property CurrentRow As Row
            Get
                Return _current
            End Get
            Set(value As Row)
                SetCurrent(value, _column)
                If value IsNot Nothing AndAlso SelectionMode <> SelectionMode.None Then SelectRow(value, Keys.None)
                If value IsNot Nothing Then ScrollIntoView(value)
            End Set
        End Property
        Public Property CurrentColumn As Column
            Get
                Return _column
            End Get
            Set(value As Column)
                SetCurrent(_current, value)
            End Set
        End Property
        Public Property CurrentCell As Cell
            Get
                Return If(_column Is Nothing, Nothing, TryCast(_current, CellRow)?.CellFor(_column.FieldName))
            End Get
            Set(value As Cell)
                If value Is Nothing Then Return
                SetCurrent(value.ParentRow, value.ParentColumn)
            End Set
        End Property

        Private Sub SetCurrent(row As Row, col As Column)
            If row IsNot Nothing AndAlso Not row.CanBeCurrent Then Return
            If row IsNot Nothing AndAlso row.ParentGrid IsNot Nothing AndAlso (col Is Nothing OrElse Not row.ParentGrid.Columns.Contains(col)) Then col = ColumnsOf(row.ParentGrid).FirstOrDefault()
            If EditedCell IsNot Nothing AndAlso Not StopEdit(True) Then Return
            Dim oldCell = CurrentCell, rowChanged = row IsNot _current, colChanged = col IsNot _column
            If rowChanged AndAlso TypeOf _current Is InsertionRow Then DirectCast(_current, InsertionRow).Commit()
            _current = row : _column = col
            If rowChanged Then RaiseEvent CurrentRowChanged(Me, EventArgs.Empty) : RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
            If colChanged Then RaiseEvent CurrentColumnChanged(Me, EventArgs.Empty)
            If CurrentCell IsNot oldCell Then RaiseEvent CurrentCellChanged(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        Private Sub SelectRow(row As Row, mods As Keys)
            If SelectionMode = SelectionMode.None OrElse Not row.CanBeSelected Then Return
            Dim multi = SelectionMode = SelectionMode.MultiSimple OrElse SelectionMode = SelectionMode.MultiExtended
            If multi AndAlso (SelectionMode = SelectionMode.MultiSimple OrElse mods = Keys.Control) Then
                If SelectedRows.Contains(row) Then SelectedRows.Remove(row) Else SelectedRows.Add(row)
            ElseIf multi AndAlso mods = Keys.Shift AndAlso _anchor IsNot Nothing Then
                Dim nav = Navigable()
                Dim a = nav.IndexOf(_anchor), b = nav.IndexOf(row)
                If a < 0 OrElse b < 0 Then Return
                SelectedRows.Items.Clear()
                For i = Math.Min(a, b) To Math.Max(a, b)
                    SelectedRows.Items.Add(nav(i))
                Next
                SelectionChanged()
                Return
            Else
                SelectedRows.Items.Clear()
                SelectedRows.Add(row)
            End If
            _anchor = row
        End Sub

        Private Sub SelectionChanged()
            Invalidate()
            RaiseEvent SelectedRowsChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Drops a removed row from the selection, the current row and the editor.</summary>
        Friend Sub Forget(r As DataRow)
            If EditedCell IsNot Nothing AndAlso EditedCell.ParentRow Is r Then StopEdit(False)
            SelectedRows.Remove(r)
            If _current Is r Then SetCurrent(Nothing, _column)
            For Each d In r.DetailGrids
                For Each x In d.DataRows.Items.ToArray()
                    Forget(x)
                Next
            Next
        End Sub

        Friend Sub RemoveFixedRow(r As Row)
            FixedHeaderRows.Remove(r) : FixedFooterRows.Remove(r) : Master.HeaderRows.Remove(r) : FooterRows.Remove(r)
        End Sub
#End Region

#Region "Layout"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = Math.Max(0, _init - 1)
            If _init = 0 Then Relayout()
        End Sub

        Friend Sub Relayout()
            _dirty = True
            If _init = 0 Then Invalidate()
        End Sub

        Private Sub EnsureLayout()
            If Not _dirty Then Return
            _dirty = False
            _lines.Clear()
            For Each r In FixedHeaderRows
                AddLine(r, Master, Master, 0, 0)
            Next
            EmitGrid(Master, 0, True)
            For Each r In FixedFooterRows
                AddLine(r, Master, Master, 0, 2)
            Next
            Dim g = If(IsHandleCreated, CreateGraphics(), Graphics.FromImage(Measure))
            Dim y(2) As Integer
            _contentW = 0
            For Each l In _lines
                l.H = MeasureLine(g, l) : l.Y = y(l.Zone) : y(l.Zone) += l.H
                l.Row.LastHeight = l.H
                _contentW = Math.Max(_contentW, CellsLeft(l) + ColumnsOf(l.Grid).Sum(Function(c) c.Width))
            Next
            g.Dispose()
            _headH = y(0) : _bodyH = y(1) : _footH = y(2)
            UpdateScrollBars()
        End Sub

        Private Shared ReadOnly Measure As New Bitmap(1, 1)

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose() : _defaultEditor.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub AddLine(r As Row, ctx As GroupBase, grid As DetailGrid, indent As Integer, zone As Integer)
            If r.Visible Then _lines.Add(New Line With {.Row = r, .Ctx = ctx, .Grid = grid, .Indent = indent, .Zone = zone})
        End Sub

        Private Sub EmitGrid(d As DetailGrid, indent As Integer, withHeaders As Boolean)
            If withHeaders Then
                For Each r In d.HeaderRows
                    AddLine(r, d, d, indent, 1)
                Next
            End If
            Dim rows = d.SortedRows()
            d.Groups.Items.Clear()
            Dim levels = d.GroupTemplates.Items.Where(Function(t) d.Columns(t.GroupBy) IsNot Nothing).ToList()
            If levels.Count > 0 Then
                EmitGroups(d, rows, levels, 0, "", indent, d.Groups.Items)
            Else
                For Each r In rows
                    EmitRow(d, r, indent)
                Next
            End If
            If withHeaders Then
                For Each r In d.FooterRows
                    AddLine(r, d, d, indent, 1)
                Next
            End If
        End Sub

        Private Sub EmitGroups(d As DetailGrid, rows As List(Of DataRow), levels As List(Of Group), level As Integer, path As String, indent As Integer, into As List(Of Group), Optional nest As Integer = 0)
            Dim t = levels(level), col = d.Columns(t.GroupBy)
            Dim cmp = DataSources.ValueComparer.Instance
            Dim keyOf As Func(Of DataRow, Object) = Function(r) r.CellFor(col.FieldName)?.Value
            Dim sets = rows.GroupBy(keyOf).ToList()
            sets = If(col.SortDirection = SortDirection.Descending, sets.OrderByDescending(Function(s) s.Key, cmp), sets.OrderBy(Function(s) s.Key, cmp)).ToList()
            For Each s In sets
                Dim p = path & "/" & Convert.ToString(s.Key)
                Dim collapsed As Boolean
                If Not GroupStates.TryGetValue(p, collapsed) Then collapsed = t.Collapsed
                Dim gi = t.Instance(s.Key, p, collapsed)
                gi.Rows.AddRange(s)
                into.Add(gi)
                For Each r In t.HeaderRows
                    AddLine(r, gi, d, indent + nest, 1)
                Next
                If collapsed Then Continue For
                If level + 1 < levels.Count Then
                    EmitGroups(d, s.ToList(), levels, level + 1, p, indent, gi.SubGroups, nest + t.SideMargin.Shown)
                Else
                    For Each r In s
                        EmitRow(d, r, indent)
                    Next
                End If
                For Each r In t.FooterRows
                    AddLine(r, gi, d, indent, 1)
                Next
            Next
        End Sub

        Private Sub EmitRow(d As DetailGrid, r As DataRow, indent As Integer)
            AddLine(r, d, d, indent, 1)
            For Each dg In r.DetailGrids
                If Not dg.Collapsed Then EmitGrid(dg, indent + DetailIndent, True)
            Next
        End Sub

        Private Function MeasureLine(g As Graphics, l As Line) As Integer
            Dim r = l.Row
            If r._height.HasValue Then Return r._height.Value
            Dim h = Math.Max(r.MinHeight, r.Font.Height + 5)
            Dim cr = TryCast(r, CellRow)
            If cr IsNot Nothing AndAlso r.AutoHeightMode >= AutoHeightMode.AllContent Then
                For Each c In ColumnsOf(l.Grid)
                    Dim cell = cr.CellFor(c.FieldName)
                    If cell IsNot Nothing Then h = Math.Max(h, cell.FittedHeight(g, c.Width, r.AutoHeightMode))
                Next
            End If
            Return h
        End Function

        Private Function ColumnsOf(d As DetailGrid) As List(Of Column)
            Return d.Columns.Items.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.Fixed, 0, 1)).ThenBy(Function(c) c.VisibleIndex).ToList()
        End Function

        Private Function CellsLeft(l As Line) As Integer
            Dim margin = l.Grid.GroupTemplates.Items.Where(Function(t) l.Grid.Columns(t.GroupBy) IsNot Nothing).Sum(Function(t) t.SideMargin.Shown)
            Return RowSelectorPane.Shown + l.Indent + margin + If(l.Grid.DetailGridTemplates.Count > 0, PlusWidth, 0)
        End Function

        Private ReadOnly Property BorderWidth As Integer
            Get
                Return If(_border = BorderStyle.None, 0, If(_border = BorderStyle.FixedSingle, 1, 2))
            End Get
        End Property

        Private Sub UpdateScrollBars()
            Dim b = BorderWidth, w = ClientSize.Width - 2 * b, h = ClientSize.Height - 2 * b
            Dim needV = _headH + _bodyH + _footH > h, needH = _contentW > w - If(needV, _vs.Width, 0)
            If needH AndAlso Not needV Then needV = _headH + _bodyH + _footH > h - _hs.Height
            Dim bodyView = Math.Max(1, h - _headH - _footH - If(needH, _hs.Height, 0))
            _vs.SetBounds(b + w - _vs.Width, b, _vs.Width, h - If(needH, _hs.Height, 0))
            _hs.SetBounds(b, b + h - _hs.Height, w - If(needV, _vs.Width, 0), _hs.Height)
            SetBar(_vs, needV, _bodyH, bodyView, 20)
            SetBar(_hs, needH, _contentW, Math.Max(1, w - If(needV, _vs.Width, 0)), 20)
        End Sub

        Private Sub SetBar(bar As ScrollBar, need As Boolean, total As Integer, view As Integer, small As Integer)
            bar.Visible = need
            If Not need Then bar.Value = 0 : Return
            bar.Maximum = Math.Max(0, total - 1) : bar.LargeChange = view : bar.SmallChange = small
            bar.Value = Math.Max(0, Math.Min(bar.Value, total - view))
        End Sub

        Private Sub ScrollMoved()
            If EditedCell IsNot Nothing Then StopEdit(True)
            Invalidate()
        End Sub

        Public Overrides Sub Refresh()
            Relayout()
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            Relayout()
        End Sub

        Private Function BodyTop() As Integer
            Return BorderWidth + _headH
        End Function
        Private Function BodyBottom() As Integer
            Return ClientSize.Height - BorderWidth - _footH - If(_hs.Visible, _hs.Height, 0)
        End Function

        Private Function LineTop(l As Line) As Integer
            Select Case l.Zone
                Case 0 : Return BorderWidth + l.Y
                Case 1 : Return BodyTop() + l.Y - _vs.Value
                Case Else : Return BodyBottom() + l.Y
            End Select
        End Function

        ''' <summary>The cells of a line with their rectangles, fixed columns last so that they paint over scrolled ones.</summary>
        Private Function CellRects(l As Line) As List(Of Tuple(Of Column, Cell, Rectangle))
            Dim res As New List(Of Tuple(Of Column, Cell, Rectangle))
            Dim x = BorderWidth + CellsLeft(l), y = LineTop(l), cr = TryCast(l.Row, CellRow)
            For Each c In ColumnsOf(l.Grid)
                Dim sx = If(c.Fixed, x, x - _hs.Value)
                Dim t = Tuple.Create(c, cr?.CellFor(c.FieldName), New Rectangle(sx, y, c.Width, l.H))
                If c.Fixed Then res.Add(t) Else res.Insert(0, t)
                x += c.Width
            Next
            Return res
        End Function

        Private Function Navigable() As List(Of Row)
            EnsureLayout()
            Return _lines.Where(Function(l) TypeOf l.Row Is CellRow AndAlso Not TypeOf l.Row Is ColumnManagerRow AndAlso l.Row.CanBeCurrent).Select(Function(l) l.Row).Distinct().ToList()
        End Function

        Friend Sub ScrollIntoView(r As Row)
            EnsureLayout()
            Dim l = _lines.Find(Function(x) x.Row Is r AndAlso x.Zone = 1)
            If l Is Nothing OrElse Not _vs.Visible Then Return
            Dim view = BodyBottom() - BodyTop()
            If l.Y < _vs.Value Then
                _vs.Value = l.Y
            ElseIf l.Y + l.H > _vs.Value + view Then
                _vs.Value = Math.Min(_vs.Maximum, Math.Max(0, l.Y + l.H - view))
            End If
        End Sub
#End Region

#Region "Painting"
        ''' <summary>
        ''' Here UIStyle only picks the header background: Office2010 gets a light blue, and every
        ''' other style gets the system control colour. Xceed paints each UI style with its own
        ''' look.
        ''' </summary>
        Private ReadOnly Property HeaderBack As Color
            Get
                Return If(UIStyle = Xceed.UI.UIStyle.Office2010, Color.FromArgb(223, 232, 246), SystemColors.Control)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            EnsureLayout()
            Dim g = e.Graphics
            g.Clear(BackColor)
            Dim top = BodyTop(), bottom = BodyBottom()
            For Each l In _lines
                Dim y = LineTop(l)
                If l.Zone = 1 AndAlso (y + l.H <= top OrElse y >= bottom) Then Continue For
                Dim state = g.Save()
                If l.Zone = 1 Then g.SetClip(Rectangle.FromLTRB(0, top, ClientSize.Width, bottom))
                PaintLine(g, l, y)
                g.Restore(state)
            Next
            If _footH > 0 Then g.DrawLine(SystemPens.ControlDark, 0, bottom, ClientSize.Width, bottom)
            If _vs.Visible AndAlso _hs.Visible Then g.FillRectangle(SystemBrushes.Control, _vs.Left, _hs.Top, _vs.Width, _hs.Height)
            If _border = BorderStyle.Fixed3D Then
                ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            ElseIf _border = BorderStyle.FixedSingle Then
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintLine(g As Graphics, l As Line, y As Integer)
            Dim r = l.Row, b = BorderWidth, w = ClientSize.Width - 2 * b - If(_vs.Visible, _vs.Width, 0)
            Dim rect As New Rectangle(b, y, w, l.H)
            r.Bounds = rect
            Dim sel = r.IsSelected AndAlso (Focused OrElse ContainsFocus OrElse Not HideSelection)
            Dim left = b + CellsLeft(l) - _hs.Value
            Using pen As New Pen(_gridLine), back As New SolidBrush(HeaderBack)
                If RowSelectorPane.Visible Then
                    g.FillRectangle(back, b, y, RowSelectorPane.Width, l.H)
                    g.DrawRectangle(pen, b, y, RowSelectorPane.Width - 1, l.H - 1)
                    Dim dr = TryCast(r, DataRow)
                    If r Is _current AndAlso (dr Is Nothing OrElse dr.RowSelector.Visible) Then
                        Dim cy = y + l.H \ 2
                        g.FillPolygon(Brushes.Black, {New Point(b + 5, cy - 4), New Point(b + 9, cy), New Point(b + 5, cy + 4)})
                    End If
                End If
                If TypeOf r Is GroupByRow Then
                    g.FillRectangle(Brushes.Gray, rect)
                    If l.Grid.GroupTemplates.Count = 0 Then
                        TextRenderer.DrawText(g, DirectCast(r, GroupByRow).NoGroupText, r.Font, rect, Color.White, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                    End If
                    For Each chip In GroupChips(l)
                        g.FillRectangle(back, chip.Item2)
                        g.DrawRectangle(Pens.DimGray, chip.Item2)
                        TextRenderer.DrawText(g, chip.Item1.Title, r.Font, chip.Item2, r.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                    Next
                ElseIf TypeOf r Is GroupManagerRow Then
                    Dim gi = TryCast(l.Ctx, Group)
                    Using rb As New SolidBrush(r.BackColor)
                        g.FillRectangle(rb, rect)
                    End Using
                    g.DrawLine(pen, rect.Left, rect.Bottom - 1, rect.Right, rect.Bottom - 1)
                    Dim px = rect.X + RowSelectorPane.Shown + l.Indent - _hs.Value
                    If gi IsNot Nothing Then PaintPlus(g, px, y, l.H, Not gi.Collapsed)
                    TextRenderer.DrawText(g, GroupTitle(DirectCast(r, GroupManagerRow), gi, l.Grid), r.Font, New Rectangle(px + PlusWidth + 2, y, rect.Right - px - PlusWidth, l.H), r.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                ElseIf TypeOf r Is TextRow Then
                    Using rb As New SolidBrush(r.BackColor)
                        g.FillRectangle(rb, rect)
                    End Using
                    TextRenderer.DrawText(g, DirectCast(r, TextRow).Text, r.Font, rect, r.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
                Else
                    Dim isHeader = TypeOf r Is ColumnManagerRow
                    Dim sum = TryCast(r, SummaryRow)
                    Dim rows As IEnumerable(Of DataRow) = Nothing
                    If sum IsNot Nothing Then rows = If(TypeOf l.Ctx Is Group, DirectCast(l.Ctx, Group).Rows, DirectCast(l.Ctx, DetailGrid).SortedRows())
                    Dim dr = TryCast(r, DataRow)
                    If dr IsNot Nothing AndAlso dr.HasPlusMinus Then PaintPlus(g, left - PlusWidth, y, l.H, dr.DetailGrids.Items.Exists(Function(d) Not d.Collapsed))
                    For Each t In CellRects(l)
                        Dim cell = t.Item2, cr = t.Item3
                        If cell Is Nothing Then
                            Using rb As New SolidBrush(If(isHeader, HeaderBack, r.BackColor))
                                g.FillRectangle(rb, cr)
                            End Using
                            If isHeader Then TextRenderer.DrawText(g, t.Item1.Title, r.Font, cr, r.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                        Else
                            Dim bc = If(isHeader AndAlso Not cell._back.HasValue AndAlso Not r._back.HasValue, HeaderBack, cell.BackColor), fc = cell.ForeColor
                            If sum IsNot Nothing Then DirectCast(cell, SummaryCell).Compute(rows)
                            If Not String.IsNullOrEmpty(cell.ErrorDescription) AndAlso ErrorBehaviors <> ErrorBehaviors.None Then bc = ErrorBackColor : fc = ErrorForeColor
                            If sel AndAlso Not (ClipCurrentCellSelection AndAlso cell Is CurrentCell AndAlso SelectedRows.Count = 1) Then bc = SystemColors.Highlight : fc = SystemColors.HighlightText
                            cell.PaintCell(g, cr, bc, fc)
                            If isHeader AndAlso t.Item1.SortDirection <> SortDirection.None AndAlso l.Grid.SortedColumns.Contains(t.Item1) Then PaintSortGlyph(g, cr, t.Item1)
                            If ShowFocusRectangle AndAlso cell Is CurrentCell AndAlso Focused Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(cr, -1, -1))
                        End If
                        g.DrawLine(pen, cr.Right - 1, cr.Top, cr.Right - 1, cr.Bottom - 1)
                        g.DrawLine(pen, cr.Left, cr.Bottom - 1, cr.Right - 1, cr.Bottom - 1)
                        If t.Item1.Fixed AndAlso FixedColumnSplitter.Visible Then g.FillRectangle(Brushes.Gray, cr.Right - FixedColumnSplitter.Width, cr.Top, FixedColumnSplitter.Width, cr.Height)
                    Next
                End If
            End Using
            Dim state = g.Save()
            g.TranslateTransform(rect.X, rect.Y)
            r.RaisePaint(r, New GridPaintEventArgs(g, New Rectangle(0, 0, rect.Width, rect.Height)))
            g.Restore(state)
        End Sub

        Private Sub PaintPlus(g As Graphics, x As Integer, y As Integer, h As Integer, expanded As Boolean)
            Dim r As New Rectangle(x + 2, y + (h - 9) \ 2, 8, 8)
            g.FillRectangle(Brushes.White, r) : g.DrawRectangle(Pens.Gray, r)
            g.DrawLine(Pens.Black, r.X + 2, r.Y + 4, r.X + 6, r.Y + 4)
            If Not expanded Then g.DrawLine(Pens.Black, r.X + 4, r.Y + 2, r.X + 4, r.Y + 6)
        End Sub

        Private Sub PaintSortGlyph(g As Graphics, r As Rectangle, col As Column)
            Dim dir = col.SortDirection
            Dim x = If(col.HorizontalAlignment = HorizontalAlignment.Right, r.Left + 4, r.Right - 10), cy = r.Top + r.Height \ 2
            Dim pts = If(dir = SortDirection.Ascending, {New Point(x, cy + 2), New Point(x + 6, cy + 2), New Point(x + 3, cy - 2)}, {New Point(x, cy - 2), New Point(x + 6, cy - 2), New Point(x + 3, cy + 2)})
            g.FillPolygon(Brushes.DimGray, pts)
        End Sub

        Private Function GroupTitle(r As GroupManagerRow, gi As Group, d As DetailGrid) As String
            If gi Is Nothing Then Return ""
            Dim col = d.Columns(gi.GroupBy)
            Dim key = Convert.ToString(gi.Key)
            If col IsNot Nothing AndAlso Not String.IsNullOrEmpty(col.FormatSpecifier) AndAlso TypeOf gi.Key Is IFormattable Then key = DirectCast(gi.Key, IFormattable).ToString(col.FormatSpecifier, Nothing)
            Return If(r.TitleFormat, "").Replace("%ColumnTitle%", col?.Title).Replace("%GroupTitle%", key).Replace("%GroupKey%", key).Replace("%DataRowCount%", gi.Rows.Count.ToString())
        End Function

        Private Function GroupChips(l As Line) As List(Of Tuple(Of Column, Rectangle, Group))
            Dim res As New List(Of Tuple(Of Column, Rectangle, Group))
            Dim x = BorderWidth + RowSelectorPane.Shown + 4, y = LineTop(l)
            For Each t In l.Grid.GroupTemplates
                Dim c = l.Grid.Columns(t.GroupBy)
                If c Is Nothing Then Continue For
                Dim w = TextRenderer.MeasureText(If(c.Title, ""), l.Row.Font).Width + 12
                res.Add(Tuple.Create(c, New Rectangle(x, y + 3, w, Math.Max(4, l.H - 7)), t))
                x += w + 6
            Next
            Return res
        End Function
#End Region

#Region "Mouse and keyboard"
        Private Function HitTest(pt As Point) As Tuple(Of Line, Column, Cell, Rectangle)
            EnsureLayout()
            Dim top = BodyTop(), bottom = BodyBottom()
            For Each l In _lines
                Dim y = LineTop(l)
                If pt.Y < y OrElse pt.Y >= y + l.H Then Continue For
                If l.Zone = 1 AndAlso (pt.Y < top OrElse pt.Y >= bottom) Then Continue For
                For Each t In CellRects(l).AsEnumerable().Reverse()
                    If t.Item3.Contains(pt) Then Return Tuple.Create(l, t.Item1, t.Item2, t.Item3)
                Next
                Return Tuple.Create(l, CType(Nothing, Column), CType(Nothing, Cell), New Rectangle(0, y, ClientSize.Width, l.H))
            Next
            Return Nothing
        End Function

        Private Shared Function Relative(e As MouseEventArgs, r As Rectangle) As MouseEventArgs
            Return New MouseEventArgs(e.Button, e.Clicks, e.X - r.X, e.Y - r.Y, e.Delta)
        End Function

        ' As Xceed does, a mouse event is raised on the element under the pointer (a cell raises its own);
        ' the grid raises its own only off its rows.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If HitTest(e.Location) Is Nothing Then MyBase.OnMouseDown(e)
            Focus()
            _downCell = Nothing : _dragColumn = Nothing
            If EditedCell IsNot Nothing AndAlso Not StopEdit(True) Then Return
            Dim h = HitTest(e.Location)
            If h Is Nothing Then Return
            Dim l = h.Item1, r = l.Row, left = BorderWidth + CellsLeft(l) - _hs.Value
            Dim dr = TryCast(r, DataRow)
            If dr IsNot Nothing AndAlso dr.HasPlusMinus AndAlso e.X >= left - PlusWidth AndAlso e.X < left Then
                Dim expand = dr.DetailGrids.Items.TrueForAll(Function(d) d.Collapsed)
                For Each d In dr.DetailGrids
                    d.Collapsed = Not expand
                Next
                Return
            End If
            If TypeOf r Is GroupManagerRow AndAlso TypeOf l.Ctx Is Group Then
                l.Ctx.Collapsed = Not l.Ctx.Collapsed
                Return
            End If
            If TypeOf r Is GroupByRow Then
                Dim chip = GroupChips(l).Find(Function(c) c.Item2.Contains(e.Location))
                If chip IsNot Nothing Then l.Grid.GroupTemplates.Remove(chip.Item3)
                Return
            End If
            If TypeOf r Is ColumnManagerRow Then
                _dragColumn = h.Item2
                Return
            End If
            If Not TypeOf r Is CellRow OrElse Not r.CanBeCurrent Then Return
            _wasCurrent = h.Item3 IsNot Nothing AndAlso h.Item3 Is CurrentCell
            SetCurrent(r, If(h.Item2, _column))
            If e.Button = MouseButtons.Left OrElse Not r.IsSelected Then SelectRow(r, ModifierKeys)
            _downCell = h.Item3
            _downCell?.OnMouseDown(Relative(e, h.Item4))
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Dim h = HitTest(e.Location)
            If h Is Nothing Then MyBase.OnMouseUp(e)
            If _dragColumn IsNot Nothing Then
                Dim col = _dragColumn
                _dragColumn = Nothing
                If h Is Nothing Then Return
                If TypeOf h.Item1.Row Is GroupByRow AndAlso col.CanBeGrouped AndAlso Not h.Item1.Grid.GroupTemplates.Items.Exists(Function(t) t.GroupBy = col.FieldName) Then
                    Dim t As New Group With {.GroupBy = col.FieldName}
                    t.HeaderRows.Add(New GroupManagerRow)
                    h.Item1.Grid.GroupTemplates.Add(t)
                ElseIf h.Item2 Is col AndAlso TypeOf h.Item1.Row Is ColumnManagerRow AndAlso DirectCast(h.Item1.Row, ColumnManagerRow).AllowSort AndAlso col.CanBeSorted Then
                    ToggleSort(h.Item1.Grid, col, ModifierKeys = Keys.Shift)
                End If
                Return
            End If
            If h IsNot Nothing AndAlso h.Item3 IsNot Nothing AndAlso h.Item3 Is _downCell Then h.Item3.OnMouseUp(Relative(e, h.Item4))
        End Sub

        Private Sub ToggleSort(d As DetailGrid, col As Column, add As Boolean)
            Dim dir = If(col.SortDirection = SortDirection.Ascending AndAlso d.SortedColumns.Contains(col), SortDirection.Descending, SortDirection.Ascending)
            If Not add Then
                For Each c In d.SortedColumns.Items.ToArray()
                    If c IsNot col Then c.SortDirection = SortDirection.None
                Next
            End If
            col.SortDirection = dir
            d.SortedColumns.Add(col)
            Relayout()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Dim c = _downCell
            If c Is Nothing Then Return
            Dim was = c.Value
            c.OnClick(e)
            ' A Click handler that flips a Boolean cell itself has taken the click: the grid doesn't flip it back.
            If IsBool(c) AndAlso Not Equals(was, c.Value) Then Return
            If CanEdit(c) AndAlso (SingleClickEdit OrElse _wasCurrent OrElse IsBool(c)) Then StartEdit(c, Nothing)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim c = _downCell
            If c Is Nothing Then Return
            c.OnDoubleClick(e)
            If CanEdit(c) AndAlso Not IsBool(c) AndAlso EditedCell Is Nothing Then StartEdit(c, Nothing)
        End Sub

        ''' <summary>Shows a cell's ErrorDescription as a tooltip.</summary>
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim c = HitTest(e.Location)?.Item3
            If c Is _tipCell Then Return
            _tipCell = c
            _tip.SetToolTip(Me, If(c Is Nothing OrElse ErrorBehaviors = ErrorBehaviors.None, Nothing, c.ErrorDescription))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _vs.Visible Then _vs.Value = Math.Max(0, Math.Min(_vs.Maximum - _vs.LargeChange + 1, _vs.Value - e.Delta \ 120 * 3 * 20))
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            HitTest(PointToClient(New Point(e.X, e.Y)))?.Item3?.OnDragOver(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim c = CurrentCell
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    MoveRow(e.KeyCode, e.Modifiers)
                    e.Handled = True
                Case Keys.Left, Keys.Right
                    MoveColumn(If(e.KeyCode = Keys.Left, -1, 1))
                    e.Handled = True
                Case Keys.Enter
                    If TypeOf _current Is InsertionRow Then CommitInsertion() Else If CanEdit(c) Then StartEdit(c, Nothing)
                    e.Handled = True
                Case Keys.F2
                    If CanEdit(c) Then StartEdit(c, Nothing)
                Case Keys.Space
                    If CanEdit(c) AndAlso IsBool(c) Then StartEdit(c, Nothing) : e.Handled = True
            End Select
        End Sub

        ''' <summary>Makes the cell delta columns away in the current row current; False at the row's first or last cell.</summary>
        Private Function MoveColumn(delta As Integer) As Boolean
            Dim l = _lines.Find(Function(x) x.Row Is _current)
            If l Is Nothing Then Return False
            Dim cols = ColumnsOf(l.Grid), i = cols.IndexOf(_column) + delta
            If i < 0 OrElse i >= cols.Count Then Return False
            SetCurrent(_current, cols(i))
            Return True
        End Function

        ''' <summary>Adds the insertion row's values as a data row; the next one is typed from its first cell.</summary>
        Private Sub CommitInsertion()
            DirectCast(_current, InsertionRow).Commit()
            Do While MoveColumn(-1) : Loop
        End Sub

        Private Sub MoveRow(key As Keys, mods As Keys)
            Dim nav = Navigable()
            If nav.Count = 0 Then Return
            Dim i = nav.IndexOf(_current), page = Math.Max(1, (BodyBottom() - BodyTop()) \ Math.Max(1, nav(0).Height))
            Select Case key
                Case Keys.Up : i -= 1
                Case Keys.Down : i += 1
                Case Keys.PageUp : i -= page
                Case Keys.PageDown : i += page
                Case Keys.Home : i = 0
                Case Keys.End : i = nav.Count - 1
            End Select
            Dim r = nav(Math.Max(0, Math.Min(nav.Count - 1, i)))
            SetCurrent(r, _column)
            SelectRow(r, mods)
            ScrollIntoView(r)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            CurrentCell?.OnKeyUp(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim c = CurrentCell
            If c Is Nothing OrElse e.Handled Then Return
            c.OnKeyPress(e)
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso CanEdit(c) AndAlso Not IsBool(c) Then StartEdit(c, e.KeyChar.ToString())
        End Sub
#End Region

#Region "Editing"
        Private Shared Function IsBool(c As Cell) As Boolean
            Return TypeOf c.Value Is Boolean OrElse c.ParentColumn?.DataType Is GetType(Boolean)
        End Function

        Private Shared Function CanEdit(c As Cell) As Boolean
            Return c IsNot Nothing AndAlso (TypeOf c Is DataCell OrElse TypeOf c Is ValueCell OrElse TypeOf c Is InsertionCell) AndAlso Not c.ReadOnly
        End Function

        ''' <summary>Begins editing a cell: a Boolean cell toggles at once, any other cell gets its text editor.</summary>
        Friend Sub StartEdit(c As Cell, initial As String)
            If Not CanEdit(c) OrElse EditedCell IsNot Nothing Then Return
            If CurrentCell IsNot c Then SetCurrent(c.ParentRow, c.ParentColumn)
            Dim ee As New EnteringEditEventArgs
            c.OnEnteringEdit(ee)
            If ee.Cancel Then Return
            EditedCell = c
            If IsBool(c) Then
                Finish(c, Not (TypeOf c.Value Is Boolean AndAlso CBool(c.Value)))
                Return
            End If
            ScrollIntoView(c.ParentRow)
            Update()
            _editor = If(c.ParentColumn?.CellEditorManager, _defaultEditor)
            Dim ctl = _editor.TemplateControl
            If _hooked.Add(_editor) Then
                AddHandler ctl.TextBoxArea.KeyDown, AddressOf EditorKeyDown
                AddHandler ctl.TextBoxArea.Leave, Sub() If EditedCell IsNot Nothing AndAlso Not ContainsFocus Then StopEdit(True)
            End If
            ctl.Parent = Me
            ctl.Bounds = Rectangle.Intersect(c.Bounds, Rectangle.FromLTRB(0, BodyTop(), ClientSize.Width, BodyBottom()))
            ctl.Font = c.Font
            ctl.TextBoxArea.Text = If(initial, EditText(c))
            ctl.Visible = True
            ctl.BringToFront()
            ctl.TextBoxArea.Focus()
            If initial Is Nothing Then ctl.TextBoxArea.SelectAll() Else ctl.TextBoxArea.SelectionStart = ctl.TextBoxArea.TextLength
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    If StopEdit(True) AndAlso TypeOf _current Is InsertionRow Then CommitInsertion()
                Case Keys.Escape
                    e.SuppressKeyPress = True
                    StopEdit(False)
                Case Keys.Tab
                    e.SuppressKeyPress = True
                    If StopEdit(True) AndAlso MoveColumn(If(e.Shift, -1, 1)) Then StartEdit(CurrentCell, Nothing)
                Case Keys.Up, Keys.Down
                    e.SuppressKeyPress = True
                    If StopEdit(True) Then MoveRow(e.KeyCode, Keys.None)
            End Select
        End Sub

        Private Shared Function EditText(c As Cell) As String
            Dim v = c.Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Date Then Return c.DisplayText()
            Return Convert.ToString(v)
        End Function

        ''' <summary>Ends the edit under way; returns False while the editor must stay open (bad value or a cancelled LeavingEdit).</summary>
        Friend Function StopEdit(commit As Boolean) As Boolean
            Dim c = EditedCell
            If c Is Nothing Then Return True
            If Not commit Then
                CloseEditor()
                c.OnEditLeft(New EditLeftEventArgs(False))
                Return True
            End If
            Dim v As Object
            Try
                v = Parse(_editor.TemplateControl.TextBoxArea.Text, c.ParentColumn?.DataType)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                c.OnValidationError(New CellValidationErrorEventArgs())
                Return False
            End Try
            Return Finish(c, v)
        End Function

        Private Function Finish(c As Cell, v As Object) As Boolean
            Dim le As New LeavingEditEventArgs(v)
            c.OnLeavingEdit(le)
            If le.Cancel Then
                If _editor Is Nothing OrElse Not _editor.TemplateControl.Visible Then EditedCell = Nothing
                Return False
            End If
            CloseEditor()
            c.Value = le.NewValue
            If TypeOf c.ParentRow Is InsertionRow Then DirectCast(c.ParentRow, InsertionRow).Dirty = True
            c.OnEditLeft(New EditLeftEventArgs(True))
            Return True
        End Function

        Private Sub CloseEditor()
            EditedCell = Nothing
            If _editor IsNot Nothing AndAlso _editor.TemplateControl.Visible Then
                Dim hadFocus = _editor.TemplateControl.ContainsFocus
                _editor.TemplateControl.Visible = False
                If hadFocus Then Focus()
            End If
            Invalidate()
        End Sub

        Private Shared Function Parse(text As String, t As Type) As Object
            If String.IsNullOrEmpty(text) Then Return Nothing
            If t Is Nothing OrElse t Is GetType(Object) OrElse t Is GetType(String) Then Return text
            If Column.IsNumber(t) Then text = text.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Replace(",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            Return Convert.ChangeType(text, t, Globalization.CultureInfo.CurrentCulture)
        End Function
#End Region
    End Class
End Namespace
