''' <summary>
''' Defines a valuation-certificate good derived from GoodOcenca. It is edited through its own form
''' and drawn in a grid cell as only the entry name in 8pt Tahoma. GetRenderHeight and Render must
''' stay in step. Both start 2 pixels down and measure the text at the width minus 4, so the row
''' height matches the drawn text.
''' </summary>
Public Class GoodOcencaSpravka
	Inherits GoodOcenca
	Private c_titlefont As Font = New Font("Tahoma", 8, FontStyle.Regular)
	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 13
		End Get
	End Property
	Public Overrides ReadOnly Property NameEditMode As NameEditModes
		Get
			Return NameEditModes.external
		End Get
	End Property
	Public Overrides Function EditEntry(oe As OrderEntry) As Boolean
		Dim uc As New frmGoodOcencaSpravkaEntryEdit
		Return uc.Edit(oe)
	End Function

	Public Overrides ReadOnly Property Name As String
		Get
			Return "Оценка: Справка"
		End Get
	End Property
	Private Overloads Function GetHeight(g As Graphics, text As String, f As Font, top As Integer, width As Integer) As Integer
		' Empty text takes no height, so a nameless entry gets a row height of 2 + 0 + 2 = 4
		' pixels.
		If text = "" Then Return 0
		Return GraphicsServices.GetStringHeight(text, g, f, width - 4) + 1
	End Function
	Public Overrides Function GetRenderHeight(ew As Integer, g As System.Drawing.Graphics, oe As soldaro.shop.OrderEntry, deffont As System.Drawing.Font) As Integer
		Dim res As Integer = 2
		' The top argument is passed but not used for measuring; only the width affects the
		' result.
		res += GetHeight(g, oe.Name, c_titlefont, res, ew)
		Return res + 2
	End Function
	Private Overloads Function AddRender(c As Xceed.Grid.Cell, g As Graphics, text As String,
		p As Brush, top As Integer, Optional fnt As Font = Nothing) As Integer
		If text = "" Then Return 0
		' Falls back to the cell font when none is given; text starts at x=2 inside a width 4
		' pixels narrower than the cell.
		g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
		Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
	End Function
	Public Overrides Sub Render(c As Xceed.Grid.Cell, g As System.Drawing.Graphics, oe As soldaro.shop.OrderEntry)
		Dim width As Integer = 2
		Dim selected As Boolean = False
		' White text is used only for a selected row that is not the current cell, and only when
		' visual styles are off.
		If Not System.Windows.Forms.Application.RenderWithVisualStyles And Not c.IsCurrent And c.ParentRow.IsSelected Then selected = True
		' The starting offset of 2 matches the top padding added in GetRenderHeight.
		width += AddRender(c, g, oe.Name, If(selected, Brushes.White, Brushes.Black), width, c_titlefont)
	End Sub
End Class
