' Stand-in for DevExpress WinForms (written from the callers): XtraGrid. A GridControl shows its
' main GridView's columns over its DataSource in a DataGridView; row handles are row indexes.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraEditors
    ''' <summary>Colours rows for which Expression ("[Field] = value") holds.</summary>
    Public Class FormatConditionRuleValue
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property Expression As String = ""
        Friend Function Matches(row As Object) As Boolean
            ' Only a single "[Field] = value" test is understood here, compared as invariant text
            ' with case ignored. DevExpress evaluates its full criteria language, while in this
            ' stub any other expression never matches.
            Dim m = System.Text.RegularExpressions.Regex.Match(Expression, "^\s*\[(\w+)\]\s*=\s*'?(.*?)'?\s*$")
            If Not m.Success OrElse row Is Nothing Then Return False
            Dim p = TypeDescriptor.GetProperties(row)(m.Groups(1).Value)
            Return p IsNot Nothing AndAlso String.Equals(Convert.ToString(p.GetValue(row), Globalization.CultureInfo.InvariantCulture), m.Groups(2).Value, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraGrid
    Public Class GridFormatRule
        Public Property Name As String
        Public Property Column As GridColumn
        Public Property Rule As XtraEditors.FormatConditionRuleValue
    End Class

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .BackgroundColor = SystemColors.Window}
        Private c_view As BaseView, c_source As Object
        Public ReadOnly Property ViewCollection As New DxList(Of BaseView)
        Public Property MenuManager As Object
        Public Sub New()
            Controls.Add(Grid)
        End Sub
        Public Property MainView As BaseView
            Get
                Return c_view
            End Get
            Set(value As BaseView)
                c_view = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property
        Public Property DataSource As Object
            Get
                Return c_source
            End Get
            Set(value As Object)
                c_source = value : RefreshDataSource()
            End Set
        End Property
        Public Sub RefreshDataSource()
            ' As DevExpress does, the focused row is kept through a rebind: FocusedRowChanged fires only if it ends up elsewhere.
            If c_view IsNot Nothing Then c_view.Rebinding = True
            Grid.DataSource = Nothing
            c_view?.Apply()
            Grid.DataSource = c_source
            If c_view IsNot Nothing Then c_view.Rebinding = False : c_view.SyncFocus()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            c_view?.Apply()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class GridColumn
        Inherits Component
        Public Property Name As String
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property MaxWidth As Integer
        Public ReadOnly Property DisplayFormat As New FormatInfo
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prev As Integer, focused As Integer)
            PrevFocusedRowHandle = prev : FocusedRowHandle = focused
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private c_grid As GridControl
        Public Property Name As String
        Public Property GridControl As GridControl
            Get
                Return c_grid
            End Get
            Set(value As GridControl)
                If value Is c_grid Then Return
                c_grid = value
                If value IsNot Nothing Then Attach(value.Grid)
            End Set
        End Property
        Friend MustOverride Sub Apply()
        Friend Rebinding As Boolean
        Friend Overridable Sub SyncFocus()
        End Sub
        Protected MustOverride Sub Attach(g As DataGridView)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Apply()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class RowClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Property Handled As Boolean
        Public Sub New(e As MouseEventArgs, rowHandle As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
        End Sub
    End Class
    Public Delegate Sub RowClickEventHandler(sender As Object, e As RowClickEventArgs)

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class
    ''' <summary>
    ''' Only ShowIndicator takes effect here, showing or hiding the row headers. ShowGroupPanel and
    ''' ShowDetailButtons are stored but change nothing, unlike DevExpress, which shows or hides the
    ''' group panel and the detail buttons.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
    End Class
    ''' <summary>
    ''' SmartDetailExpand is stored only, and no detail views exist in this stub.
    ''' </summary>
    Public Class GridOptionsDetail
        Public Property SmartDetailExpand As Boolean = True
    End Class

    Public Class GridView
        Inherits BaseView
        Private c_focused As Integer = -1
        Public ReadOnly Property Columns As New DxList(Of GridColumn)
        Public ReadOnly Property FormatRules As New DxList(Of GridFormatRule)
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public Event RowClick As RowClickEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.Grid
            End Get
        End Property
        Public Function GetRow(rowHandle As Integer) As Object
            If Grid Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= Grid.RowCount Then Return Nothing
            Return Grid.Rows(rowHandle).DataBoundItem
        End Function
        Friend Overrides Sub Apply()
            If Grid Is Nothing Then Return
            Grid.Columns.Clear()
            ' A column is shown only if it is Visible and its VisibleIndex is not negative. In
            ' DevExpress, setting Visible to True gives the column an index, but this stub does
            ' not link the two, so a column made visible without an index stays hidden.
            For Each c In Columns.Where(Function(x) x.Visible AndAlso x.VisibleIndex >= 0).OrderBy(Function(x) x.VisibleIndex)
                Dim col As New DataGridViewTextBoxColumn With {.Name = c.Name, .HeaderText = c.Caption, .DataPropertyName = c.FieldName, .Width = c.Width, .SortMode = DataGridViewColumnSortMode.Automatic}
                If c.MaxWidth > 0 AndAlso col.Width > c.MaxWidth Then col.Width = c.MaxWidth
                If c.DisplayFormat.FormatString <> "" Then col.DefaultCellStyle.Format = c.DisplayFormat.FormatString
                If c.DisplayFormat.FormatType = FormatType.Numeric Then col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Grid.Columns.Add(col)
            Next
            If Grid.Columns.Count > 0 Then Grid.Columns(Grid.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Grid.ReadOnly = Not OptionsBehavior.Editable
            Grid.RowHeadersVisible = OptionsView.ShowIndicator
        End Sub
        Friend Overrides Sub SyncFocus()
            If Rebinding OrElse Grid Is Nothing Then Return
            Dim r = If(Grid.CurrentCell Is Nothing, -1, Grid.CurrentCell.RowIndex)
            If r = c_focused Then Return
            Dim prev = c_focused
            c_focused = r
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, r))
        End Sub
        Protected Overrides Sub Attach(g As DataGridView)
            AddHandler g.CellMouseClick, Sub(s, e) If e.RowIndex >= 0 Then RaiseEvent RowClick(Me, New RowClickEventArgs(New MouseEventArgs(e.Button, 1, e.X, e.Y, 0), e.RowIndex))
            AddHandler g.CellMouseDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then RaiseEvent RowClick(Me, New RowClickEventArgs(New MouseEventArgs(e.Button, 2, e.X, e.Y, 0), e.RowIndex))
            AddHandler g.CurrentCellChanged, Sub() SyncFocus()
            AddHandler g.CellFormatting, Sub(s, e)
                                             If e.RowIndex < 0 Then Return
                                             Dim item = g.Rows(e.RowIndex).DataBoundItem
                                             For Each f In FormatRules.Where(Function(x) x.Rule IsNot Nothing AndAlso (x.Column Is Nothing OrElse x.Column.Name = g.Columns(e.ColumnIndex).Name))
                                                 ' Only the back colour of a matching rule is
                                                 ' applied. Its fore colour, font and other
                                                 ' appearance settings are ignored here, though
                                                 ' DevExpress applies them.
                                                 If f.Rule.Appearance.Options.UseBackColor AndAlso f.Rule.Matches(item) Then e.CellStyle.BackColor = f.Rule.Appearance.BackColor
                                             Next
                                         End Sub
            Apply()
        End Sub
    End Class
End Namespace
