Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net

Namespace soldaro.images.client
    Public Enum ObjectScopes
        None = 0
    End Enum

    ''' <summary>The image server: an object's images are kept under its scope and id.</summary>
    Public NotInheritable Class Galery
        ''' <summary>Base address of the image server, from the appSettings key "soldaro.images.server".</summary>
        Public Shared Property Server As String = System.Configuration.ConfigurationManager.AppSettings("soldaro.images.server")

        ''' <summary>Raised after images of an object were published, so galleries showing it reload.</summary>
        Friend Shared Event Published(scope As Integer, id As Integer, link As Guid)

        Private Shared Function Call_(path As String, Optional upload As Byte() = Nothing) As Byte()
            ' Fails before any request when no server address is configured.
            If String.IsNullOrEmpty(Server) Then Throw New InvalidOperationException("Не задан адрес сервера изображений (soldaro.images.server)")
            Using wc As New WebClient
                Dim url = Server.TrimEnd("/"c) & "/images/" & path
                ' No upload means a GET; with a body, UploadData sends it as a POST. The response
                ' bytes are returned, and WebClient errors are passed on to the caller.
                Return If(upload Is Nothing, wc.DownloadData(url), wc.UploadData(url, upload))
            End Using
        End Function

        ''' <summary>Addresses of the object's images, oldest first.</summary>
        Public Shared Function GetImages(scope As Integer, id As Integer) As List(Of String)
            ' The server answers with one name per LF-ended line, blank lines dropped; for server
            ' S, scope 2, id 15 and name a.jpg the address is S/images/2/15/a.jpg.
            Return Text.Encoding.UTF8.GetString(Call_($"list?scope={scope}&id={id}")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).
                Select(Function(n) $"{Server.TrimEnd("/"c)}/images/{scope}/{id}/{n}").ToList()
        End Function

        Public Shared Function LoadImage(url As String) As Image
            Using wc As New WebClient
                ' The MemoryStream is left open because an image made by Image.FromStream needs
                ' its stream for as long as it lives.
                Return Image.FromStream(New MemoryStream(wc.DownloadData(url)))
            End Using
        End Function

        Public Shared Sub AddImage(scope As Integer, id As Integer, img As Image)
            Using ms As New MemoryStream
                ' Every image is re-encoded as JPEG, whatever its source format.
                img.Save(ms, ImageFormat.Jpeg)
                Call_($"put?scope={scope}&id={id}", ms.ToArray())
            End Using
        End Sub

        Public Shared Sub DeleteImage(scope As Integer, id As Integer, url As String)
            ' Only the part after the last "/" is sent, escaped, so ".../2/15/a b.jpg" gives
            ' name=a%20b.jpg.
            Call_($"delete?scope={scope}&id={id}&name={Uri.EscapeDataString(url.Substring(url.LastIndexOf("/"c) + 1))}")
        End Sub

        ''' <summary>Stores the bitmaps as images of the object and tells the galleries showing it.</summary>
        Public Shared Sub PublishImage(images As List(Of Bitmap), scope As Integer, id As Integer, link As Guid)
            ' Uploaded one by one in list order; a failure stops the loop before Published is
            ' raised.
            For Each b In images
                AddImage(scope, id, b)
            Next
            ' Raised on the caller's thread; OnPublished in each gallery moves the work to its UI
            ' thread.
            RaiseEvent Published(scope, id, link)
        End Sub
    End Class

    ''' <summary>Shows an object's images as thumbnails; unless ReadOnly, images can be added (menu or
    ''' dropped files) and deleted. SelectionMode lets clicks select several images at once.</summary>
    Public Class GaleryControl
        Inherits UserControl

        ''' <summary>
        ''' No wrapping, so thumbnails form one horizontally scrolling strip.
        ''' </summary>
        Private ReadOnly _flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .WrapContents = False}
        Private ReadOnly _menu As New ContextMenuStrip
        Private ReadOnly _add, _delete As ToolStripMenuItem

        Public Property Scope As Integer
        ''' <summary>
        ''' Set through SetObject, which also reloads; 0 means no object, and then nothing is shown
        ''' or added.
        ''' </summary>
        Public Property ObjectID As Integer
        ''' <summary>
        ''' Only passed on in the ImageZoom and ImagesChanged events.
        ''' </summary>
        Public Property Link As Guid
        Public Property SelectionMode As Boolean
        Public Property [ReadOnly] As Boolean

        ''' <summary>Raised when an image is opened (double click) by any gallery.</summary>
        Public Shared Event ImageZoom(url As String, scope As Integer, id As Integer, link As Guid)
        Public Event ImagesChanged(scope As Integer, id As Integer, link As Guid, count As Integer)

        Public Sub New()
            _add = New ToolStripMenuItem("Добавить изображение...", Nothing, Sub() AddFromDialog())
            _delete = New ToolStripMenuItem("Удалить", Nothing, Sub() DeleteSelected())
            _menu.Items.AddRange({_add, _delete})
            AddHandler _menu.Opening, Sub(s, e)
                                          ' Adding needs an object; deleting needs at least one
                                          ' selected thumbnail.
                                          _add.Enabled = Not [ReadOnly] AndAlso ObjectID <> 0
                                          _delete.Enabled = Not [ReadOnly] AndAlso Selected.Any()
                                      End Sub
            _flow.ContextMenuStrip = _menu
            _flow.AllowDrop = True
            ' Only file drops are accepted, and only when adding is allowed; AddFiles checks the
            ' same rules again.
            AddHandler _flow.DragEnter, Sub(s, e) e.Effect = If(Not [ReadOnly] AndAlso ObjectID <> 0 AndAlso e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
            AddHandler _flow.DragDrop, Sub(s, e) AddFiles(CType(e.Data.GetData(DataFormats.FileDrop), String()))
            ' The shared event holds a reference to this control until Dispose removes the
            ' handler.
            AddHandler Galery.Published, AddressOf OnPublished
            Controls.Add(_flow)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' Without removing it, the shared event would keep the disposed control alive and
            ' still call Changed on it.
            RemoveHandler Galery.Published, AddressOf OnPublished
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Shows the images of object id in scope (nothing for id 0).</summary>
        Public Sub SetObject(scope As Integer, id As Integer)
            Me.Scope = scope
            ObjectID = id
            Reload()
        End Sub

        Public ReadOnly Property Images As List(Of String)
            Get
                ' Each thumbnail's Tag holds its address, in the order the server listed them.
                Return _flow.Controls.OfType(Of PictureBox).Select(Function(p) CStr(p.Tag)).ToList()
            End Get
        End Property

        Private ReadOnly Property Selected As IEnumerable(Of PictureBox)
            Get
                ' The 3D border is the only record of selection.
                Return _flow.Controls.OfType(Of PictureBox).Where(Function(p) p.BorderStyle = BorderStyle.Fixed3D)
            End Get
        End Property

        Private Sub Reload()
            ' Copied to a list first because disposing a control removes it from the collection
            ' being walked.
            For Each c In _flow.Controls.OfType(Of Control).ToList()
                c.Dispose()
            Next
            If ObjectID = 0 Then Return
            Try
                For Each url In Galery.GetImages(Scope, ObjectID)
                    ' Thumbnails are 4:3 and fit the strip's height: a client height of 120 gives
                    ' 144 by 108, with 32 as the least height.
                    Dim h = Math.Max(32, _flow.ClientSize.Height - 12)
                    Dim p As New PictureBox With {.Image = Galery.LoadImage(url), .Tag = url, .SizeMode = PictureBoxSizeMode.Zoom,
                        .Size = New Size(h * 4 \ 3, h), .ContextMenuStrip = _menu}
                    AddHandler p.Click, AddressOf Thumb_Click
                    AddHandler p.DoubleClick, Sub(s, e) Zoom(CType(s, PictureBox))
                    _flow.Controls.Add(p)
                Next
            Catch ex As Exception
                ' Any failure while listing or loading ends the loop and shows its message;
                ' thumbnails loaded before the failure stay.
                _flow.Controls.Add(New Label With {.Text = ex.Message, .AutoSize = True, .ForeColor = Color.Red})
            End Try
        End Sub

        Private Sub Thumb_Click(sender As Object, e As EventArgs)
            Dim p = CType(sender, PictureBox)
            Dim wasSelected = p.BorderStyle = BorderStyle.Fixed3D
            ' Outside SelectionMode a click clears the others and always leaves the clicked one
            ' selected; in SelectionMode it toggles just that one.
            If Not SelectionMode Then
                For Each o In Selected.ToList()
                    o.BorderStyle = BorderStyle.None
                Next
            End If
            p.BorderStyle = If(wasSelected AndAlso SelectionMode, BorderStyle.None, BorderStyle.Fixed3D)
        End Sub

        Private Sub Zoom(p As PictureBox)
            RaiseEvent ImageZoom(CStr(p.Tag), Scope, ObjectID, Link)
            ' A modeless window sized 800 by 600 showing the thumbnail's Image object at zoom,
            ' owned by the gallery's form.
            Dim f As New Form With {.Text = Text, .Size = New Size(800, 600), .StartPosition = FormStartPosition.CenterParent}
            f.Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .Image = p.Image, .SizeMode = PictureBoxSizeMode.Zoom})
            f.Show(FindForm())
        End Sub

        Private Sub AddFromDialog()
            Using d As New OpenFileDialog With {.Multiselect = True, .Filter = "Изображения|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Все файлы|*.*"}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then AddFiles(d.FileNames)
            End Using
        End Sub

        ''' <summary>Stores the image files as the shown object's images.</summary>
        Public Sub AddFiles(files As String())
            If [ReadOnly] OrElse ObjectID = 0 Then Return
            For Each f In files
                ' Each file is loaded, uploaded as JPEG and released; a failing file stops the
                ' rest and skips Changed.
                Using img = Image.FromFile(f)
                    Galery.AddImage(Scope, ObjectID, img)
                End Using
            Next
            Changed()
        End Sub

        Private Sub DeleteSelected()
            ' A snapshot, since Changed rebuilds the thumbnails afterwards.
            For Each p In Selected.ToList()
                Galery.DeleteImage(Scope, ObjectID, CStr(p.Tag))
            Next
            Changed()
        End Sub

        Private Sub Changed()
            Reload()
            ' The count comes from the reloaded thumbnails, so it is what the server now lists.
            RaiseEvent ImagesChanged(Scope, ObjectID, Link, Images.Count)
        End Sub

        Private Sub OnPublished(scope As Integer, id As Integer, link As Guid)
            If scope <> Me.Scope OrElse id <> ObjectID Then Return
            ' BeginInvoke moves a call from another thread to the UI thread; before the handle
            ' exists the call runs directly.
            If InvokeRequired AndAlso IsHandleCreated Then
                BeginInvoke(New Action(Sub() OnPublished(scope, id, link)))
            Else
                Changed()
            End If
        End Sub
    End Class
End Namespace
