''' <summary>
''' Defines a good type with the fixed ID 23 whose names cannot be edited and whose articul is
''' shown. It draws each order-entry cell as just the entry name in 8-point Tahoma. GetRenderHeight
''' and Render must agree on the cell layout. Both use c_titlefont, a 2-pixel top offset and a text
''' width of the cell width minus 4. GetRenderHeight returns 2 plus the measured text height plus 1,
''' plus 2 more, so a 13-pixel line gives 18 and an empty name gives 4. Render uses a white brush
''' only when visual styles are off and the row is selected but not current; otherwise it uses
''' black.
''' </summary>
Public Class GoodTypeLTK
    Inherits Good

    Private c_titlefont As New Drawing.Font("Tahoma", 8, FontStyle.Regular)

    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 23
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode() As soldaro.shop.Good.NameEditModes
        Get
            Return NameEditModes.none
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Технический осмотр"
        End Get
    End Property

    Private Function GetHeight(ByVal g As Drawing.Graphics, ByVal text As String, ByVal f As Drawing.Font, ByVal top As Integer, ByVal width As Integer) As Integer
        If text = "" Then Return 0
        Return GraphicsServices.GetStringHeight(text, g, f, width - 4) + 1
    End Function

    Public Overrides Function GetRenderHeight(ByVal ew As Integer, ByVal g As Drawing.Graphics, ByVal oe As OrderEntry, ByVal deffont As Font) As Integer
        Dim ch As Integer = 2

        ch += GetHeight(g, oe.Name, c_titlefont, ch, ew)


        Return ch + 2
    End Function

    Private Function AddRender(ByVal c As Xceed.Grid.Cell, ByVal g As Drawing.Graphics, ByVal text As String, ByVal p As Brush, ByVal top As Integer, Optional ByVal fnt As Font = Nothing) As Integer
        If text = "" Then Return 0

        g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
        Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
    End Function

    Public Overrides Sub Render(ByVal c As Xceed.Grid.Cell, ByVal g As Drawing.Graphics, ByVal oe As OrderEntry)
        Dim ch As Integer = 2
        Dim sel As Boolean = False


        If (Not System.Windows.Forms.Application.RenderWithVisualStyles) And (Not c.IsCurrent) And (CType(c.ParentRow, Xceed.Grid.Row).IsSelected = True) Then
            sel = True
        End If

        ch += AddRender(c, g, oe.Name, If(sel, Brushes.White, Brushes.Black), ch, c_titlefont)

    End Sub


End Class
