' Receives scanned codes from a TCPClient scanner connection, or from OnBarcodeEmulation, and
' cleans up the text. It then classifies the code as EAN, legacy internal code, short document
' code or GS-separated marking code, and attaches any goods codes found in the database. Each scan
' is offered in a fixed order: the exclusive receiver, DE: command handlers, OnBarcodeFiltering
' and OnBarcode subscribers, and finally the active MDI child, with earlier stages able to end
' processing by setting Handled. InitBarcodeService must run after the main window exists, because
' it binds the status item that StateChange updates. Connecting runs on background threads and
' status changes are marshalled back to the UI thread, while a rolling history of the last 30
' events feeds the log window.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.Remoting.Contexts
Imports System.Threading

Imports DevExpress.XtraBars

Imports soldaro.barcodeclient
Imports soldaro.services

Imports System.Xml

' Класс обработчика штрих-кодов
Public Module GlobalBarcode
    ''' <summary>
    ''' Scanner connection whose BarcodeClear, Connected, ConnectionAttempt and ServerDroped events
    ''' are bound through Handles; StopBarcodeServices disconnects it and sets it to Nothing.
    ''' </summary>
    Private WithEvents c_barcode As New TCPClient
    ''' <summary>
    ''' Exclusive receiver set by AttachMonopolise; while it is not Nothing it sees every scan
    ''' before commands and events, through a late-bound Barcode(e) call.
    ''' </summary>
    Private c_invoker As Object = Nothing

    ''' <summary>
    ''' Rolling list of HistoryItem entries, capped at 30 by AddHisory and handed to the log window.
    ''' </summary>
    Private c_history As New Collection
    ' Каркас хранения истории
    Public Class HistoryItem
        Public d As Date = Now
        Public memo As String = ""
    End Class
    ' Класс считанного штрих-кода
    Public Class MarkirovkaData
        Public Property Gtin As String
        Public Property Serial As String
        Public Property Id As Integer = 0            'ID из таблицы GoodsMarkirovka, если считано в кассе
        Public Property Rip8005 As String
        Public Property KIZ As String
        Public Property RAWData As String
        Public Property GoodCode As Integer = 0     ' Добавлено 2023.06.15 для определения кода товара, если КИЗ передан в этом структуре. Так можно позваолять аггрегацию
        Public Property SaleDocumentID As Integer = 0 ' Добавлено 2024.01.15
        Public Property SystemID As Integer = 0       ' Добавлено 2024.01.15

        ''' <summary>
        ''' Extra data loaded from the gmkEx column; GetEx expects a root element named data.
        ''' </summary>
        Public Property Ex As XmlDocument

        ''' <summary>
        ''' Returns the inner text of child element name under data, or def when that child is
        ''' absent; for example &lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt; gives "5" for x and
        ''' def for y.
        ''' </summary>
        Public Function GetEx(name As String, Optional def As String = "") As String
            If Ex("data")(name) Is Nothing Then
                Return def
            End If
            Return Ex("data")(name).InnerText
        End Function

    End Class
    ' Класс аргументов события
    Public Class BarcodeDataEventArgs
        Private c_barcode As String
        Private c_ID As String
        Private c_handled As Boolean = False
        Private c_goods As String()
        Public ReadOnly Property Barcode() As String
            Get
                Return c_barcode
            End Get
        End Property
        Public ReadOnly Property ID() As String
            Get
                Return c_ID
            End Get
        End Property
        ' Устанавливается в True, если приложение распознало и обработало 
        Public Property Handled() As Boolean
            Get
                Return c_handled
            End Get
            Set(value As Boolean)
                c_handled = value
            End Set
        End Property
        Public Property Mark As MarkirovkaData = Nothing ' Собираем сюда данные маркировки
        Public Property IsEAN As Boolean = False
        ''' <summary>
        ''' Goods codes found for the scan, as strings; stays Nothing when classification finds
        ''' nothing.
        ''' </summary>
        Public Property Goods As String()
            Get
                Return c_goods
            End Get
            Set(value As String())
                c_goods = value
            End Set
        End Property
        ''' <summary>
        ''' id is a fresh GUID per scan in c_barcode_BarcodeClear; bc is the cleaned scan text.
        ''' </summary>
        Public Sub New(id As String, bc As String)
            c_ID = id
            c_barcode = bc

        End Sub
    End Class
    Public Event OnBarcodeHistory(hi As HistoryItem)
    ''' <summary>
    ''' Raises OnBarcodeHistory before storing the item, then drops the oldest entry (Collection
    ''' index 1) once the count passes 30, so at most 30 remain.
    ''' </summary>
    Private Sub AddHisory(txt As String)
        Dim hi As New HistoryItem With {.memo = txt}
        RaiseEvent OnBarcodeHistory(hi)
        c_history.Add(hi)

        If c_history.Count > 30 Then
            c_history.Remove(1)
        End If

    End Sub
    ''' <summary>
    ''' Reconnects to the stored default device on a background thread, disconnecting first if
    ''' already connected; with no default device it raises OnBarcodeDisabled instead.
    ''' </summary>
    Public Sub ServerChanged()
        Dim d As PublicData.PortSettings = PublicData.GetDefaultDevice
        If d IsNot Nothing Then
            Dim th As New Thread(Sub(param As Object)

                                     If (c_barcode.IsConnected) Then
                                         c_barcode.Disconnect()
                                     End If

                                     If d IsNot Nothing Then
                                         c_barcode.Connect(d)
                                     End If

                                 End Sub) With {.Name = "Barcode initial", .IsBackground = True, .Priority = ThreadPriority.BelowNormal}

            th.Start()
        Else
            RaiseEvent OnBarcodeDisabled()
        End If
    End Sub
    ''' <summary>
    ''' Command handlers keyed by command name; Collection keys are compared without regard to case.
    ''' </summary>
    Private c_commands As New Collection

    ''' <summary>
    ''' Registers handler for scans of the form DE:comm:...; registering the same name twice throws.
    ''' The delegate is later called through DynamicInvoke with one BarcodeDataEventArgs argument,
    ''' so its signature must take exactly that.
    ''' </summary>
    Public Sub AddBarcodeCommand(comm As String, handler As [Delegate])

        If c_commands.Contains(comm) Then
            Throw New System.Exception("Комманда уже привязана к обработчику")
        End If
        c_commands.Add(handler, comm)
    End Sub
    ''' <summary>
    ''' c gets first refusal on every scan; it must expose a public Barcode method taking
    ''' BarcodeDataEventArgs, since it is called late-bound and its failures are swallowed.
    ''' </summary>
    Public Sub AttachMonopolise(c As Object)
        c_invoker = c
    End Sub
    Public Sub DetachMonoposise()
        c_invoker = Nothing
    End Sub
    ''' <summary>
    ''' Afterwards c_barcode is Nothing; ReselectScanner checks for this state and does nothing.
    ''' </summary>
    Public Sub StopBarcodeServices()
        If c_barcode IsNot Nothing Then
            c_barcode.Disconnect()
            c_barcode = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Reads c_barcode directly, so it depends on StopBarcodeServices not having run.
    ''' </summary>
    Public ReadOnly Property BarcodeIsConnected As Boolean
        Get
            Return c_barcode.IsConnected
        End Get
    End Property
    ' Инициализация сервиса штрих-кодов
    Public Sub InitBarcodeService()
        ' Binds the status item first; StateChange does nothing while this is Nothing, so this
        ' must run after PrimaryWindow is created.
        c_barcodestate = Program.PrimaryWindow.lblBarcode


        Dim d As PublicData.PortSettings = PublicData.GetDefaultDevice
        If d IsNot Nothing Then
            ' Connecting may block, so it runs on a low-priority background thread that does not
            ' keep the process alive on exit.
            Dim th As New Thread(Sub(param As Object)
                                     c_barcode.Connect(d)
                                 End Sub) With {.Name = "Barcode initial", .IsBackground = True, .Priority = ThreadPriority.BelowNormal}
            th.Start()

        Else
            RaiseEvent OnBarcodeDisabled()
        End If

        ' Forwards the client's enable and disable notifications to this module's own events.
        AddHandler c_barcode.DeviceDisabled, Sub() RaiseEvent OnBarcodeDisabled()
        AddHandler c_barcode.DeviceEnabled, Sub() RaiseEvent OnBarcodeEnabled()

    End Sub
    ' Поключаем другое устройство сканирования
    Public Sub ReselectScanner()
        If c_barcode Is Nothing Then
            Return
        End If

        ' Only stores the chosen device as the default; nothing here reconnects, ServerChanged
        ' reads the stored default and connects to it.
        Dim d As PublicData.PortSettings = TCPClient.SelectDevice()

        ' Защита от дурака
        If d Is Nothing Then
            Return
        End If
        PublicData.SetDefaultDevice(d)

    End Sub

    ' Событие при отключении
    Public Event OnBarcodeDisabled()
    ' Событие при подключении
    Public Event OnBarcodeEnabled()


    ' Ложе - это аргументы выше
    Public Event OnBarcodeFiltering(e As BarcodeDataEventArgs)
    ' Это окончания по приёму двумерника
    Public Event OnBarcode(e As BarcodeDataEventArgs)
    ' Это окончания по приёму двумерника
    Public Event OnBarcodeDrop(e As BarcodeDataEventArgs)
    ' Это события при приёме комманд на сканер
    Public Event OnBarcodeCommand(e As BarcodeDataEventArgs)

    ''' <summary>
    ''' Status bar item from the main window; clicking it opens the log, and StateChange updates its
    ''' caption and glyph.
    ''' </summary>
    Private WithEvents c_barcodestate As BarButtonItem
    Private c_attempt As Integer = 0

    ' Проверка строки на EAN13
    Private Function IsEAN(str As String) As Boolean
        ' Accepts only 8 or 13 digits; 8-digit codes pass on digits alone, and only 13-digit codes
        ' have their check digit verified.
        If str.Length <> 13 And str.Length <> 8 Then
            Return False
        End If
        For i As Integer = 0 To str.Length - 1
            If Not Char.IsDigit(str(i)) Then
                Return False
            End If
        Next
        ' Проверяем последнюю цифру
        If str.Length = 13 Then
            Dim summ As Integer = 0
            Dim sm As Integer
            ' Weights the first 12 digits 1 at even 0-based positions and 3 at odd ones. For
            ' 4006381333931: even digits 4+0+3+1+3+9=20, odd 0+6+8+3+3+3=23, 20+69=89, 89 mod 10 =
            ' 9, check 10-9 = 1, which matches the last digit.
            For i As Integer = 11 To 0 Step -1
                Dim s As Integer = Asc(str(i)) - 48

                If i \ 2 = i / 2 Then
                    summ += s
                Else
                    summ += s * 3
                End If

            Next
            sm = summ Mod 10
            ' A sum ending in 0 needs check digit 0, not 10; chk is always one digit, so EndsWith
            ' compares only the final character.
            Dim chk As Integer = If(sm = 0, 0, 10 - sm)
            Return str.EndsWith(CStr(chk))
        End If

        Return True
    End Function
    Public Function ParseDataMatrix(data As String) As MarkirovkaData
        Dim md As New MarkirovkaData With {
            .RAWData = data
        }

        ' Splits on the GS control character (0x1D) that separates variable-length fields; a code
        ' without GS yields one group and comes back with only RAWData set.
        Dim groups As String() = data.Split(Chr(&H1D))
        If groups.Length > 1 Then
            Dim s As String = groups(0)
            ' The first group must start with 01: the next 14 characters are the GTIN, and 21 at
            ' offset 16 starts the serial running to the group's end. A first group shorter than
            ' 18 characters makes Substring throw, which the caller catches.
            If s.StartsWith("01") Then
                md.Gtin = s.Substring(2, 14)
                If s.Substring(16, 2) = "21" Then
                    md.Serial = s.Substring(18)
                    Dim ii As Integer = 0
                    ' Skips the first group and takes the text after 8005 from any later group; if
                    ' several match, the last one wins.
                    For Each sr In groups
                        ii += 1
                        If ii > 1 Then
                            If sr.StartsWith("8005") Then
                                md.Rip8005 = sr.Substring(4)
                            End If
                        End If
                    Next
                    ' The whole first group (01, GTIN, 21, serial) is the key matched against
                    ' gmkKIZ.
                    md.KIZ = s
                    ' Пробуем прочитать из базы
                    Program.Session.ExecuteReader(
                        "
                                  SELECT 
                                       [gmkID]
                                      ,[gmkCode]
                                      ,[gmkKIZ]
                                      ,isnull([gmkSaleDocument], 0) as gmkSaleDocument
                                      ,isnull([gmkSystemID], 0) as gmkSystemID
                                      ,[gmkEx]
                                  FROM [de].[dbo].[GoodsMarkirovka]
                                  where [gmkWareActive] = 1 and [gmkKIZ] = '" & s.Replace("'", "''") & "'",
                        Sub(e As Session.ReaderArgs)
                            ' With several matching active rows the last one's values stay; with
                            ' none, Id and GoodCode remain 0 and Ex stays Nothing.
                            If e.IsOk Then
                                While e.Read
                                    md.Id = e.Reader("gmkID")
                                    md.GoodCode = e.Reader("gmkCode")
                                    md.SaleDocumentID = e.Reader("gmkSaleDocument")
                                    md.SystemID = e.Reader("gmkSystemID")

                                    md.Ex = New XmlDocument()
                                    md.Ex.LoadXml(e.Reader("gmkEx"))
                                End While
                            End If
                        End Sub, 60)
                Else
                    ' Это коробка
                End If
            Else

                ' Это непонятно чё

            End If
        Else
            ' Неправильный формат штрих кода ?
        End If

        Return md
    End Function

    ''' <summary>
    ''' Collects the bcGood column from barcode_getgoods; returns Nothing when the query reports
    ''' failure and an empty array on success with no rows. The result is read after ExecuteReader
    ''' returns, so the callback must have run by then.
    ''' </summary>
    Private Function GetGoodsByEAN(bc As String) As String()

        Dim rs As String() = Nothing
        Program.Session.ExecuteReader("exec barcode_getgoods '" + bc.Replace("'", "''") + "'",
            Sub(e As Session.ReaderArgs)
                If e.IsOk Then

                    Dim l As List(Of String) = New List(Of String)
                    Do While e.Read
                        l.Add(e.Reader("bcGood"))
                    Loop
                    rs = l.ToArray
                End If
            End Sub, 60)

        Return rs
    End Function

    ''' <summary>
    ''' Feeds text through exactly the same path as a real scan.
    ''' </summary>
    Public Sub OnBarcodeEmulation(data As String)
        c_barcode_BarcodeClear(data)
    End Sub
    ''' <summary>
    ''' Logs the raw text, strips CR/LF, a leading ID= and surrounding spaces, then classifies.
    ''' Branches are tried in order, so a valid EAN wins before any length rule, and the
    ''' five-character rule comes before the marking-code rule.
    ''' </summary>
    Private Sub c_barcode_BarcodeClear(data As String) Handles c_barcode.BarcodeClear
        AddHisory("Штрих-код: " & data)

        ' Здесь (общаяя обработка) перекодируем юникод
        data = Replace(data, vbCrLf, "")
        data = Replace(data, vbCr, "")
        If data.StartsWith("ID=") Then
            data = data.Substring(3)
        End If
        data = Trim(data)

        Dim e As New BarcodeDataEventArgs(Guid.NewGuid.ToString(), data)

        If IsEAN(data) Then
            e.IsEAN = True
            ' Попробуем найти штрихкод в справочнике
            Dim gs As String() = GetGoodsByEAN(data)
            If gs IsNot Nothing Then
                e.Goods = gs
            End If
        ElseIf (data.StartsWith("NT") And data.Length = "NT021678/000".Length) Then
            ' Это альфанумерический штрих-код старого формата
            Dim bc As String = Mid(data, 3, 6)
            e.Goods = New String() {bc}
        ElseIf (data.StartsWith("D") And data.Length = "D021678".Length) Then
            ' Это штрих-код старого формата. Тоже древность
            Dim bc As String = Mid(data, 2)
            If Numbers.IsNumber(bc) Then
                e.Goods = New String() {CInt(bc)}
            End If

        ElseIf (data.Length = 5) Then
            ' Этот штрих-код стоит в подвальчике накладной чека. По нему можно пробовать идентифицировать накладную
            Try
                Dim _code As String
                ' Leading dashes are removed before decoding.
                _code = data.TrimStart("-"c)
                Dim _intcode As Long
                _intcode = ShortURL.Decode(_code, True)

                ' Drops the last decimal digit of the decoded value, e.g. 123457 becomes 12345. A
                ' single-digit result leaves an empty string, Long.Parse throws, and the catch
                ' leaves Goods unset.
                _intcode = Long.Parse(Mid(CStr(_intcode), 1, CStr(_intcode).Length - 1))

                If _intcode <> 0 Then
                    e.Goods = New String() {CInt(_intcode)}
                End If

            Catch ex As System.Exception

            End Try


        ElseIf data.Length > 20 And Not data.StartsWith("PRC") Then
            ' Двумерное маркировочное
            Try
                ' ParseDataMatrix returns an object unless it throws, so Goods becomes the
                ' looked-up goods code, which is "0" when the database has no matching row; a
                ' parse exception leaves Mark and Goods unset.
                e.Mark = ParseDataMatrix(data)
                If e.Mark IsNot Nothing Then
                    e.Goods = New String() {e.Mark.GoodCode}
                End If
            Catch ex As System.Exception
                ' Форта преставилась.
            End Try
        End If

        ' Errors from the exclusive receiver are ignored and processing continues as if it had not
        ' handled the scan.
        If c_invoker IsNot Nothing Then
            Try
                ' Проверяем на монопольный режим
                ' Если отвечает, то подаём следующему диалогу
                c_invoker.Barcode(e)
                If e.Handled Then
                    Return
                End If
            Catch ex As System.Exception

            End Try
        End If
        If data.StartsWith("DE:") Then
            ' Эго комманда
            RaiseEvent OnBarcodeCommand(e)
            ' Splits into at most three parts, e.g. DE:PRINT:42 gives DE, PRINT and 42. A
            ' registered name runs its handler and ends processing whatever Handled says; an empty
            ' or unknown name falls through to the normal events, after OnBarcodeCommand has
            ' already been raised.
            Dim comm As String() = Split(data, ":", 3)
            If comm(1) <> "" Then
                If c_commands.Contains(comm(1)) Then
                    Dim m As [Delegate] = c_commands(comm(1))
                    m.DynamicInvoke(New Object() {e})
                    Return
                End If
            End If

        End If
        ' Filtering subscribers get the scan before OnBarcode ones, and either can stop it by
        ' setting Handled.
        RaiseEvent OnBarcodeFiltering(e)
        If e.Handled Then
            Exit Sub
        End If

        RaiseEvent OnBarcode(e)

        If e.Handled Then
            Exit Sub
        End If
        Try
            ' Errors from the MDI child are swallowed; the beep and OnBarcodeDrop follow whether
            ' or not the child set Handled.
            BarcodeToMDI(e)
        Catch ex As Exception

        End Try
        GlobalAudio.AudioBeep()
        RaiseEvent OnBarcodeDrop(e)
    End Sub
    ' Отправка штрих-кода в активное MDI-окно
    Private Delegate Sub BarcodeToMDICall(bd As BarcodeDataEventArgs)
    ''' <summary>
    ''' Calls itself again through Invoke when on a background thread, so the MDI child always runs
    ''' on the UI thread and the caller waits for it. OnBarcode is late-bound, so a child without it
    ''' throws into the caller's catch.
    ''' </summary>
    Private Sub BarcodeToMDI(bd As BarcodeDataEventArgs)
        ' Цикл InvokeRequired, если не из основного потока
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New BarcodeToMDICall(AddressOf BarcodeToMDI)
            Program.PrimaryWindow.Invoke(d, New Object() {bd})
            Return
        End If

        If Program.PrimaryWindow.ActiveMdiChild IsNot Nothing Then
            CObj(Program.PrimaryWindow.ActiveMdiChild).OnBarcode(bd)
            If bd.Handled Then
                Return
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the log window with the client and the shared history collection.
    ''' </summary>
    Private Sub c_barcodestate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles c_barcodestate.ItemClick
        Dim f As New frmBarcodeLog
        f.ShowLog(c_barcode, c_history)
    End Sub

    Private Delegate Sub StateChangeCallback(onoff As Boolean, txt As String)
    ' Смена состояния
    Private Sub StateChange(onoff As Boolean, txt As String)
        ' Checking for BackThread
        On Error Resume Next
        ' Exits when the window is not yet created or already disposed, so status updates during
        ' startup or shutdown are dropped; other errors are skipped by On Error Resume Next.
        If Program.PrimaryWindow Is Nothing OrElse Program.PrimaryWindow.IsDisposed Then Exit Sub

        If c_barcodestate Is Nothing Then Exit Sub
        ' Re-enters itself on the UI thread, since the caption and glyph may only be changed
        ' there.
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New StateChangeCallback(AddressOf StateChange)
            Program.PrimaryWindow.Invoke(d, New Object() {onoff, txt})
        Else
            c_barcodestate.Caption = txt
            If onoff Then
                c_barcodestate.Glyph = My.Resources.barcode_white
            Else
                c_barcodestate.Glyph = My.Resources.alert_circle
            End If
        End If
    End Sub

    ' Еслы связь с сервером потеряна
    Private Sub c_barcode_ServerDroped() Handles c_barcode.ServerDroped
        ' Only records a history entry; the status item is left as it is.
        AddHisory("Связь с сервером штри-кода потеряна")
    End Sub

    '=======================================================================================
    '                                        События
    '=======================================================================================

    ' Если подключился и может работать 
    Private Sub c_barcode_Connected(dd As PublicData.PortSettings) Handles c_barcode.Connected
        ' Records a history entry, then shows the active glyph and caption.
        AddHisory("Не удалось подключится, возможно компьютер, к которому подключен сканер, отключен")

        StateChange(True, "Сканер активен")
    End Sub
    ' Попытка подключиться к серверу
    Private Sub c_barcode_ConnectionAttempt(dd As PublicData.PortSettings) Handles c_barcode.ConnectionAttempt
        ' Shows the alert glyph with the target host while a connection is being attempted.
        StateChange(False, "Подключение к " & dd.Host)
    End Sub


End Module
