Imports System.IO

Namespace soldaro.device.client
    ''' <summary>
    ''' A receipt laid out line by line (texts, rules, lines of several texts, Code 128 and QR codes),
    ''' drawn as one image the width of an 80 mm roll and sent to a printer on the device server.
    ''' </summary>
    Public Class PrinterDirect
        ''' <summary>
        ''' The image's width in pixels; every item is measured and drawn at this width.
        ''' </summary>
        Private Const PageWidth As Integer = 576
        Private ReadOnly c_items As New List(Of PrintItem)
        ''' <summary>
        ''' Items whose own Font is Nothing use this one; a grid passes its own Font, or this one,
        ''' down to its cells.
        ''' </summary>
        Public Property DefaultFont As Font = New Font(FontFamily.GenericSansSerif, 10)

        Public Function AddString(text As String) As PrintItem
            Return Add(New PrintString With {.Text = text})
        End Function

        Public Function AddLine(thickness As Integer) As PrintItem
            ' A plain PrintItem draws as a solid black bar, thickness pixels tall, across the
            ' whole width.
            Return Add(New PrintItem With {.Height = thickness})
        End Function

        Public Function AddGrid() As PrintGrid
            Return Add(New PrintGrid)
        End Function

        Public Function AddCode128(text As String) As PrintItem
            ' The barcode is 50 px tall and spans the full width, because Width stays 0.
            Return Add(New PrintCode With {.Text = text, .Height = 50})
        End Function

        Public Function AddQR(text As String, size As Integer) As PrintItem
            ' The code is square, size × size; a size wider than the page is narrowed to the page
            ' in Draw.
            Return Add(New PrintCode With {.Text = text, .QR = True, .Width = size, .Height = size})
        End Function

        ''' <summary>
        ''' Made generic so that AddGrid can return a PrintGrid for further AddString calls. Items
        ''' are drawn in the order they are added.
        ''' </summary>
        Private Function Add(Of T As PrintItem)(item As T) As T
            c_items.Add(item)
            Return item
        End Function

        ''' <summary>Draws the receipt; Nothing when it has nothing to draw.</summary>
        Friend Function Render() As Bitmap
            Dim heights As New List(Of Integer)
            ' A 1×1 bitmap provides a Graphics for measuring text before the image's real height
            ' is known.
            Using probe As New Bitmap(1, 1), g = Graphics.FromImage(probe)
                heights.AddRange(c_items.Select(Function(i) i.Measure(g, PageWidth, DefaultFont)))
            End Using
            ' For example, a 20 px string with a MarginAfter of 4 and a 2 px rule give a 26 px
            ' image; the last item's margin counts as well.
            Dim total = heights.Sum() + c_items.Sum(Function(i) i.MarginAfter)
            ' With no items, or only zero heights, nothing is drawn, and Print returns False.
            If total <= 0 Then Return Nothing
            Dim bmp As New Bitmap(PageWidth, total)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Dim y = 0
                For n = 0 To c_items.Count - 1
                    ' Each item gets a band of its measured height, starting at the running y.
                    c_items(n).Draw(g, New Rectangle(0, y, PageWidth, heights(n)), DefaultFont)
                    y += heights(n) + c_items(n).MarginAfter
                Next
            End Using
            Return bmp
        End Function

        Public Function Print(printer As String) As Boolean
            Using bmp = Render(), ms As New MemoryStream
                ' Using accepts a Nothing bitmap, so an empty receipt returns False before
                ' anything is saved.
                If bmp Is Nothing Then Return False
                bmp.Save(ms, Imaging.ImageFormat.Png)
                Try
                    ' The PNG is sent base64-encoded as "image". A failed request and a refusal
                    ' both give False.
                    Return Wire.IsOk(Wire.Request(printer, "print", New With {.image = Convert.ToBase64String(ms.ToArray())}))
                Catch
                    Return False
                End Try
            End Using
        End Function
    End Class

    ''' <summary>A rule of Height pixels; the base of every receipt element.</summary>
    Public Class PrintItem
        Public Property Align As StringAlignment = StringAlignment.Near
        Public Property Font As Font
        Public Property MarginAfter As Integer
        Public Property Width As Integer
        Public Property Height As Integer
        ''' <summary>Further inset of the content from the side it is aligned to.</summary>
        Public Property Offset As Integer

        Friend Overridable Function Measure(g As Graphics, width As Integer, def As Font) As Integer
            ' A plain item's height is fixed by Height and does not depend on the width or the
            ' font.
            Return Height
        End Function

        Friend Overridable Sub Draw(g As Graphics, r As Rectangle, def As Font)
            g.FillRectangle(Brushes.Black, r)
        End Sub
    End Class

    ''' <summary>Text kept Inset (plus Offset) pixels from the side it is aligned to; centred text from both.</summary>
    Public Class PrintString
        Inherits PrintItem
        Public Property Text As String
        Public Property Inset As Integer

        Private Function Area(r As Rectangle) As Rectangle
            ' With Inset 10, Offset 5 and width 576: Near gives x 15 and width 561, Far gives
            ' width 561 ending at the right edge, and centred text gives x 15 and width 546. The
            ' width never drops below 1.
            Dim i = Inset + Offset
            Select Case Align
                Case StringAlignment.Near : Return New Rectangle(r.X + i, r.Y, Math.Max(1, r.Width - i), r.Height)
                Case StringAlignment.Far : Return New Rectangle(r.X, r.Y, Math.Max(1, r.Width - i), r.Height)
                Case Else : Return New Rectangle(r.X + i, r.Y, Math.Max(1, r.Width - 2 * i), r.Height)
            End Select
        End Function

        Friend Overrides Function Measure(g As Graphics, width As Integer, def As Font) As Integer
            ' Text is measured wrapped at the area's width, so long text makes a taller band; the
            ' height of 1 plays no part.
            Return CInt(Math.Ceiling(g.MeasureString(Text, If(Font, def), Area(New Rectangle(0, 0, width, 1)).Width).Height))
        End Function

        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, def As Font)
            Using f As New StringFormat With {.Alignment = Align}
                ' Drawn in the same area that Measure used, so the text wraps as it was measured.
                g.DrawString(Text, If(Font, def), Brushes.Black, Area(r), f)
            End Using
        End Sub
    End Class

    ''' <summary>Texts sharing one line, each across the whole width at its own alignment and inset.</summary>
    Public Class PrintGrid
        Inherits PrintItem
        Private ReadOnly c_cells As New List(Of PrintString)

        Public Function AddString(text As String, Optional inset As Integer = 0) As PrintItem
            Dim s As New PrintString With {.Text = text, .Inset = inset}
            c_cells.Add(s)
            Return s
        End Function

        Friend Overrides Function Measure(g As Graphics, width As Integer, def As Font) As Integer
            ' A grid is as tall as its tallest cell, and an empty grid has height 0. The grid's
            ' font is passed as the default, so a cell's own Font still takes precedence.
            Return If(c_cells.Count = 0, 0, c_cells.Max(Function(c) c.Measure(g, width, If(Font, def))))
        End Function

        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, def As Font)
            For Each c In c_cells
                ' Every cell is drawn over the same rectangle, so, for example, a near-aligned
                ' name and a far-aligned price share one line.
                c.Draw(g, r, If(Font, def))
            Next
        End Sub
    End Class

    Public Class PrintCode
        Inherits PrintItem
        Public Property Text As String
        Public Property QR As Boolean

        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, def As Font)
            ' Width 0 means the full band width, and a larger Width is narrowed to the band.
            Dim w = If(Width > 0, Math.Min(Width, r.Width), r.Width)
            Dim writer As New ZXing.BarcodeWriter With {
                .Format = If(QR, ZXing.BarcodeFormat.QR_CODE, ZXing.BarcodeFormat.CODE_128),
                .Options = New ZXing.Common.EncodingOptions With {.Width = w, .Height = Height, .Margin = 0}}
            ' x follows Align: centred in the band, flush with its right edge, or at its left.
            Dim x = If(Align = StringAlignment.Center, r.X + (r.Width - w) \ 2, If(Align = StringAlignment.Far, r.Right - w, r.X))
            Using bmp = writer.Write(Text)
                ' The image is drawn scaled to w × Height. Measure is not overridden here, so the
                ' band's height is Height.
                g.DrawImage(bmp, x, r.Y, w, Height)
            End Using
        End Sub
    End Class
End Namespace
