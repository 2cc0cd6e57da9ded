' Sends view commands over HTTP to the display whose Monitors row matches this computer's name.
' InitMonitor finds that row and starts a 300 ms timer. The SetView overloads only store the
' newest command path in c_todo, and each tick takes and clears it and requests it from port 8887
' on the monitor's IP. A command queued before the previous one was sent replaces it.
Imports System.Runtime.CompilerServices
Imports System.Collections.Specialized
Imports System.Net.Cache
Imports System.Timers

Public Module PosMonitor
    Private WithEvents c_timer As New Timers.Timer(300)
    Private c_todo As String = ""
    Private c_mon As Monitors = Nothing
    ''' <summary>
    ''' Set once the lookup returns no row, so later InitMonitor calls skip the query.
    ''' </summary>
    Private c_nomon As Boolean = False

    Public Sub InitMonitor()
        If c_nomon Then Exit Sub
        Dim clientName As String = CompName()
        ' Single quotes in the computer name are doubled before it is placed inside the quoted
        ' argument.
        Dim reader As soldaro.services.SessionReader = Session.ExecuteReader($"exec dbo.web_posmonitor_getmonitor '{clientName?.Replace("'", "''")}'", )
        If reader.Read Then
            c_mon = New Monitors(reader)
        Else
            c_nomon = True
        End If
        reader.Close()
        If Not c_mon Is Nothing Then
            ' Queues a bare "set" so the first tick contacts the monitor.
            c_todo = "set"
            c_timer.Start()
            ' A zoom in the image gallery shows the zoomed image's URL on the monitor.
            AddHandler soldaro.images.client.GaleryControl.ImageZoom, Sub(url As String, scope As Integer, id As Integer, link As Guid)
                                                                      Dim params As New NameValueCollection
                                                                      params.Add("url", url)
                                                                      SetView("image", params)
                                                                  End Sub
        End If
    End Sub

    Public ReadOnly Property HaveMonitor As Boolean
        Get
            Return Not c_mon Is Nothing
        End Get
    End Property

    Public Sub SetView(ByVal cmd As String)
        SetView(cmd, "")
    End Sub

    ''' <summary>
    ''' For example, cmd "image" with params "url=x" stores "set?act=image&amp;url=x", and an empty
    ''' cmd stores just "set". Params are appended unescaped.
    ''' </summary>
    Public Sub SetView(ByVal cmd As String, params As String)
        Dim p As String = ""
        If cmd <> "" Then
            p = "act=" & cmd
            If params <> "" Then p &= "&" & params
        End If
        c_todo = "set" & If(p = "", "", "?") & p
    End Sub
    ''' <summary>
    ''' Values are escaped but keys are not, so url "a b" gives "set?act=image&amp;url=a%20b".
    ''' </summary>
    Public Sub SetView(ByVal cmd As String, params As NameValueCollection)
        Dim p As String = ""
        If cmd <> "" Then
            p = "act=" & cmd
            If Not params Is Nothing Then
                For Each k As String In params.AllKeys
                    p &= If(p = "", "", "&") & k & "=" & System.Uri.EscapeDataString(params(k))
                Next
            End If
        End If
        c_todo = "set" & If(p = "", "", "?") & p
    End Sub

    Private Sub c_timer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles c_timer.Elapsed
        ' Exchange takes the pending command and clears it in one step, so a SetView on another
        ' thread during a request waits for a later tick.
        Dim url As String = System.Threading.Interlocked.Exchange(c_todo, "")
        If url <> "" Then
            ' The timer is stopped for the duration of the request so that ticks never overlap.
            c_timer.Stop()
            ' Any failure is swallowed and the command is dropped. The timer still restarts
            ' afterwards.
            Try
                Dim client As New WebClientEx
                client.Timeout = 8000
                client.CachePolicy = New RequestCachePolicy(RequestCacheLevel.NoCacheNoStore)
                Dim req As String = $"http://{c_mon.IP}:8887/{url}"
                Dim result As String = client.DownloadString(req)
                If result = "OK" Then
                End If
                client = Nothing
            Catch ex As Exception

            End Try
            c_timer.Start()
        End If
    End Sub
End Module
