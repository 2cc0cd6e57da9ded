Imports System.IO
Imports System.Net
Imports System.Text

' Stand-in for the FIAS address service that lordetra.kladrapi.GetAddressFias asks.
' Usage: AddressService [port] [file] (default 9320 and AddressService.txt beside the program).
' GET /?query=words answers, one a line, the file's lines (guid, postal code, region, city, street,
' house, tab-separated) whose address holds every word of the query, at most 20.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "9320")
        Dim file = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AddressService.txt"))
        Dim lines = IO.File.ReadAllLines(file, Encoding.UTF8).Where(Function(l) l.Trim <> "").ToArray
        Dim server As New HttpListener
        server.Prefixes.Add($"http://127.0.0.1:{port}/")
        server.Start()
        Console.WriteLine("Address service on http://127.0.0.1:{0}/ ({1} addresses)", port, lines.Length)
        Do
            Dim c = server.GetContext()
            Dim words = If(c.Request.QueryString("query"), "").ToLowerInvariant.Split({" "c, ","c, "."c}, StringSplitOptions.RemoveEmptyEntries)
            Dim found = lines.Where(Function(a) words.Length > 0 AndAlso words.All(Function(w) a.Substring(a.IndexOf(vbTab) + 1).ToLowerInvariant.Contains(w))).Take(20)
            Dim body = Encoding.UTF8.GetBytes(String.Join(vbLf, found))
            c.Response.ContentType = "text/plain; charset=utf-8"
            c.Response.OutputStream.Write(body, 0, body.Length)
            c.Response.Close()
        Loop
    End Sub
End Module
