' Describes expert-opinion goods (ID 27), whose name is edited externally: EditEntry hands the
' entry to a modal form. Grid cells show only the entry name in 8-point Tahoma. GetRenderHeight
' and Render share one layout: 2 pixels of top padding, text wrapped to the cell width minus 4,
' and 1 extra pixel. This keeps the measured row height in step with the drawn text.
Imports Xceed.Grid
Imports System.Windows.Forms
Imports Xceed.Grid.Editors

Public Class GoodOcencaExpertiza
    Inherits GoodOcenca
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 27
        End Get
    End Property
	Public Overrides ReadOnly Property NameEditMode As Good.NameEditModes
		Get
			Return NameEditModes.external
		End Get
	End Property
	Public Overrides Function EditEntry(oe As shop.OrderEntry) As Boolean
        Dim f As New frmGoodOcencaExpertiza
        Return f.Edit(oe)
	End Function
	Public Overrides ReadOnly Property Name() As String
		Get
            Return "Экспертное заключение"
		End Get
	End Property
    Dim c_titlefont As Font = New Font("Tahoma", 8, FontStyle.Regular)

    Private Function GetHeight(g As Graphics, text As String, f As Font, top As Integer, width As Integer) As Integer
        ' Empty text adds no height, so an unnamed entry measures 4: 2 pixels of top padding plus
        ' 2 at the end.
        If text = "" Then Return 0
        Return GraphicsServices.GetStringHeight(text, g, f, width - 4) + 1
    End Function
    Public Overrides Function GetRenderHeight(ew As Integer, g As Graphics, oe As shop.OrderEntry, deffont As System.Drawing.Font) As Integer
        Dim top As Integer = 2
        ' For a name whose wrapped height is 13, top becomes 2 + 13 + 1 = 16, and the result is
        ' 18.
        top += GetHeight(g, oe.Name, c_titlefont, top, ew)

        Return top + 2
    End Function
    Private Function AddRender(c As Cell, g As Graphics, text As String, p As Brush, top As Integer, Optional fnt As Font = Nothing) As Integer
        If text = "" Then Return 0
        g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))

        Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
    End Function

    Public Overrides Sub Render(c As Cell, g As Graphics, oe As shop.OrderEntry)
        Dim top As Integer = 2
        Dim selected As Boolean = False
        If Not Windows.Forms.Application.RenderWithVisualStyles And Not c.IsCurrent And c.ParentRow.IsSelected Then
            selected = True
        End If

        top += AddRender(c, g, oe.Name, If(selected, Brushes.White, Brushes.Black), top, c_titlefont)

    End Sub
End Class
