Imports Xceed.Grid

Namespace soldaro.services.ExceedEx
    ''' <summary>A footer row of the grid holding, for the listed fields, the sum over the selected rows.</summary>
    Public Class SelectedSummaryRow
        Inherits ValueRow
        Private ReadOnly c_grid As GridControl
        Private ReadOnly c_fields As String()

        Public Sub New(grid As GridControl, fields As String)
            c_grid = grid
            c_fields = fields.Split(","c).Select(Function(f) f.Trim()).ToArray()
            Me.ReadOnly = True ' a total, not an input; a cell with no sum shows nothing, not its column's NullText
            For Each c As Column In grid.Columns
                Dim vc As New ValueCell With {.NullText = ""}
                vc.Initialize(c.FieldName)
                Cells.Add(vc)
            Next
            grid.FixedFooterRows.Add(Me)
            AddHandler grid.SelectedRowsChanged, Sub() Recalculate()
            AddHandler grid.KeyUp, Sub() Recalculate()
        End Sub

        Public Shared Function AddRow(grid As GridControl, fields As String) As SelectedSummaryRow
            Return New SelectedSummaryRow(grid, fields)
        End Function

        Public Sub Recalculate()
            Dim rows = c_grid.SelectedRows.OfType(Of DataRow)().Where(Function(r) r.ParentGrid?.ParentDataRow Is Nothing).ToList()
            For Each f In c_fields
                Cells(f).Value = If(rows.Count = 0, Nothing, CObj(rows.Sum(Function(r) If(IsNumeric(r.Cells(f).Value), CDbl(r.Cells(f).Value), 0))))
            Next
        End Sub
    End Class
End Namespace

Namespace soldaro.services.XceedEx
    ''' <summary>Drag handler type a form holds for a grid column (frmOrder); it carries no members of its own.</summary>
    Public Class GridDragHandler
    End Class
End Namespace
