Public Module GraphicsServices

    ''' <summary>
    ''' Узнать высоту текста при печати
    ''' </summary>
    Public Function GetStringHeight(ByVal s As String, g As Graphics, f As Font, width As Integer) As Integer
        ' Width makes the text wrap. Math.Round rounds halves to even, so 12.5 gives 12.
        Return CInt(Math.Round(g.MeasureString(s, f, width).Height, 0))
    End Function
End Module
