Imports System.Diagnostics
Imports System.IO
Imports NUnit.Framework
Imports soldaro.images.client

' The content stand-in (image server and file store) on a free loopback port, in a temporary folder.
Friend Class ContentStandIn
    Implements IDisposable
    ''' <summary>
    ''' A fresh folder per run, which Dispose deletes with everything in it.
    ''' </summary>
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "soldaro-content-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Url As String
    Private ReadOnly _process As Process

    Public Sub New()
        ' Port 0 makes the system pick a free loopback port. The listener is stopped at once, so
        ' the server process can bind to that port.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Url = $"http://127.0.0.1:{port}/"
        _process = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "soldaro.contentserver.exe")}"" {port} ""{Dir}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        ' ReadLine blocks until the server writes its first line of output, so the tests start
        ' only after it has printed it.
        _process.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _process.HasExited Then _process.Kill()
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
    End Sub
End Class

<TestFixture>
Public Class ImagesTests
    Private server As ContentStandIn

    <OneTimeSetUp>
    Public Sub Start()
        server = New ContentStandIn()
        ' GaleryControl and Galery.LoadImage below reach the content server through this URL.
        Galery.Server = server.Url
    End Sub

    <OneTimeTearDown>
    Public Sub [Stop]()
        server.Dispose()
    End Sub

    <Test>
    Public Sub ImageAddedInGaleryComesBackAfterReopening()
        Dim png = Path.Combine(server.Dir, "car.png")
        ' The image is written into the server's folder. CreateDirectory does nothing if the
        ' folder already exists.
        Directory.CreateDirectory(server.Dir)
        Using b As New Bitmap(40, 30)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        ' -1 stands apart from any real image count, so the assertion fails if ImagesChanged never
        ' fired.
        Dim changed As Integer = -1
        Using f As New Form, g As New GaleryControl With {.Dock = DockStyle.Fill}
            f.Controls.Add(g)
            AddHandler g.ImagesChanged, Sub(scope, id, link, count) changed = count
            g.SetObject(140, 7)
            g.AddFiles({png})
        End Using
        Assert.That(changed, [Is].EqualTo(1))
        ' A new control loading object 140/7 again must show the stored image at its original
        ' 40×30 size. Switching to object 8 must give an empty list.
        Using f As New Form, g As New GaleryControl
            f.Controls.Add(g)
            g.SetObject(140, 7)
            Assert.That(g.Images.Count, [Is].EqualTo(1))
            Assert.That(Galery.LoadImage(g.Images(0)).Size, [Is].EqualTo(New Size(40, 30)))
            g.SetObject(140, 8)
            Assert.That(g.Images, [Is].Empty)
        End Using
    End Sub
End Class
