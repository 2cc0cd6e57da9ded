' Stand-in for the image server, the file store, the web catalogue service and the web hosts the
' POS names (WebSites.vb): an HttpListener on 127.0.0.1 that keeps images and stored files in a
' folder and answers catalogue requests from a data file. Usage: soldaro.contentserver.exe <port> <folder>
' [connection string] (the database that monitor content uploads are recorded in; default the database
' stand-in on 127.0.0.1, port SOLDARO_DB_PORT or 3307).
Imports System.IO
Imports System.Net

Public Class ContentServer
    Private ReadOnly _root As String
    Private ReadOnly _listener As New HttpListener
    Private ReadOnly _lock As New Object
    Private Shared _db As String

    Public Shared Sub Main(args As String())
        _db = If(args.Length > 2, args(2), "Server=127.0.0.1;Port=" & If(Environment.GetEnvironmentVariable("SOLDARO_DB_PORT"), "3307") & ";Database=de;User ID=admin;Password=admin")
        Dim s As New ContentServer(CInt(args(0)), args(1))
        Console.WriteLine("listening on port " & args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving http://127.0.0.1:port/ from the folder root.</summary>
    Public Sub New(port As Integer, root As String)
        _root = root
        Directory.CreateDirectory(Path.Combine(root, "images"))
        Directory.CreateDirectory(Path.Combine(root, "store"))
        _listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        _listener.Start()
        Dim t As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub Listen()
        While _listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = _listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Try
                Dim body As Byte()
                SyncLock _lock
                    body = Handle(ctx.Request)
                End SyncLock
                If body Is Nothing Then ctx.Response.StatusCode = 404 : body = {}
                ctx.Response.OutputStream.Write(body, 0, body.Length)
            Catch ex As Exception
                Console.Error.WriteLine(ex)
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.Close()
        End While
    End Sub

    Private Function Handle(rq As HttpListenerRequest) As Byte()
        Dim q = rq.QueryString
        Dim parts = rq.Url.AbsolutePath.Trim("/"c).Split("/"c)
        Dim upload As Byte() = Nothing
        If rq.HasEntityBody Then
            Using ms As New MemoryStream
                rq.InputStream.CopyTo(ms)
                upload = ms.ToArray()
            End Using
        End If
        Select Case parts(0)
            Case "images" : If parts(1) <> "doccarscheme" Then Return Images(parts, q, upload) Else Return Web(parts, q, upload, "")
            Case "store" : Return Store(parts(parts.Length - 1), q, upload)
            Case "catalog" : Return CatalogService.Answer(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalog.json"), parts(1), upload)
            Case Else : Return Web(parts, q, upload, If(upload Is Nothing, "", System.Text.Encoding.UTF8.GetString(upload)))
        End Select
        Return Nothing
    End Function

    Private Shared Function Text(s As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(s)
    End Function

    ' images/list|put|delete?scope=&id=[&name=], or images/<scope>/<id>/<name> for the image itself
    Private Function Images(parts As String(), q As Specialized.NameValueCollection, upload As Byte()) As Byte()
        If parts.Length = 4 Then
            Dim f = Path.Combine(_root, "images", CInt(parts(1)).ToString(), CInt(parts(2)).ToString(), Path.GetFileName(parts(3)))
            Return If(File.Exists(f), File.ReadAllBytes(f), Nothing)
        End If
        Dim dir = Path.Combine(_root, "images", CInt(q("scope")).ToString(), CInt(q("id")).ToString())
        Select Case parts(1)
            Case "list"
                If Not Directory.Exists(dir) Then Return {}
                Return Text(String.Join(vbLf, Directory.GetFiles(dir).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f)))
            Case "put"
                Directory.CreateDirectory(dir)
                Dim name = Date.UtcNow.Ticks.ToString("D19") & ".jpg"
                File.WriteAllBytes(Path.Combine(dir, name), upload)
                Return Text(name)
            Case "delete"
                File.Delete(Path.Combine(dir, Path.GetFileName(q("name"))))
                Return {}
        End Select
        Return Nothing
    End Function

    ' store/list?guid=&type=, store/put?guid=&type=&name=, store/FileGet.php?id=, store/delete?id=
    ' Each file is <id>.bin with <id>.txt holding its owner's guid, type and name, one a line.
    Private Function Store(action As String, q As Specialized.NameValueCollection, upload As Byte()) As Byte()
        Dim dir = Path.Combine(_root, "store")
        Dim ids = Directory.GetFiles(dir, "*.txt").Select(Function(f) CInt(Path.GetFileNameWithoutExtension(f))).OrderBy(Function(i) i).ToList()
        Select Case action
            Case "list"
                Dim key = q("guid").ToLowerInvariant() & vbLf & CInt(q("type"))
                Return Text(String.Join(vbLf, ids.Select(Function(i) File.ReadAllLines(Path.Combine(dir, i & ".txt"))).
                    Select(Function(m, n) New With {m, .id = ids(n)}).
                    Where(Function(x) x.m(0) & vbLf & x.m(1) = key).Select(Function(x) x.id & vbTab & x.m(2))))
            Case "put"
                Dim id = If(ids.Count = 0, 1, ids.Max() + 1)
                File.WriteAllBytes(Path.Combine(dir, id & ".bin"), upload)
                File.WriteAllLines(Path.Combine(dir, id & ".txt"), {q("guid").ToLowerInvariant(), CInt(q("type")).ToString(), Path.GetFileName(q("name"))})
                Return Text(id.ToString())
            Case "FileGet.php"
                Dim f = Path.Combine(dir, CInt(q("id")) & ".bin")
                Return If(File.Exists(f), File.ReadAllBytes(f), Nothing)
            Case "delete"
                Dim id = CInt(q("id"))
                File.Delete(Path.Combine(dir, id & ".bin"))
                File.Delete(Path.Combine(dir, id & ".txt"))
                Return {}
        End Select
        Return Nothing
    End Function
End Class
