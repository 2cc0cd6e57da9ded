' Shows one user as a round avatar tile that raises LogonTo when its picture is clicked. Assigning
' User runs LoadInfo, which either reads a cached PNG from the avatars folder or starts an async
' download. When the download completes, it saves the image to that cache and calls SetImage.
' SetImage crops the image to a centred square, masks it to a ringed circle, and shows it in
' picImage. The original image is kept in c_imagedata so that Resize can rebuild the tile at the
' new size.
Imports System.Drawing.Drawing2D
Public Class LogonUser
    Public Event LogonTo(ByVal usr As ctrlUsers.UserData)
    Dim c_user As ctrlUsers.UserData
    Dim c_imagedata As Image
    Private WithEvents wc As New System.Net.WebClient
    Private c_avatarroot As String = AppDomain.CurrentDomain.BaseDirectory & "avatars\"
    Private c_opracty As Integer = 255
    Private c_source As Bitmap

    Property User As ctrlUsers.UserData
        Get
            Return c_user
        End Get
        Set(value As ctrlUsers.UserData)
            c_user = value
            If c_user IsNot Nothing Then LoadInfo()
        End Set
    End Property
    ''' <summary>
    ''' Split keeps at most three parts, and only an exact three yields the middle word: "A B C D"
    ''' gives "A", "B", "C D" and returns "B", while "A B" comes back whole.
    ''' </summary>
    Private Function GetLFname(ByVal s As String) As String
        Dim l = Split(s, " ", 3)
        If l.Length = 3 Then
            Return l(1)
        End If
        Return s
    End Function
    ''' <summary>
    ''' The cache name depends only on the full URL. For that reason, both LoadImage and the
    ''' download handler expand a leading "/" the same way before calling this.
    ''' </summary>
    Private Function GetFileName(ByVal src As String) As String
        Return Hex(src.GetHashCode) & ".png"
    End Function
    Private Sub LoadImage(ByVal src As String)
        If src.StartsWith("/") Then
            src = WebHosts.Map("http://portal.example") & src
        End If
        If (System.IO.Directory.Exists(c_avatarroot)) Then
            Dim fn As String = GetFileName(src)
            If System.IO.File.Exists(c_avatarroot & fn) Then
                ' A cached file that fails to load falls through to a fresh download.
                Try
                    Dim bm As Bitmap = Image.FromFile(c_avatarroot & fn)
                    SetImage(bm)
                    Return
                Catch ex As Exception

                End Try
            End If
        End If
        ' The URL rides along as user state, so the completion handler can derive the same cache
        ' file name.
        wc.DownloadDataAsync(New Uri(src), src)
    End Sub
    Sub SetTip(ByVal txt As String)
        ToolTip1.SetToolTip(Me, txt)
        ToolTip1.SetToolTip(picImage, txt)
    End Sub
    Private Sub LoadInfo()
        ' Any download still running for a previously assigned user is cancelled, and a new client
        ' is used for this one.
        If wc.IsBusy Then
            wc.CancelAsync()
            wc.Dispose()
            wc = New System.Net.WebClient
        End If
        ' With an empty photo, only the tooltip changes and the current picture stays.
        If c_user.photo <> "" Then
            LoadImage(c_user.photo)
        End If
        SetTip(c_user.name)
    End Sub
    Private Sub picImage_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)

    End Sub
    Private Function CropImage(ByVal img As Bitmap) As Bitmap
        Dim bm As New Bitmap(Me.Size.Width, Me.Size.Height)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.SmoothingMode = SmoothingMode.HighQuality
        g.CompositingQuality = CompositingQuality.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.CompositingQuality = CompositingQuality.HighQuality
        ' The square side is the shorter edge. For a 200x100 image, sz is 100 and the crop is at
        ' (50, 0), 100x100, which is then scaled to the control size less 2 pixels.
        Dim sz As Integer = img.Width
        If img.Width > img.Height Then
            sz = img.Height
        End If
        Dim bi As Bitmap = img.Clone(New Rectangle(img.Width / 2 - sz / 2, img.Height / 2 - sz / 2, sz, sz), img.PixelFormat)
        g.DrawImage(bi, 0, 0, bm.Width - 2, bm.Height - 2)
        bi.Dispose()
        g.Dispose()
        Return bm
    End Function
    Private WithEvents c_showtimer As System.Windows.Forms.Timer
    Private Sub c_showtimer_Tick(sender As Object, e As EventArgs) Handles c_showtimer.Tick
        ' Starting from 255, the alpha goes 225, 195 and so on down to 15. The ninth tick reaches
        ' -15, which clamps to 0 and stops the timer, leaving the black overlay fully transparent.
        c_opracty -= 30
        If c_opracty <= 0 Then
            c_opracty = 0
            c_showtimer.Stop()
        End If
        Dim bm As Bitmap = c_source.Clone
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim bb As New SolidBrush(Color.FromArgb(c_opracty, Color.Black))
        g.FillRectangle(bb, 0, 0, c_source.Width, c_source.Height)
        Dim old As Image = picImage.Image
        picImage.Image = bm
        ' c_source is never disposed here, because SetImage owns it.
        If old IsNot Nothing AndAlso old IsNot c_source Then old.Dispose()
        g.Dispose()
        bb.Dispose()
    End Sub

    Private Sub StartShowImage()
        picImage.Image = c_source
    End Sub
    Public Function RoundedAvatar(ByVal src As Bitmap) As Bitmap
        ' The canvas is one pixel larger per side than src. For a 60x60 source, the canvas is
        ' 61x61 and the ellipse sits at (1,1) with a size of 56x56.
        Dim bm As New Bitmap(src.Width + 1, src.Height + 1, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.FromArgb(54, 111, 181))
        g.SmoothingMode = SmoothingMode.HighQuality
        g.CompositingQuality = CompositingQuality.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.CompositingQuality = CompositingQuality.HighQuality
        Dim p As New GraphicsPath
        p.AddEllipse(New RectangleF(1, 1, src.Width - 4, src.Height - 4))
        g.SetClip(p)
        g.DrawImage(src, 0, 0)
        g.ResetClip()
        p.Dispose()
        Dim stroke As Single = 2.0F
        Dim pn As New Pen(Color.FromArgb(246, 211, 63), stroke)
        g.DrawEllipse(pn, New RectangleF(1, 1, src.Width - 4, src.Height - 4))
        pn.Dispose()
        If c_user IsNot Nothing Then
            ' Only placeholder photos get the short name, centred horizontally with its top at two
            ' thirds of the height.
            If c_user.photo.EndsWith("noavatar.png") Then
                Dim us As String = GetLFname(c_user.name)
                Dim fnt As New Font("calibri", 8)
                Dim sz As Double = g.MeasureString(us, fnt).Width
                g.DrawString(us, fnt, Brushes.Black, bm.Width / 2 - sz / 2, bm.Height - bm.Height / 3)
                fnt.Dispose()
            End If
        End If
        g.Dispose()
        Return bm
    End Function
    Public Sub SetImage(ByVal img As Image)
        c_imagedata = img
        ' The old source is disposed only after picImage has been pointed at the new one, because
        ' picImage may still be drawing it.
        Dim oldSource As Bitmap = c_source
        Dim cropped As Bitmap = CropImage(img)
        c_source = RoundedAvatar(cropped)
        cropped.Dispose()
        StartShowImage()
        If oldSource IsNot Nothing Then oldSource.Dispose()
    End Sub

    Private Sub wc_DownloadDataCompleted(sender As Object, e As System.Net.DownloadDataCompletedEventArgs) Handles wc.DownloadDataCompleted
        If e.Error Is Nothing Then
            Try
                Dim data() As Byte = e.Result
                ' An empty response leaves the current picture unchanged, and download errors are
                ' ignored.
                If data.Length = 0 Then Return
                Dim im As New System.IO.MemoryStream(data)
                data = Nothing
                Dim bm As Bitmap = Image.FromStream(im)
                If Not System.IO.Directory.Exists(c_avatarroot) Then
                    System.IO.Directory.CreateDirectory(c_avatarroot)
                End If
                Dim ln As String = CStr(e.UserState)
                If ln.StartsWith("/") Then
                    ln = WebHosts.Map("http://portal.example") & ln
                End If
                Dim fn As String = c_avatarroot & GetFileName(ln)
                Try
                    ' Failing to write the cache file does not stop the image from being shown.
                    bm.Save(fn, System.Drawing.Imaging.ImageFormat.Png)
                Catch ex As Exception

                End Try
                im = Nothing
                SetImage(bm)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' The handler is wired to picImage.Click and passes c_user, which is Nothing if no User was
    ''' set.
    ''' </summary>
    Private Sub lblName_Click(sender As Object, e As EventArgs) Handles picImage.Click
        RaiseEvent LogonTo(c_user)
    End Sub

    Private Sub LogonUser_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If c_imagedata IsNot Nothing Then
            ' The tile is rebuilt from the original image so that the crop matches the new control
            ' size.
            SetImage(c_imagedata)

        End If
    End Sub
End Class
