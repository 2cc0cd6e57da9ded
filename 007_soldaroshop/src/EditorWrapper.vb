''' <summary>
''' Paints and measures grid cells by passing each cell's row entry to the definition of its good,
''' so every row's Tag must hold an OrderEntry or the cast fails.
''' </summary>
Public Class EditorWrapper
    Inherits Xceed.Grid.Viewers.CellViewerManager
    'наследуем от стандартного виверра Exceed'а 
    'так надо

    Public Sub New(ByVal control As Control)
        ' Binds the viewer to the control's "Value" property.
        MyBase.New(control, "Value")
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub PaintCellForeground(cell As Xceed.Grid.Cell, e As Xceed.Grid.GridPaintEventArgs, ByRef handled As Boolean)
        Dim Entry As OrderEntry = CType(cell.ParentRow.Tag, OrderEntry)
        ' The definition draws the whole foreground; setting handled skips the grid's default
        ' painting.
        Entry.GoodData.GetDefinition.Render(cell, e.Graphics, Entry)
        handled = True
    End Sub

    Protected Overrides Function GetFittedHeightCore(ByVal cell As Xceed.Grid.Cell, ByVal mode As Xceed.Grid.AutoHeightMode, ByVal cellDisplayWidth As Integer, ByVal graphics As Graphics, ByVal printing As Boolean) As Integer
        Dim entry As OrderEntry = CType(cell.ParentRow.Tag, OrderEntry)
        ' Fitted height comes from the same definition, measured at the cell's display width and
        ' font.
        Return entry.GoodData.GetDefinition.GetRenderHeight(cellDisplayWidth, graphics, entry, cell.Font)
    End Function

End Class
