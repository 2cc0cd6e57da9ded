' Stand-in for the device server (fiscal registers, card terminals, printers, scales), speaking the
' one-JSON-line-per-connection protocol of soldaro.device. Usage: DeviceServer [port] [folder]
' (or DEVICE_SERVER_PORT / DEVICE_SERVER_DIR; defaults 9310 and ./deviceserver). Its devices:
' kkm1 numbers each receipt and records it in kkm1.receipts; pos1 (terminal) and agent1 (Agent)
' approve payments; printer1 and label write what they print to files; scale1 reads its load from
' scale1.weight ("overload" past its range).
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Web.Script.Serialization

Module Program
    Private ReadOnly Json As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
    Private ReadOnly Devices As New Dictionary(Of String, String) From {
        {"kkm1", "kkm"}, {"pos1", "terminal"}, {"agent1", "Agent"}, {"scale1", "Scale"}, {"printer1", "Printer"}, {"label", "Printer"}}
    Private Folder As String
    Private ReadOnly Lock As New Object

    Sub Main(args As String())
        Dim port = CInt(If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("DEVICE_SERVER_PORT"), "9310")))
        Folder = Path.GetFullPath(If(args.Length > 1, args(1), If(Environment.GetEnvironmentVariable("DEVICE_SERVER_DIR"), "deviceserver")))
        Directory.CreateDirectory(Folder)
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("Device server on 127.0.0.1:{0}, files in {1}", port, Folder)
        Do
            Dim c = l.AcceptTcpClient()
            Dim th As New Thread(Sub() Serve(c)) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub

    Private Sub Serve(c As TcpClient)
        Using c
            Dim s = c.GetStream()
            Dim line = New StreamReader(s, Encoding.UTF8).ReadLine()
            Dim answer As Object
            Try
                SyncLock Lock
                    answer = Handle(Json.Deserialize(Of Dictionary(Of String, Object))(line))
                End SyncLock
            Catch ex As Exception
                answer = Fail(ex.Message)
            End Try
            Dim b = Encoding.UTF8.GetBytes(Json.Serialize(answer) & vbLf)
            s.Write(b, 0, b.Length)
        End Using
    End Sub

    Private Function Fail(message As String, Optional code As Integer = 1) As Object
        Return New With {.ok = False, code, .errors = {message}}
    End Function

    Private Function Ok(results As Dictionary(Of String, String)) As Object
        Return New With {.ok = True, .code = 0, .errors = New String() {}, results}
    End Function

    Private Function Handle(m As Dictionary(Of String, Object)) As Object
        Dim op = CStr(m("op"))
        If op = "list" Then Return New With {.name = "DeviceServer " & Environment.MachineName, .points = Devices.Select(Function(d) New With {.name = d.Key, .kind = d.Value}).ToArray()}
        Dim dev = CStr(m("device")), kind As String = Nothing
        If Not Devices.TryGetValue(dev, kind) Then Return Fail("Нет устройства " & dev)
        Dim a = If(TryCast(m("args"), Dictionary(Of String, Object)), New Dictionary(Of String, Object))
        Select Case kind
            Case "kkm" : Return Kkm(dev, op, a)
            Case "terminal", "Agent" : Return Terminal(dev, op, a)
            Case "Printer" : Return Printer(dev, op, a)
            Case "Scale"
                Dim f = Path.Combine(Folder, dev & ".weight")
                Return Ok(New Dictionary(Of String, String) From {{"weight", If(File.Exists(f), File.ReadAllText(f).Trim(), "0")}})
        End Select
        Return Fail("Неизвестная операция " & op)
    End Function

    ' kkm state: session, number of the last document, cheques in the session, session open (0/1)
    Private Function Kkm(dev As String, op As String, a As Dictionary(Of String, Object)) As Object
        Dim stateFile = Path.Combine(Folder, dev & ".state")
        Dim st = If(File.Exists(stateFile), File.ReadAllText(stateFile).Split(" "c).Select(AddressOf Integer.Parse).ToArray(), {1, 0, 0, 0})
        Dim r As New Dictionary(Of String, String) From {{"SerialNumber", "0000000001"}, {"RNKKT", "0000000001000001"}, {"FN", "9999000000000001"}, {"Session", CStr(st(0))}}
        Select Case op
            Case "test", "x"
            Case "z"
                If st(3) = 0 Then Return Fail("Смена не открыта")
                st = {st(0) + 1, st(1) + 1, 0, 0}
            Case "slip"
                File.AppendAllText(Path.Combine(Folder, dev & ".slips"), CStr(a("text")) & vbLf & "----" & vbLf)
            Case "sale", "return"
                Dim items = TryCast(a("Items"), ArrayList)
                If items Is Nothing OrElse items.Count = 0 Then Return Fail("В чеке нет позиций")
                Dim total = items.Cast(Of Dictionary(Of String, Object)).Sum(Function(i) CDec(i("Count")) * CDec(i("Price")) - CDec(i("Discount")))
                st = {st(0), st(1) + 1, st(2) + 1, 1}
                r("DocNumber") = CStr(st(1))
                r("CheckInSession") = CStr(st(2))
                r("CheckDate") = Now.ToString("yyyy-MM-dd HH:mm:ss")
                r("FiscalSign") = CStr((CLng(st(1)) * 2654435761L + CLng(total * 100)) Mod 4294967291L)
                File.AppendAllText(Path.Combine(Folder, dev & ".receipts"), Json.Serialize(New With {op, .results = r, .cheque = a}) & vbLf)
            Case Else
                Return Fail("Неизвестная операция " & op)
        End Select
        File.WriteAllText(stateFile, String.Join(" ", st))
        Return Ok(r)
    End Function

    Private Function Terminal(dev As String, op As String, a As Dictionary(Of String, Object)) As Object
        Dim r As New Dictionary(Of String, String) From {{"TermNum", dev}, {"MerchNum", "1"}, {"TrxDate", Today.ToString("yyyy-MM-dd")}, {"TrxTime", Now.ToString("HH:mm:ss")}}
        Dim title = "СВЕРКА ИТОГОВ"
        If op <> "compare" Then
            Dim sum = CDec(a("sum"))
            If sum <= 0 Then Return Fail("Неверная сумма", 2)
            Dim card = If(a.ContainsKey("card"), CStr(a("card")), ""), owner = If(a.ContainsKey("owner"), CStr(a("owner")), "")
            r("ClientCard") = If(card = "", "************0001", card)
            r("ClientName") = If(owner = "", "CARDHOLDER", owner)
            r("ClientExpiryDate") = "12/30"
            r("CardName") = "VISA"
            r("OwnCard") = "0"
            r("IsPIN") = "1"
            r("AuthCode") = (Now.Ticks Mod 1000000).ToString("000000")
            r("RRN") = (Now.Ticks Mod 1000000000000L).ToString("000000000000")
            r("Hash") = Convert.ToBase64String(BitConverter.GetBytes(r("ClientCard").GetHashCode()))
            title = If(op = "refund", "ВОЗВРАТ", "ОПЛАТА") & vbCrLf & "СУММА: " & sum.ToString("0.00", CultureInfo.InvariantCulture) & vbCrLf & "КАРТА: " & r("ClientCard")
        End If
        r("Cheque") = dev & vbCrLf & title & vbCrLf & "ОДОБРЕНО" & vbCrLf & "===="
        File.AppendAllText(Path.Combine(Folder, dev & ".trx"), Json.Serialize(New With {op, .results = r}) & vbLf)
        Return Ok(r)
    End Function

    Private Function Printer(dev As String, op As String, a As Dictionary(Of String, Object)) As Object
        Dim n = Directory.GetFiles(Folder, dev & "-*").Length + 1
        Dim name = Path.Combine(Folder, String.Format("{0}-{1:0000}", dev, n))
        Select Case op
            Case "print"
                File.WriteAllBytes(name & ".png", Convert.FromBase64String(CStr(a("image"))))
                Return Ok(New Dictionary(Of String, String))
            Case "label"
                Dim params = CType(a("Params"), Dictionary(Of String, Object))
                Dim text = CStr(a("Template"))
                If text = "" Then text = String.Join(vbLf, params.Select(Function(p) p.Key & ": {" & p.Key & "}"))
                For Each p In params
                    text = text.Replace("{" & p.Key & "}", CStr(p.Value))
                Next
                Dim count = CInt(a("count"))
                File.WriteAllText(name & ".txt", "copies: " & count & vbLf & text & vbLf)
                Return Ok(New Dictionary(Of String, String) From {{"printed", CStr(count)}})
        End Select
        Return Fail("Неизвестная операция " & op)
    End Function
End Module
