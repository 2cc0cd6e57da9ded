Imports System.IO
Imports System.Net
Imports System.Text

' Stand-in for the web shop's price server (014's PServer, appSettings key "products.net.velledor.example").
' Usage: WebPrice [port] [log] (default 9350 and WebPrice.log beside the program).
' GET ?action=reloadprices reloads the price lists: it appends the time to the log and answers
' "OK <number of reloads>"; any other action answers 400.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "9350")
        Dim log = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebPrice.log"))
        Dim server As New HttpListener
        server.Prefixes.Add($"http://127.0.0.1:{port}/")
        server.Start()
        Console.WriteLine("WebPrice on http://127.0.0.1:{0}/", port)
        Do
            Dim c = server.GetContext()
            Dim text = "unknown action"
            If c.Request.QueryString("action") = "reloadprices" Then
                File.AppendAllText(log, Now.ToString("s") & " reloadprices" & vbLf)
                text = "OK " & File.ReadAllLines(log).Length
            Else
                c.Response.StatusCode = 400
            End If
            Dim body = Encoding.UTF8.GetBytes(text)
            c.Response.OutputStream.Write(body, 0, body.Length)
            c.Response.Close()
        Loop
    End Sub
End Module
