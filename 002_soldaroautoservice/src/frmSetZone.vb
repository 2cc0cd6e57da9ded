' Shows a modal dialog in which the user drags a rectangle on a bitmap. GetZone draws the starting
' rectangle and shows the dialog. The mouse handlers track a left-button drag from c_start to
' c_ends and draw only while the end lies right of and below the start. OK copies both points into
' c_result, which GetZone returns.
Imports soldaro.pos

Public Class frmSetZone
    Private c_snap As Bitmap
    Private c_redraw As Boolean = False
    Private c_start As Point = Nothing
    Private c_ends As Point = Nothing
    Private c_pen As Pen = New Pen(Color.LimeGreen, 2)
    Private c_result As Rectangle = New Rectangle(0, 0, 0, 0)

#Region "Main"
    Public Function GetZone(ByRef p As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Rectangle
        c_snap = p
        Me.picImage.Visible = True
        btnOK.Enabled = True
        btnCancel.Enabled = True

        ' Centres the form on the primary screen; for example, a 1920-pixel-wide screen and an
        ' 800-pixel-wide snapshot give Left = 960 - 400 = 560.
        Me.Left = Screen.PrimaryScreen.Bounds.Width / 2 - c_snap.Width / 2
        Me.Top = Screen.PrimaryScreen.Bounds.Height / 2 - c_snap.Height / 2

        c_start = New Point(x, y)
        c_ends = New Point(x + w, y + h)

        Call DrawRegion()

        If ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_result
        Else
            ' Any result other than OK returns the default Rectangle.
            Return Nothing
        End If
    End Function
#End Region

    Private Sub picImage_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picImage.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        c_redraw = False
        ' Releasing the button above or left of the start collapses the zone to zero size; for
        ' example, start (50,50) and release (40,80) set c_ends to (50,50).
        If c_start.X <= e.X And c_start.Y <= e.Y Then
            c_ends = e.Location
        Else
            c_ends = c_start
        End If
    End Sub

    Private Sub picImage_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picImage.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        c_start = e.Location
        c_ends = Nothing
        c_redraw = True
    End Sub

    Private Sub picImage_Move(sender As Object, e As System.EventArgs) Handles picImage.Move

    End Sub

#Region "Modify Picture (Snap)"
    ''' <summary>
    ''' Draws on a clone so c_snap stays unmarked for later redraws. The previous image is disposed
    ''' unless it is c_snap itself, and a failure leaves the current image shown.
    ''' </summary>
    Private Sub DrawRegion()
        Try
            Dim t = c_snap.Clone
            Dim g As Graphics = Graphics.FromImage(t)

            g.DrawRectangle(c_pen, c_start.X, c_start.Y, c_ends.X - c_start.X, c_ends.Y - c_start.Y)

            g.Dispose()

            Dim old As Image = Me.picImage.Image
            Me.picImage.Image = t
            If old IsNot Nothing AndAlso old IsNot c_snap Then old.Dispose()
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub picImage_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picImage.MouseMove
        If c_redraw Then
            c_ends = e.Location

            If c_start.X <= c_ends.X And c_start.Y <= c_ends.Y Then
                DrawRegion()
            Else
                Dim old As Image = Me.picImage.Image
                Me.picImage.Image = c_snap
                If old IsNot Nothing AndAlso old IsNot c_snap Then old.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the two corner points to a size; for example, start (10,20) and end (110,70) give a
    ''' 100×50 rectangle at (10,20).
    ''' </summary>
    Private Sub SetData()
        With c_result
            .X = c_start.X
            .Y = c_start.Y
            .Width = c_ends.X - c_start.X
            .Height = c_ends.Y - c_start.Y
        End With
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        SetData()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Function GetCroped() As Bitmap
        Return c_snap.Clone(New Rectangle(c_start.X, c_start.Y, c_ends.X - c_start.X, c_ends.Y - c_start.Y), c_snap.PixelFormat)
    End Function

End Class
