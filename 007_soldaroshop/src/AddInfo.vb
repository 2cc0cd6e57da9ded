''' <summary>One additional good the goods service offers for an order line.</summary>
Public Class AddInfo
    Public art As String
    Public brand As String
    Public code As Integer
    Public from As String
    Public name As String
    Public sort As Integer
    Public for_code As Integer
    Public for_name As String
    Public for_order As Integer
    Public order_type As Integer
    ''' <summary>
    ''' Drawn as "shop / all" by AdditionalEditorWrapper.
    ''' </summary>
    Public shop_count As Double
    Public total_count As Double
End Class

''' <summary>Paints an additional good's cell: its name, then article, brand and stock (shop / all).</summary>
Public Class AdditionalEditorWrapper
    Inherits Xceed.Grid.Viewers.CellViewerManager
    Protected Overrides Sub PaintCellForeground(cell As Xceed.Grid.Cell, e As Xceed.Grid.GridPaintEventArgs, ByRef handled As Boolean)
        ' Rows without an AddInfo tag return with handled left False, so the grid paints them its
        ' usual way.
        Dim ai = TryCast(cell.ParentRow.Tag, AddInfo)
        If ai Is Nothing Then Return
        Dim r = e.DisplayRectangle
        Using small As New Font(cell.Font.FontFamily, cell.Font.Size * 0.85F)
            e.Graphics.DrawString(ai.name, cell.Font, Brushes.Black, r.X + 2, r.Y + 1)
            ' The second line uses a font at 85% of the cell's size; "0.##" keeps at most two
            ' decimals, so 3.5 shows as 3.5 and 2.0 shows as 2.
            e.Graphics.DrawString(String.Format("{0} {1}  •  {2:0.##} / {3:0.##}", ai.art, ai.brand, ai.shop_count, ai.total_count), small, Brushes.DimGray, r.X + 2, r.Y + cell.Font.Height + 2)
        End Using
        handled = True
    End Sub
    Protected Overrides Function GetFittedHeightCore(cell As Xceed.Grid.Cell, mode As Xceed.Grid.AutoHeightMode, cellDisplayWidth As Integer, graphics As Graphics, printing As Boolean) As Integer
        ' The cell's height leaves room for both lines: a font height of 16 gives CInt(30.4) + 4 =
        ' 34.
        Return CInt(cell.Font.Height * 1.9) + 4
    End Function
End Class
