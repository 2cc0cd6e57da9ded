' Downloads the car scheme image for a work order, loads the order's damage marks from the
' database and draws them as circles on a copy of that image. Users with the manual-input right
' can click to add or delete marks, or resize them from a context menu. Each change is saved to
' the database at once. Marks are stored as percentages of width and height, and c_template keeps
' the unmarked image so every redraw starts clean. EditDamages returns whether anything changed.
Imports System.ComponentModel
Imports System.Net

Public Class frmNaryadInvoiceDamages
    Dim c_nar As WorkNaryad
    Dim c_changes As Boolean = False
    Dim c_points As New List(Of WorkNaryadDamages)
    Dim c_template As Bitmap
    ''' <summary>
    ''' Pixel radius of a size-1 mark; the drawn radius is this times Size.
    ''' </summary>
    Dim radius As Int32 = 20

    Public Function EditDamages(ByVal n As WorkNaryad) As Boolean
        c_nar = n
        Dim sc As New pos.CarSchemes(c_nar.CarScheme, Nothing)
        Dim req As New WebClient
        ' The download runs synchronously. If it fails, the exception leaves EditDamages before
        ' the dialog appears.
        Dim data As Byte() = req.DownloadData(WebHosts.Map($"http://corp.example/images/doccarscheme/schemes/{sc.GUID.ToString.ToLower}.png"))
        Dim ms As New IO.MemoryStream(data)
        data = Nothing
        ' GDI+ needs the stream to stay open for the image's lifetime, so ms is not closed here.
        c_template = Image.FromStream(ms)
        LoadPoints()
        RenderItems()
        ShowDialog()
        Return c_changes
    End Function
    Private Sub LoadPoints()
        ' Reloads every mark for this order, replacing the list.
        Dim r As services.SessionReader = PublicData.Session.ExecuteReader($"select * from [dbo].[WorkNaryadDamages] where [wdmNaryad] = {c_nar.ID}", False, Nothing)
        c_points.Clear()
        While r.Read
            c_points.Add(New WorkNaryadDamages(r))
        End While
        r.Close()
    End Sub
    Private Sub RenderPoint(ByVal p As WorkNaryadDamages, ByVal g As Graphics, ByVal w As Int32, ByVal h As Int32)
        Dim r As New Pen(Color.FromArgb(150, 0, 0), 3)
        ' Converts percentages to pixels and offsets by the radius to centre the circle. Example:
        ' w=800, X=50, Size=2 gives x=400-40=360 and a diameter of 80.
        Dim x As Int32 = (w * p.X / 100) - (radius * p.Size)
        Dim y As Int32 = (h * p.Y / 100) - (radius * p.Size)
        g.DrawEllipse(r, x, y, radius * 2 * p.Size, radius * 2 * p.Size)
        r.Dispose()
        r = Nothing
    End Sub
    Private Sub RenderItems()
        Dim im As Image = c_template.Clone
        Dim g As Graphics = Graphics.FromImage(im)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        For Each p As WorkNaryadDamages In c_points
            RenderPoint(p, g, im.Width, im.Height)
        Next
        ' The old image is disposed only after the swap, so the PictureBox never shows a disposed
        ' image.
        Dim old As Image = picImage.Image
        picImage.Image = im
        If old IsNot Nothing Then old.Dispose()
        g.Dispose()
        g = Nothing
    End Sub
    ''' <summary>
    ''' Hit test uses a square box in percent units. The first match in list order wins when marks
    ''' overlap.
    ''' </summary>
    Public Function GetPointAs(ByVal x As Int32, ByVal y As Int32, ByVal radius As Int32) As WorkNaryadDamages
        For Each p As WorkNaryadDamages In c_points
            If (p.X - radius * p.Size <= x And p.X + radius * p.Size >= x) Then
                If (p.Y - radius * p.Size <= y And p.Y + radius * p.Size >= y) Then
                    Return p
                End If
            End If
        Next
        Return Nothing
    End Function
    Private Sub picImage_MouseUp(sender As Object, e As MouseEventArgs) Handles picImage.MouseUp
        If pos.Rights.GetRight("naryad_manualin") = "True" Then
            ' Uses the control's size, not the image's. Example: e.X=200 on a width of 800 gives
            ' 25.
            Dim px As Int32 = e.X / picImage.Width * 100
            Dim py As Int32 = e.Y / picImage.Height * 100
            ' Example: 20/800*100=2.5, which rounds to 2 with VB banker's rounding. The same value
            ' is reused for Y.
            Dim sr As Int32 = (radius / c_template.Width) * 100
            Dim p As WorkNaryadDamages = GetPointAs(px, py, sr)
            If p Is Nothing Then
                If e.Button = MouseButtons.Left Then
                    Dim np As New WorkNaryadDamages(0, Nothing) With {
                        .X = e.X / picImage.Width * 100,
                        .Y = e.Y / picImage.Height * 100,
                        .Naryad = c_nar.ID}
                    ' The mark joins the list only after a successful save.
                    If np.Save(Nothing) Then
                        c_points.Add(np)
                        RenderItems()
                        c_changes = True
                    End If
                End If
            Else
                If e.Button = MouseButtons.Left Then
                    ' Left-click on an existing mark deletes its row immediately, with no
                    ' confirmation.
                    PublicData.Session.Execute($"delete from [dbo].[WorkNaryadDamages] where [wdmID] = {p.ID}", False, Nothing)
                    c_points.Remove(p)
                    RenderItems()
                    c_changes = True
                ElseIf e.Button = MouseButtons.Right Then
                    With ctxPoint
                        ' The Tag tells the menu handlers which mark they act on.
                        .Tag = p
                        .Show(Cursor.Position)
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub ctxPoint_Opening(sender As Object, e As CancelEventArgs) Handles ctxPoint.Opening
        With CType(ctxPoint.Tag, WorkNaryadDamages)
            ' Disables the item that matches the mark's current size.
            btn1X.Enabled = Not (.Size = 1)
            btn2X.Enabled = Not (.Size = 2)
            btn3x.Enabled = Not (.Size = 3)
        End With
    End Sub

    Private Sub ctxPoint_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ctxPoint.ItemClicked
        With CType(ctxPoint.Tag, WorkNaryadDamages)
            Dim oldSize = .Size
            ' Each menu item's Tag carries its size value.
            .Size = e.ClickedItem.Tag
            ' The in-memory size is restored when Save fails.
            If .Save(Nothing) Then
                RenderItems()
                c_changes = True
            Else
                .Size = oldSize
            End If
        End With
    End Sub
End Class
