Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports NUnit.Framework
Imports soldaro.barcodeclient
Imports soldaro.device.client

' Runs the device and barcode stand-ins (device server on its default 127.0.0.1:9310, which the
' library's settings fall back to) and drives them through the product's client libraries.
<TestFixture>
Public Class DevicesTests
    ''' <summary>
    ''' A per-run temporary folder, unique through the GUID. The device server gets it as its output
    ''' folder, the tests read receipts, labels and images back from it, and teardown deletes it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "soldaro-devices-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Both processes are kept so teardown can kill them, and so the scan test can write to the
    ''' barcode server's standard input.
    ''' </summary>
    Private devices, barcodes As Process

    ''' <summary>
    ''' Launches the executable under mono from the test binary folder, with standard input and
    ''' output redirected. It then probes the port up to 100 times, 100 ms apart (about 10 seconds
    ''' in all), and returns as soon as a TCP connection succeeds. If none does, it kills the
    ''' process and throws.
    ''' </summary>
    Private Shared Function Start(exe As String, args As String, port As Integer) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & " " & args) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        For i = 1 To 100
            Try
                ' The connection only proves that the server listens; it is disposed at once.
                Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return p
                End Using
            Catch ex As Net.Sockets.SocketException
                ' Only a refused or failed connection counts as not ready yet; any other exception
                ' leaves Start at once.
                Thread.Sleep(100)
            End Try
        Next
        p.Kill()
        Throw New TimeoutException(exe & " did not start")
    End Function

    <OneTimeSetUp>
    Public Sub StartStandIns()
        ' The device server is started first. If it throws, the barcode server is never started,
        ' which the Nothing check in teardown allows for.
        devices = Start("DeviceServer.exe", "19310 " & dir, 19310)
        barcodes = Start("BarcodeServer.exe", "19311", 19311)
    End Sub

    <OneTimeTearDown>
    Public Sub StopStandIns()
        ' A process stays Nothing when setup failed before it started, and a process that already
        ' exited is not killed again.
        For Each p In {devices, barcodes}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
        ' Deleting comes after the kills, so no server is still writing into the folder.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Builds a one-line cheque of 2 × 450.5 = 901, paid in cash with pay. The tests choose pay
    ''' around that total: 901 and 1000 cover it, 900 falls one short.
    ''' </summary>
    Private Shared Function Cheque(pay As Double) As OnlineKKM.Cheque
        Dim ch As New OnlineKKM.Cheque With {.DocumentNumber = "Реализация №1", .UserName = "Кассир"}
        ch.Items.Add(New OnlineKKM.Cheque.Item With {.Name = "Масло 5W-30", .Count = 2, .Price = 450.5,
                     .NalogTax = OnlineKKM.GetNalogByRate(20, OnlineKKM.Cheque.Item.NalogTaxes.БезНДС)})
        ch.Payments.Add(New OnlineKKM.Cheque.Payment With {.Type = OnlineKKM.Cheque.Payment.PaymentTypes.Наличные, .Sum = pay})
        Return ch
    End Function

    <Test>
    Public Sub FiscalReceiptComesBackNumbered()
        Dim kkm As New OnlineKKM("kkm1")
        ' Both payments cover the 901 total, so both sales are expected to succeed.
        Dim r1 = kkm.Sale(Cheque(901))
        Dim r2 = kkm.Sale(Cheque(1000))
        Assert.That(r1.IsOk And r2.IsOk, String.Join("; ", r1.Exceptions))
        ' The second sale's document number must be exactly one more than the first's.
        Assert.That(CInt(r2.Results("DocNumber")), [Is].EqualTo(CInt(r1.Results("DocNumber")) + 1))
        Assert.That(CDate(r2.Results("CheckDate")).Date, [Is].EqualTo(Today))
        ' The register writes its receipts to a file named after the register id, in the folder
        ' the server was given.
        Assert.That(File.ReadAllText(Path.Combine(dir, "kkm1.receipts")), Does.Contain("Масло 5W-30"))
    End Sub

    <Test>
    Public Sub ShortPaymentIsRefusedBeforeTheRegister()
        ' 900 is one below the 901 total, so the sale must fail with a first message that names
        ' the total.
        Dim r = New OnlineKKM("kkm1").Sale(Cheque(900))
        Assert.That(r.IsOk, [Is].False)
        Assert.That(r.Exceptions(0), Does.Contain("901"))
    End Sub

    <Test>
    Public Sub LabelPrintsToAFile()
        ' AddParam fills the {code} and {name} placeholders, and Print(2) must report two copies.
        ' Single requires exactly one label file in the shared folder.
        Dim label As New Label With {.Template = "{code} {name}"}
        label.AddParam("code", "000042")
        label.AddParam("name", "Фильтр")
        Assert.That(label.Print(2), [Is].EqualTo(2))
        Dim printed = Directory.GetFiles(dir, "label-*.txt").Single()
        Assert.That(File.ReadAllText(printed), Does.Contain("000042 Фильтр"))
    End Sub

    <Test>
    Public Sub CardPaymentIsApprovedWithASlip()
        ' Pays 901 on terminal pos1; the slip text comes back in Params("Cheque").
        Dim r = Equaring.DoPayment("pos1", 901)
        Assert.That(r.IsOK, r.Description)
        Assert.That(r.Params("Cheque"), Does.Contain("ОДОБРЕНО"))
        ' Date and time arrive as separate parameters and are joined with a space so CDate can
        ' parse them together.
        Assert.That(CDate(r.Params("TrxDate") & " " & r.Params("TrxTime")).Date, [Is].EqualTo(Today))
    End Sub

    ' The window asking to follow the terminal closes as soon as the operation ends, however fast it answers.
    <Test>
    Public Sub TheTerminalWindowClosesWhenTheOperationEnds()
        ' Five rounds in a row, so a close that depends on the timing of one round still shows up.
        For i = 1 To 5
            Assert.That(Equaring.DoCompareGUI("pos1").IsOK)
        Next
    End Sub

    <Test>
    Public Sub ReceiptPrintsAsAnImage()
        ' Lays out a centred title, a grid row with a right-aligned cell 20 wide, and a centred QR
        ' of size 168, then prints to printer1. The server saves the result as a png named after
        ' the printer.
        Dim p As New PrinterDirect
        p.AddString("КАССОВЫЙ ЧЕК №1").Align = StringAlignment.Center
        With p.AddGrid : .AddString("ИТОГ") : .AddString("901.00", 20).Align = StringAlignment.Far : End With
        p.AddQR("t=20261215T0410&s=901.00", 168).Align = StringAlignment.Center
        Assert.That(p.Print("printer1"))
        Using img = Image.FromFile(Directory.GetFiles(dir, "printer1-*.png").Single())
            ' The image must be taller than the 168 given to AddQR, so it holds more than the QR
            ' code alone.
            Assert.That(img.Height, [Is].GreaterThan(168))
        End Using
    End Sub

    <Test>
    Public Sub TypedScanReachesTheClient()
        ' The handlers are attached before Connect, so neither the activation nor the scan can
        ' arrive unobserved.
        Dim client As New TCPClient
        Dim active As New ManualResetEventSlim, scanned As String = Nothing, got As New ManualResetEventSlim
        AddHandler client.DeviceActivated, Sub(id) active.Set()
        AddHandler client.BarcodeClear, Sub(data)
                                            scanned = data
                                            got.Set()
                                        End Sub
        Assert.That(client.Connect(New PublicData.PortSettings With {.Host = "127.0.0.1:19311"}))
        ' Waiting for activation before writing ensures the client is ready when the server sends
        ' the code.
        Assert.That(active.Wait(5000))
        ' A line written to the barcode server's standard input acts as a typed scan. Flush pushes
        ' it through the redirected stream at once.
        barcodes.StandardInput.WriteLine("4601234567890")
        barcodes.StandardInput.Flush()
        Assert.That(got.Wait(5000))
        Assert.That(scanned, [Is].EqualTo("4601234567890"))
        client.Disconnect()
    End Sub
End Class
