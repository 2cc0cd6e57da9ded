Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Threading

Namespace soldaro.barcodeclient
    ''' <summary>
    ''' Client of a barcode server, one text line per message over TCP. The client sends LIST,
    ''' OPEN &lt;device&gt;, ON and OFF; the server answers DEVICE &lt;id&gt;|&lt;description&gt; lines
    ''' ending with END, ACTIVE &lt;id&gt;, SCANNER &lt;id&gt; ON|OFF, ERROR &lt;text&gt;, and pushes
    ''' SCAN &lt;id&gt; &lt;data&gt; for each scan. Events come on Invoker's thread when it is set.
    ''' </summary>
    Public Class TCPClient
        ''' <summary>
        ''' The live connection, or Nothing when there is none. Listen checks whether its own client
        ''' is still this one, so when Disconnect or a new Connect clears or replaces the field, the
        ''' old listener ends without raising any events.
        ''' </summary>
        Private c_client As Net.Sockets.TcpClient
        ''' <summary>
        ''' This is the writer on the current client's stream, and Connect sets it before c_client.
        ''' Send locks on it so that lines written from different threads do not interleave.
        ''' </summary>
        Private c_writer As StreamWriter

        Public Property Invoker As ISynchronizeInvoke

        Public Event Barcode(DeviceID As String, Code As String)
        Public Event BarcodeClear(data As String)
        Public Event Connected(settings As PublicData.PortSettings)
        Public Event ConnectionAttempt(settings As PublicData.PortSettings)
        Public Event ConnectionLost()
        Public Event ServerDroped()
        Public Event DeviceActivated(DeviceID As String)
        Public Event DeviceEnabled()
        Public Event DeviceDisabled()
        Public Event ScannerOnOff(DeviceID As String, Mode As Boolean)

        Public ReadOnly Property IsConnected As Boolean
            Get
                ' The field is read once into a local, so the null check and the Connected call
                ' see the same client even if another thread clears the field between them.
                Dim c = c_client
                Return c IsNot Nothing AndAlso c.Connected
            End Get
        End Property

        Private Sub Fire(a As Action)
            Dim inv = Invoker
            ' With no invoker, or when already on the invoker's thread, the action runs at once on
            ' the calling thread; for events from Listen that is the background "Barcode client"
            ' thread. BeginInvoke only posts the call, so the listener never waits for the
            ' handler.
            If inv IsNot Nothing AndAlso inv.InvokeRequired Then inv.BeginInvoke(a, Nothing) Else a()
        End Sub

        Private Shared Function Open(host As String) As Net.Sockets.TcpClient
            Dim hp = host.Split(":"c)
            Dim c As New Net.Sockets.TcpClient
            Try
                ' Waits at most 5000 ms. A timeout, a refused connection or any other exception
                ' falls through to Close and the IOException.
                If c.ConnectAsync(hp(0), If(hp.Length > 1, CInt(hp(1)), 9311)).Wait(5000) AndAlso c.Connected Then Return c
            Catch
            End Try
            c.Close()
            Throw New IOException("Сервер штрих-кодов " & host & " не отвечает")
        End Function

        Public Function Connect(settings As PublicData.PortSettings) As Boolean
            ' Any earlier connection is dropped first. Disconnect clears the field before closing,
            ' so that connection's listener returns without raising ConnectionLost.
            Disconnect()
            Fire(Sub() RaiseEvent ConnectionAttempt(settings))
            Try
                Dim c = Open(settings.Host)
                ' Uses UTF-8 without a byte-order mark and LF line ends, with AutoFlush on so that
                ' each WriteLine goes out at once.
                c_writer = New StreamWriter(c.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
                ' The field is set before the listener starts, so Listen's check at its end treats
                ' this client as the current one.
                c_client = c
                Dim reader As New StreamReader(c.GetStream(), Encoding.UTF8)
                ' The listener gets this client and reader as arguments. Reading starts before
                ' OPEN is sent, so the server's ACTIVE answer is not missed.
                Dim th As New Thread(Sub() Listen(c, reader)) With {.IsBackground = True, .Name = "Barcode client"}
                th.Start()
                ' Send swallows IOException, so a failed OPEN still lets Connect return True; the
                ' failure then reaches the caller through the listener's events.
                Send("OPEN " & settings.DeviceID)
                ' Connected means that OPEN was written, not that the server accepted it;
                ' acceptance arrives later as DeviceActivated.
                Fire(Sub() RaiseEvent Connected(settings))
                Return True
            Catch
                ' Any failure while opening or setting up the streams ends here: it raises
                ' ConnectionLost and returns False, and no exception leaves Connect.
                Fire(Sub() RaiseEvent ConnectionLost())
                Return False
            End Try
        End Function

        Public Sub Disconnect()
            ' The field is cleared before the close. Closing makes the listener's ReadLine fail,
            ' and because c_client no longer holds that client, Listen returns without raising
            ' events.
            Dim c = c_client
            c_client = Nothing
            If c IsNot Nothing Then c.Close()
        End Sub

        Public Sub ScannerOn()
            Send("ON")
        End Sub

        Public Sub ScannerOff()
            Send("OFF")
        End Sub

        Private Sub Send(line As String)
            Try
                ' The line is dropped without notice when there is no connection. The lock keeps
                ' writes from several threads whole.
                If IsConnected Then SyncLock c_writer : c_writer.WriteLine(line) : End SyncLock
            Catch ex As IOException
            End Try
        End Sub

        Private Sub Listen(c As Net.Sockets.TcpClient, reader As StreamReader)
            ' Set only when the server ends the stream (ReadLine returns Nothing). An exception
            ' from a broken or locally closed socket leaves it False.
            Dim closedByServer = False
            Try
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then closedByServer = True : Exit Do
                    ' The line is split into at most three parts so scan data keeps its spaces:
                    ' "SCAN 7 AB 12" gives "SCAN", "7" and "AB 12". Lines with any other first
                    ' word are ignored.
                    Dim p = line.Split({" "c}, 3)
                    Select Case p(0)
                        Case "ACTIVE"
                            ' An ACTIVE line raises two events, in this order: DeviceActivated,
                            ' then DeviceEnabled.
                            Fire(Sub() RaiseEvent DeviceActivated(p(1)))
                            Fire(Sub() RaiseEvent DeviceEnabled())
                        Case "SCANNER"
                            ' Mode is True only for an exact "ON"; any other third word counts as
                            ' off.
                            Fire(Sub() RaiseEvent ScannerOnOff(p(1), p(2) = "ON"))
                        Case "SCAN"
                            ' "SCAN 7" with no data gives Barcode and BarcodeClear an empty
                            ' string.
                            Dim data = If(p.Length > 2, p(2), "")
                            Fire(Sub() RaiseEvent Barcode(p(1), data))
                            Fire(Sub() RaiseEvent BarcodeClear(data))
                        Case "ERROR"
                            ' The error text is not passed on; the line only raises
                            ' DeviceDisabled.
                            Fire(Sub() RaiseEvent DeviceDisabled())
                    End Select
                Loop
            Catch
            End Try
            ' A connection that was replaced or disconnected ends here, without cleanup or events.
            If c IsNot c_client Then Return
            c_client = Nothing
            c.Close()
            ' The order of events is ServerDroped (only after a clean close by the server), then
            ' DeviceDisabled, then ConnectionLost.
            If closedByServer Then Fire(Sub() RaiseEvent ServerDroped())
            Fire(Sub() RaiseEvent DeviceDisabled())
            Fire(Sub() RaiseEvent ConnectionLost())
        End Sub

        ''' <summary>The scanners a server offers, as "id|description".</summary>
        Private Shared Function ListDevices(host As String) As List(Of String)
            Dim list As New List(Of String)
            ' A separate short-lived connection is used for the list. Open's IOException reaches
            ' the caller, where SelectDevice shows it in a message box.
            Using c = Open(host)
                Dim w As New StreamWriter(c.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
                w.WriteLine("LIST")
                Dim r As New StreamReader(c.GetStream(), Encoding.UTF8)
                Do
                    Dim line = r.ReadLine()
                    ' Reading stops at END or when the server closes the stream. Lines that are
                    ' not DEVICE lines are skipped, and Substring(7) removes "DEVICE ", which
                    ' leaves "id|description".
                    If line Is Nothing OrElse line = "END" Then Exit Do
                    If line.StartsWith("DEVICE ") Then list.Add(line.Substring(7))
                Loop
            End Using
            Return list
        End Function

        ''' <summary>Asks the user for a server and one of its scanners; Nothing when cancelled.</summary>
        Public Shared Function SelectDevice() As PublicData.PortSettings
            ' The host box is filled from the default device when there is one, otherwise with the
            ' local address on port 9311.
            Dim d = PublicData.GetDefaultDevice()
            Using f As New Form With {.Text = "Сканер штрих-кодов", .Size = New Size(360, 300), .StartPosition = FormStartPosition.CenterScreen}
                Dim host As New TextBox With {.Dock = DockStyle.Top, .Text = If(d Is Nothing, "127.0.0.1:9311", d.Host)}
                Dim find As New Button With {.Dock = DockStyle.Top, .Text = "Найти сканеры"}
                Dim lst As New ListBox With {.Dock = DockStyle.Fill}
                Dim ok As New Button With {.Dock = DockStyle.Bottom, .Text = "Выбрать", .DialogResult = DialogResult.OK}
                AddHandler find.Click, Sub()
                                           lst.Items.Clear()
                                           Try
                                               ' Each click queries the server again. On an error
                                               ' the list stays empty and the message is shown.
                                               lst.Items.AddRange(ListDevices(host.Text.Trim()).ToArray())
                                           Catch ex As Exception
                                               MessageBox.Show(ex.Message, f.Text)
                                           End Try
                                       End Sub
                ' The filling list box is first in the collection, so it takes the space that the
                ' others leave; the host box docks above the find button.
                f.Controls.AddRange({lst, find, host, ok})
                ' OK with no scanner selected is treated the same as a cancel.
                If f.ShowDialog() <> DialogResult.OK OrElse lst.SelectedItem Is Nothing Then Return Nothing
                ' The entry is split at its first bar: "3|Front desk" gives DeviceID "3" and
                ' SubDevice "Front desk". An entry with no bar gets an empty SubDevice.
                Dim p = CStr(lst.SelectedItem).Split({"|"c}, 2)
                Return New PublicData.PortSettings With {.Host = host.Text.Trim(), .DeviceID = p(0), .SubDevice = If(p.Length > 1, p(1), "")}
            End Using
        End Function
    End Class

    ''' <summary>The name the revision program gives the same client.</summary>
    Public Class BarcodeClient
        Inherits TCPClient
    End Class
End Namespace
