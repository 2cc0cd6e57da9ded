' Downloads a product image by numeric id and shows it in a topmost window that closes on click or
' loss of focus.
Imports System.IO

Public Class frmImageView
    Public Sub ShowImage(id As Integer)
        Dim cli As New Net.WebClient
        Dim buffer As Byte() = cli.DownloadData("http://corp.example/services/pos/catalog/product.php?id=" + CStr(id))
        Dim strm As New MemoryStream(buffer)
        Dim img As Bitmap
        Try
            img = Image.FromStream(strm)
        Catch ex As Exception
            Exit Sub
        End Try
        picImg.Image = img
        TopMost = True
        Show()
        Focus()
    End Sub
    Private Sub picImg_Click(sender As System.Object, e As System.EventArgs) Handles picImg.Click
        Close()
    End Sub

    Private Sub frmImageView_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        Close()
    End Sub
End Class
