' Stand-in for the barcode server that network scanners hang on, speaking soldaro.barcodeclient's
' line protocol. Usage: BarcodeServer [port] (or BARCODE_SERVER_PORT; default 9311). It has one
' scanner, "scanner1", whose scans are the lines typed into this program: each goes to every client
' that opened the scanner and has it switched on.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    Private Const Scanner As String = "scanner1"
    Private ReadOnly Clients As New Dictionary(Of StreamWriter, Boolean) ' writer -> scanner on

    Sub Main(args As String())
        Dim port = CInt(If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("BARCODE_SERVER_PORT"), "9311")))
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("Barcode server on 127.0.0.1:{0}; type scans, one a line", port)
        Dim th As New Thread(Sub()
                                 Do
                                     Dim c = l.AcceptTcpClient()
                                     Dim t As New Thread(Sub() Serve(c)) With {.IsBackground = True}
                                     t.Start()
                                 Loop
                             End Sub) With {.IsBackground = True}
        th.Start()
        Do
            Dim line = Console.ReadLine()
            If line Is Nothing Then Thread.Sleep(Timeout.Infinite)
            SyncLock Clients
                For Each kv In Clients.Where(Function(x) x.Value).ToList()
                    Say(kv.Key, "SCAN " & Scanner & " " & line)
                Next
            End SyncLock
        Loop
    End Sub

    Private Sub Say(w As StreamWriter, line As String)
        Try
            w.WriteLine(line)
        Catch ex As IOException
        End Try
    End Sub

    Private Sub Serve(c As TcpClient)
        Dim w As New StreamWriter(c.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
        Dim r As New StreamReader(c.GetStream(), Encoding.UTF8)
        Try
            Do
                Dim line = r.ReadLine()
                If line Is Nothing Then Exit Do
                Dim p = line.Split({" "c}, 2)
                SyncLock Clients
                    Select Case p(0)
                        Case "LIST"
                            Say(w, "DEVICE " & Scanner & "|typed on the server's console")
                            Say(w, "END")
                        Case "OPEN"
                            If p.Length > 1 AndAlso p(1) <> "" AndAlso p(1) <> Scanner Then
                                Say(w, "ERROR no scanner " & p(1))
                            Else
                                Clients(w) = True
                                Say(w, "ACTIVE " & Scanner)
                            End If
                        Case "ON", "OFF"
                            If Clients.ContainsKey(w) Then
                                Clients(w) = p(0) = "ON"
                                Say(w, "SCANNER " & Scanner & " " & p(0))
                            End If
                    End Select
                End SyncLock
            Loop
        Catch ex As IOException
        End Try
        SyncLock Clients
            Clients.Remove(w)
        End SyncLock
        c.Close()
    End Sub
End Module
