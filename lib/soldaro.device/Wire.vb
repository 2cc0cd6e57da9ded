Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Web.Script.Serialization

Namespace soldaro.device.client
    ''' <summary>
    ''' The device server's wire: one JSON line per request on a fresh TCP connection, one JSON line
    ''' back ({"ok":..., "code":..., "errors":[...], "results":{...}}). A device path is
    ''' "host:port/device", or just "device" on the server the DeviceServer setting names.
    ''' </summary>
    Friend Module Wire
        ''' <summary>
        ''' Shared by Request and Send; the length limit is lifted so long answer lines still
        ''' deserialize.
        ''' </summary>
        Friend ReadOnly Json As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}

        Friend Function Setting(key As String, def As String) As String
            ' From the saved file: a choice made in a settings window (the revision program's label printer) counts at once.
            Dim v = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings(key)?.Value
            ' A missing key and an empty value both fall back to def.
            Return If(String.IsNullOrEmpty(v), def, v)
        End Function

        Friend Function Request(path As String, op As String, Optional args As Object = Nothing) As Dictionary(Of String, Object)
            If String.IsNullOrEmpty(path) Then Throw New ArgumentException("Устройство не указано")
            If path.Contains("://") Then path = path.Substring(path.IndexOf("://") + 3)
            Dim server = Setting("DeviceServer", "127.0.0.1:9310"), device = path
            Dim i = path.LastIndexOf("/"c)
            If i >= 0 Then server = path.Substring(0, i) : device = path.Substring(i + 1)
            ' The anonymous type serializes as {"op":...,"device":...,"args":...}, with args null
            ' when none are given.
            Return Send(server, Json.Serialize(New With {op, device, args}))
        End Function

        ''' <summary>
        ''' Each call opens its own connection, and Using closes it after the single answer line is
        ''' read.
        ''' </summary>
        Friend Function Send(server As String, line As String) As Dictionary(Of String, Object)
            Dim hp = server.Split(":"c)
            ' The long receive timeout leaves room for slow device operations, while sending only
            ' has 10 s.
            Using c As New TcpClient() With {.ReceiveTimeout = 120000, .SendTimeout = 10000}
                Dim up = False
                Try
                    ' The connect gets 5 s and defaults to port 9310 when the server has no
                    ' ":port". A refused connection surfaces from Wait as AggregateException,
                    ' which is swallowed so it ends up as the IOException below.
                    up = c.ConnectAsync(hp(0), If(hp.Length > 1, CInt(hp(1)), 9310)).Wait(5000) AndAlso c.Connected
                Catch ex As AggregateException
                End Try
                If Not up Then Throw New IOException("Сервер устройств " & server & " не отвечает")
                Dim s = c.GetStream()
                ' The trailing line feed ends the request line the server reads.
                Dim b = Encoding.UTF8.GetBytes(line & vbLf)
                s.Write(b, 0, b.Length)
                ' Only the first answer line is read. Nothing means the server closed without
                ' answering.
                Dim answer = New StreamReader(s, Encoding.UTF8).ReadLine()
                If answer Is Nothing Then Throw New IOException("Сервер устройств " & server & " закрыл соединение")
                Return Json.Deserialize(Of Dictionary(Of String, Object))(answer)
            End Using
        End Function

        ''' <summary>
        ''' Values are converted with the invariant culture, so a weight like 12.5 arrives as "12.5"
        ''' for WeightScales to parse. A missing or null results gives an empty collection.
        ''' </summary>
        Friend Function Results(r As Dictionary(Of String, Object)) As NameValueCollection
            Dim n As New NameValueCollection
            If r.ContainsKey("results") AndAlso r("results") IsNot Nothing Then
                For Each kv In CType(r("results"), Dictionary(Of String, Object))
                    n(kv.Key) = Convert.ToString(kv.Value, Globalization.CultureInfo.InvariantCulture)
                Next
            End If
            Return n
        End Function

        Friend Function Errors(r As Dictionary(Of String, Object)) As List(Of String)
            If Not r.ContainsKey("errors") OrElse r("errors") Is Nothing Then Return New List(Of String)
            ' JavaScriptSerializer turns JSON arrays inside an untyped dictionary into ArrayList,
            ' hence this cast.
            Return CType(r("errors"), ArrayList).Cast(Of Object).Select(Function(x) CStr(x)).ToList()
        End Function

        Friend Function IsOk(r As Dictionary(Of String, Object)) As Boolean
            ' An answer without "ok" counts as failed.
            Return r.ContainsKey("ok") AndAlso CBool(r("ok"))
        End Function
    End Module
End Namespace
