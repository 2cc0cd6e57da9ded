' Reads bank statement exports in the 1C key=value text format and turns each document section
' into a BankItem, collecting them with the account number in an ImportResult. There are two ways
' in. Import asks the user for a file and an encoding. The other is a FileSystemWatcher that the
' constructor configures from clientbank.xml; on each file change it parses the file and opens a
' frmBankInvoice form with the result. Both paths go through AnalyseFile. The shared field c_last
' throttles watcher events to one read per ten seconds.
Imports soldaro.services
Public Class ClientBankUniversal
    Inherits ClientBank
    ''' <summary>
    ''' Created disabled; it only raises events once InitWather finds a matching configuration,
    ''' which also replaces this filter with the configured one.
    ''' </summary>
    Private WithEvents c_wather As New IO.FileSystemWatcher With {.Filter = "kl_to_1c*.txt", .IncludeSubdirectories = False, .EnableRaisingEvents = False, .NotifyFilter = IO.NotifyFilters.LastWrite}
    ''' <summary>
    ''' Time of the last handled watcher event; starting at midnight today keeps it well before Now,
    ''' so the first change normally passes the ten-second check.
    ''' </summary>
    Private c_last As Date = Today
    Private c_lastfilesize As Integer = 0
    Public Overrides ReadOnly Property ID As String
        Get
            Return "universal1c"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As System.Drawing.Image
        Get
            Return My.Resources._1c
        End Get
    End Property
    ''' <summary>
    ''' Splits on the first "=" only, so values may contain "=": "НазначениеПлатежа=a=b" yields
    ''' "a=b". A line without "=" comes back whole.
    ''' </summary>
    Private Function GetValue(ByVal line As String) As String
        Dim parts() As String = Split(line, "=", 2)
        Return parts(parts.Length - 1)

    End Function
    Public Overrides Function [Import]() As ImportResult
        Dim fd As New OpenFileDialog With {.Title = "Укажите файл выгрузки клиент-банка в формате 1С", .Filter = ("Файлы выгрузок (*.txt)|*.txt|Файл выгрузки в формате UTF-8 (*.txt)|*.txt")}
        ' Only Cancel stops the import; any other dialog result goes on to parse the chosen file.
        If fd.ShowDialog() = DialogResult.Cancel Then Return Nothing
        Dim enc As System.Text.Encoding = System.Text.Encoding.Default
        ' FilterIndex is 1-based, so the second filter entry selects UTF-8; otherwise the system
        ' default code page is used.
        If fd.FilterIndex = 2 Then enc = System.Text.Encoding.UTF8
        Return AnalyseFile(fd.FileName, enc)

    End Function
    Private Function AnalyseFile(ByVal [file] As String, ByVal enc As System.Text.Encoding) As ImportResult
        Dim items() As String
        Try
            items = System.IO.File.ReadAllLines([file], enc)
        Catch ex As System.Exception
            ' An unreadable file is reported and yields Nothing, which both callers treat as nothing
            ' to import. The watcher throttle is cleared so the next change event reads the file again.
            c_last = Today
            lordetra.ui.UI.Error("Не удалось прочитать файл " & [file] & ": " & ex.Message, Nothing)
            Return Nothing
        End Try
        ' Holds the document being filled; it is added to lst when the next СекцияДокумент starts
        ' and once more after the loop, so the last section is kept.
        Dim pay As BankItem = Nothing
        Dim rslt As New ImportResult
        Dim lst As New List(Of BankItem)
        For Each s As String In items
            ' Keys are matched by prefix and the first matching branch wins. The trailing "="
            ' keeps "Получатель=" from matching "ПолучательИНН=" and similar keys.
            If s.StartsWith("СекцияДокумент=") Then
                If Not pay Is Nothing Then lst.Add(pay)
                pay = New BankItem
            ElseIf s.StartsWith("Номер=") Then
                pay.ID = GetValue(s)
            ElseIf s.StartsWith("Дата=") Then
                pay.PayDate = GetValue(s)
            ElseIf s.StartsWith("ДатаСписано=") Or s.StartsWith("ДатаПоступило") Then
                ' Blank bank-date lines are skipped so they do not overwrite a value already set
                ' by the other date key.
                If GetValue(s).Trim <> "" Then
                    pay.BankDate = GetValue(s)
                End If
            ElseIf s.StartsWith("Сумма=") Then
                ' Val reads the leading number with "." as the decimal point: "1500.50" gives
                ' 1500.5, and text with no leading digits gives 0.
                pay.PaySumm = Val(GetValue(s))
            ElseIf s.StartsWith("НазначениеПлатежа=") Then
                pay.PayDescription = GetValue(s)
            ElseIf s.StartsWith("ПолучательСчет=") Then
                pay.DestinationRS = GetValue(s)
            ElseIf s.StartsWith("ПолучательИНН=") Then
                pay.DestinationINN = GetValue(s)
            ElseIf s.StartsWith("ПолучательКПП=") Then
                pay.DestinationKPP = GetValue(s)
            ElseIf s.StartsWith("Получатель=") And Not pay Is Nothing Then
                pay.DestinationTitle = GetValue(s)
            ElseIf s.StartsWith("ПолучательРасчСчет=") AndAlso pay.DestinationRS = "" Then
                pay.DestinationRS = GetValue(s)
            ElseIf s.StartsWith("Получатель2=") Then
                ' Получатель2 always overwrites the account from either earlier key.
                pay.DestinationRS = GetValue(s)
            ElseIf s.StartsWith("ПлательщикРасчСчет=") Then
                pay.PayerRS = GetValue(s)
            ElseIf s.StartsWith("ПлательщикБИК=") Then
                pay.PayerBIK = GetValue(s)
            ElseIf s.StartsWith("ПлательщикБанк1=") Then
                pay.PayerBank = GetValue(s)
            ElseIf s.StartsWith("ПлательщикКорсчет=") Then
                pay.PayerBankKS = GetValue(s)
            ElseIf s.StartsWith("ПлательщикИНН=") Then
                pay.PayerINN = GetValue(s)
            ElseIf s.StartsWith("ПлательщикКПП=") Then
                pay.PayerKPP = GetValue(s)


            ElseIf s.StartsWith("РасчСчет=") Then
                rslt.RS = GetValue(s)
            ElseIf s.StartsWith("Плательщик=") Then
                pay.PayerTitle = GetValue(s)
            ElseIf s.StartsWith("Плательщик1=") Then
                pay.PayerTitle = GetValue(s)
            ElseIf s.StartsWith("РасчСчет=") And pay Is Nothing Then
                rslt.RS = GetValue(s)
            End If
        Next
        If Not pay Is Nothing Then lst.Add(pay)
        items = Nothing
        rslt.Items = lst
        Return rslt

    End Function
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Загрузка файла клиент-банка"
        End Get
    End Property

    Public Overrides ReadOnly Property Shedule As Boolean
        Get
            Return False
        End Get
    End Property
    Private Sub InitWather()
        ' Watching is optional: without clientbank.xml beside the executable, or with a missing
        ' watcher directory, no events are raised.
        If Not IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "clientbank.xml") Then Exit Sub
        Dim doc As New Xml.XmlDocument
        doc.Load(AppDomain.CurrentDomain.BaseDirectory & "clientbank.xml")
        If Not IO.Directory.Exists(doc("data")("watcher").InnerText) Then Exit Sub
        ' The computer name is a case-insensitive substring match, so one element can list several
        ' machines, e.g. "PC1;PC2" matches PC2.
        If InStr(doc("data")("watchercomputer").InnerText, pos.GlobalAutentification.CompName, CompareMethod.Text) > 0 Then
            ' Routes events to the primary window's UI thread so the handler can create and show
            ' forms.
            c_wather.SynchronizingObject = pos.Program.PrimaryWindow
            c_wather.Path = doc("data")("watcher").InnerText
            c_wather.Filter = doc("data")("watcherfilter").InnerText
            c_wather.EnableRaisingEvents = True
        End If

    End Sub
    Private Sub InitFile(ByVal fn As String)
        Dim f As New frmBankInvoice
        ' Watcher-triggered reads always use the default encoding; the UTF-8 choice exists only in
        ' Import.
        Dim rslt As ImportResult = AnalyseFile(fn, System.Text.Encoding.Default)
        If rslt Is Nothing Then Exit Sub
        With f
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
            ' Pumps pending window messages so the new MDI child is shown before the import is
            ' loaded into it.
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            .LoadImportResult(rslt)
        End With

    End Sub
    Private Sub c_wather_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles c_wather.Changed, c_wather.Created
        ' Created events reach this method but pass only if they are Changed. An event must come
        ' more than 10 seconds after the last: after one at 12:00:00, one at 12:00:05 is dropped.
        If e.ChangeType = IO.WatcherChangeTypes.Changed And DateDiff(DateInterval.Second, c_last, Now) > 10 Then
            c_last = Now
            InitFile(e.FullPath)
        End If

    End Sub

    Public Sub New()
        InitWather()
    End Sub
End Class
