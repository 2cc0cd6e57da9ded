Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Text

' Stand-in for the Autopiter vendor price service (autopiter.php) that 004's BrowserAutopiter asks.
' Usage: Autopiter [port] [file] (default 9340 and Autopiter.txt beside the program).
' The file holds (after # comment lines) the offers in the answer's own form, one a line, fields split by "::":
' +/- (the searched part / an analogue), catalogue name, searched number, warehouse town, maker,
' part number, title, count, price, days, item id, catalogue id, returnable 1/0, risk 0-16, pack.
' GET ?act=search&login=&search=&cat=&an= answers gzip+base64 text with the header Control:
' 1 - the catalogues (id::number::name) when the number is in more than one and no cat is given,
' 2 - the offers for the number (in cat; analogues only with an=1); no header when nothing matches
' or the login is empty.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "9340")
        Dim file = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Autopiter.txt"))
        Dim offers = IO.File.ReadAllLines(file, Encoding.UTF8).Where(Function(l) l.Trim <> "" AndAlso Not l.StartsWith("#")).Select(Function(l) Split(l, "::")).ToArray
        Dim server As New HttpListener
        server.Prefixes.Add($"http://127.0.0.1:{port}/")
        server.Start()
        Console.WriteLine("Autopiter on http://127.0.0.1:{0}/ ({1} offers)", port, offers.Length)
        Do
            Dim c = server.GetContext()
            Dim q = c.Request.QueryString
            Dim num = Clean(q("search")), cat = If(q("cat"), "")
            Dim found = offers.Where(Function(o) o(2) = num AndAlso (cat = "" OrElse o(11) = cat) AndAlso (o(0) = "+" OrElse q("an") = "1")).ToArray
            Dim cats = found.Where(Function(o) o(0) = "+").Select(Function(o) o(11) & "::" & o(5) & "::" & o(1)).Distinct.ToArray
            Dim mode = "", text = ""
            If q("act") = "search" AndAlso If(q("login"), "") <> "" AndAlso found.Length > 0 Then
                If cat = "" AndAlso cats.Length > 1 Then mode = "1" : text = String.Join(vbLf, cats) Else mode = "2" : text = String.Join(vbLf, found.Select(Function(o) String.Join("::", o)))
            End If
            If mode <> "" Then c.Response.AddHeader("Control", mode)
            Dim body = Encoding.ASCII.GetBytes(If(mode = "", "", Zip(text)))
            c.Response.OutputStream.Write(body, 0, body.Length)
            c.Response.Close()
        Loop
    End Sub

    Private Function Clean(s As String) As String
        Return New String(If(s, "").ToUpperInvariant.Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray)
    End Function

    Private Function Zip(text As String) As String
        Using ms As New MemoryStream
            Using gz As New GZipStream(ms, CompressionMode.Compress)
                Dim b = Encoding.UTF8.GetBytes(text)
                gz.Write(b, 0, b.Length)
            End Using
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function
End Module
