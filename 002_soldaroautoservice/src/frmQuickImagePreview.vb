''' <summary>
''' Shows an image enlarged in a window of its own.
''' </summary>
Public Class frmQuickImagePreview
    Public Sub ShowImage(img As Image)
        picImage.Image = img
        Show(soldaro.pos.Program.PrimaryWindow)
    End Sub
End Class
