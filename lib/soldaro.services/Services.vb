Imports System.Configuration
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Text

Namespace soldaro.services

    Public NotInheritable Class Plugin
        ''' <summary>A new instance of every concrete type deriving from (or implementing) t in the loaded
        ''' assemblies whose name starts with prefix, keyed by its ID as text (callers look types up so).</summary>
        Public Shared Function GetPluginsByType(t As Type, Optional prefix As String = "soldaro.") As Collection
            Dim result As New Collection
            For Each a In AppDomain.CurrentDomain.GetAssemblies().Where(Function(x) x.GetName().Name.StartsWith(prefix, StringComparison.OrdinalIgnoreCase))
                Dim types As Type()
                Try
                    types = a.GetTypes()
                Catch ex As Reflection.ReflectionTypeLoadException
                    types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
                End Try
                For Each pt In types.Where(Function(x) x IsNot t AndAlso x.IsClass AndAlso Not x.IsAbstract AndAlso Not x.ContainsGenericParameters AndAlso t.IsAssignableFrom(x) AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing)
                    Dim o = Activator.CreateInstance(pt)
                    Dim key = Convert.ToString(pt.GetProperties().FirstOrDefault(Function(x) x.Name = "ID" AndAlso x.GetIndexParameters().Length = 0)?.GetValue(o))
                    If key = "" OrElse result.Contains(key) Then result.Add(o) Else result.Add(o, key)
                Next
            Next
            Return result
        End Function
    End Class

    Public NotInheritable Class Protect
        ''' <summary>AES of the UTF-8 text, key and IV derived from key and salt; Base64.</summary>
        Public Shared Function Crypt(text As String, key As String, salt As String) As String
            Using aes = Create(key, salt), enc = aes.CreateEncryptor()
                Dim b = Encoding.UTF8.GetBytes(text)
                Return Convert.ToBase64String(enc.TransformFinalBlock(b, 0, b.Length))
            End Using
        End Function

        ''' <summary>The text Crypt was given, or "" when data is not its output for key and salt.</summary>
        Public Shared Function Decrypt(data As String, key As String, salt As String) As String
            Try
                Using aes = Create(key, salt), dec = aes.CreateDecryptor()
                    Dim b = Convert.FromBase64String(data.Trim())
                    Return Encoding.UTF8.GetString(dec.TransformFinalBlock(b, 0, b.Length))
                End Using
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
                Return ""
            End Try
        End Function

        Private Shared Function Create(key As String, salt As String) As Aes
            Dim s As Byte()
            Using sha = SHA256.Create()
                s = sha.ComputeHash(Encoding.UTF8.GetBytes(salt))
            End Using
            Dim d As New Rfc2898DeriveBytes(Encoding.UTF8.GetBytes(key), s, 1000)
            Dim a = Aes.Create()
            a.Key = d.GetBytes(32) : a.IV = d.GetBytes(16)
            Return a
        End Function

        ''' <summary>CRC-32 (IEEE) of the UTF-8 text.</summary>
        Public Shared Function CRC32HashI(text As String) As Double
            Dim crc As UInteger = &HFFFFFFFFUI
            For Each b In Encoding.UTF8.GetBytes(text)
                crc = crc Xor b
                For k = 1 To 8
                    crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
                Next
            Next
            Return Not crc
        End Function
    End Class

    ''' <summary>Short codes printed on labels: a number in base 62 (0-9a-zA-Z), or base 36 ignoring case.</summary>
    Public NotInheritable Class ShortURL
        Private Const Digits As String = "0123456789abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Public Shared Function Decode(code As String, Optional caseSensitive As Boolean = True) As Long
            Dim n As Long = 0
            For Each c In If(caseSensitive, code, code.ToLowerInvariant())
                Dim d = Digits.IndexOf(c)
                If d < 0 OrElse (Not caseSensitive AndAlso d >= 36) Then Throw New FormatException(code)
                n = n * If(caseSensitive, 62, 36) + d
            Next
            Return n
        End Function
    End Class

    Public Module TextServices
        Private ReadOnly Cyr As String() = "а,a,б,b,в,v,г,g,д,d,е,e,ё,e,ж,zh,з,z,и,i,й,y,к,k,л,l,м,m,н,n,о,o,п,p,р,r,с,s,т,t,у,u,ф,f,х,kh,ц,ts,ч,ch,ш,sh,щ,shch,ъ,,ы,y,ь,,э,e,ю,yu,я,ya".Split(","c)

        ''' <summary>Russian letters in Latin ones (upper case kept on the first letter).</summary>
        Public Function Translit(text As String) As String
            Dim sb As New StringBuilder
            For Each c In If(text, "")
                Dim i = Array.IndexOf(Cyr, Char.ToLower(c).ToString())
                If i < 0 OrElse i Mod 2 = 1 Then sb.Append(c) : Continue For
                Dim l = Cyr(i + 1)
                sb.Append(If(Char.IsUpper(c) AndAlso l <> "", Char.ToUpper(l(0)) & l.Substring(1), l))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>A context menu on the box that changes the case of its text or transliterates it.</summary>
        Public Sub AddTextServices(box As TextBox)
            Dim m As New ContextMenuStrip
            m.Items.Add("ВСЕ ПРОПИСНЫЕ", Nothing, Sub() box.Text = box.Text.ToUpper())
            m.Items.Add("все строчные", Nothing, Sub() box.Text = box.Text.ToLower())
            m.Items.Add("Каждое Слово С Прописной", Nothing, Sub() box.Text = Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(box.Text.ToLower()))
            m.Items.Add("Транслит", Nothing, Sub() box.Text = Translit(box.Text))
            m.Items.Add(New ToolStripSeparator)
            m.Items.Add("Копировать", Nothing, Sub() box.Copy())
            m.Items.Add("Вставить", Nothing, Sub() box.Paste())
            box.ContextMenuStrip = m
        End Sub

        Private ReadOnly c_spell As New Runtime.CompilerServices.ConditionalWeakTable(Of TextBox, ToolTip)
        Private c_dictionary As HashSet(Of String)

        ''' <summary>When the box is left, its words missing from the word list of appSettings
        ''' "SpellDictionary" (a UTF-8 file, one word a line) are shown in its tooltip.</summary>
        Public Sub SpellCheck(box As TextBox)
            Dim tip As ToolTip = Nothing
            If c_spell.TryGetValue(box, tip) Then Return
            tip = New ToolTip
            c_spell.Add(box, tip)
            AddHandler box.Leave, Sub() tip.SetToolTip(box, String.Join(", ", UnknownWords(box.Text)))
        End Sub

        Private Function UnknownWords(text As String) As String()
            If c_dictionary Is Nothing Then
                Dim file = ConfigurationManager.AppSettings("SpellDictionary")
                c_dictionary = New HashSet(Of String)(If(String.IsNullOrEmpty(file), {}, IO.File.ReadAllLines(file)).Select(Function(w) w.Trim()), StringComparer.CurrentCultureIgnoreCase)
            End If
            If c_dictionary.Count = 0 Then Return {}
            Return RegularExpressions.Regex.Matches(text, "\p{L}+").Cast(Of RegularExpressions.Match).Select(Function(m) m.Value).Where(Function(w) Not c_dictionary.Contains(w)).Distinct().ToArray()
        End Function

        ''' <summary>The first letter of the box's text is made upper case as it is typed.</summary>
        Public Sub AddCapitalizeService(box As TextBox)
            AddHandler box.TextChanged, Sub()
                                            If box.Text <> "" AndAlso Char.IsLower(box.Text(0)) Then
                                                Dim p = box.SelectionStart
                                                box.Text = Char.ToUpper(box.Text(0)) & box.Text.Substring(1)
                                                box.SelectionStart = p
                                            End If
                                        End Sub
        End Sub
    End Module

    Public NotInheritable Class Dates
        Public Shared Function GetMonthBegin(d As Date) As Date
            Return New Date(d.Year, d.Month, 1)
        End Function
        ''' <summary>The last second of d's month.</summary>
        Public Shared Function GetMonthEnd(d As Date) As Date
            Return GetMonthBegin(d).AddMonths(1).AddSeconds(-1)
        End Function
    End Class

    Public NotInheritable Class WorkingDays
        ''' <summary>src moved by offset working days (either way), skipping weekends and holidays (short date strings).</summary>
        Public Shared Function AddWorkDays(src As Date, weekends As List(Of DayOfWeek), holidays As List(Of String), offset As Integer) As Date
            Dim d = src
            For i = 1 To Math.Abs(offset)
                Do
                    d = d.AddDays(Math.Sign(offset))
                Loop While weekends.Contains(d.DayOfWeek) OrElse holidays.Contains(d.ToShortDateString())
            Next
            Return d
        End Function
    End Class

    Public NotInheritable Class Numbers
        ''' <summary>True for a non-empty string of digits only.</summary>
        Public Shared Function IsNumber(text As String) As Boolean
            Return Not String.IsNullOrEmpty(text) AndAlso text.All(Function(c) c >= "0"c AndAlso c <= "9"c)
        End Function
        Public Shared Function IsInteger(text As String) As Boolean
            Dim n As Long
            Return Long.TryParse(text, Globalization.NumberStyles.AllowLeadingSign, Globalization.CultureInfo.InvariantCulture, n)
        End Function
    End Class

    ''' <summary>Text of a counterparty check result (Clients.clCheckResult): -1 not checked, 0 passed.</summary>
    Public NotInheritable Class ContragentChecker
        Public Shared Function GetDescription(result As Integer) As String
            Select Case result
                Case -1 : Return "Проверка не проводилась"
                Case 0 : Return "Проблем не выявлено"
                Case Else : Return "Выявлена проблема (код " & result & ")"
            End Select
        End Function
    End Class

    Public NotInheritable Class Prices
        ''' <summary>A retail price: rounded up to whole roubles (after rounding to kopecks).</summary>
        Public Shared Function RoundPrice(price As Double) As Double
            Return Math.Ceiling(Math.Round(price, 2, MidpointRounding.AwayFromZero))
        End Function
    End Class

    ''' <summary>Text gzipped (UTF-8) as Base64, and back.</summary>
    Public NotInheritable Class GZip
        Public Shared Function CompressData(text As String) As String
            Using ms As New MemoryStream
                Using gz As New GZipStream(ms, CompressionMode.Compress)
                    Dim b = Encoding.UTF8.GetBytes(text)
                    gz.Write(b, 0, b.Length)
                End Using
                Return Convert.ToBase64String(ms.ToArray())
            End Using
        End Function
        Public Shared Function DecompressData(data As String) As String
            Using gz As New GZipStream(New MemoryStream(Convert.FromBase64String(data)), CompressionMode.Decompress), r As New StreamReader(gz, Encoding.UTF8)
                Return r.ReadToEnd()
            End Using
        End Function
    End Class

    Public NotInheritable Class TreeViewEx
        ''' <summary>Keeps the selected node visible and bold while the tree is not focused.</summary>
        Public Shared Sub AttachHighlighter(tree As TreeView)
            tree.HideSelection = False
            AddHandler tree.BeforeSelect, Sub(s, e) If tree.SelectedNode IsNot Nothing Then tree.SelectedNode.NodeFont = Nothing
            AddHandler tree.AfterSelect, Sub(s, e) e.Node.NodeFont = New Font(tree.Font, FontStyle.Bold)
        End Sub
    End Class

    ''' <summary>SMS and Telegram through the gateways of appSettings "SmsGateway" / "TelegramGateway"
    ''' (URLs taking a form POST); False when the gateway is not set or refuses.</summary>
    Public NotInheritable Class SMS
        Public Enum ServiceType
            dtBOT = 0
        End Enum

        Public Shared Function SendSMS(telFrom As String, telTo As String, message As String, Optional manager As String = "", Optional uid As String = "") As Boolean
            Return Post("SmsGateway", New Specialized.NameValueCollection From {{"from", ClearNumber(telFrom)}, {"to", ClearNumber(telTo)}, {"text", message}, {"manager", manager}, {"uid", uid}})
        End Function

        Public Shared Function SendTelegram(chat As String, message As String, Optional type As ServiceType = ServiceType.dtBOT) As Boolean
            Return Post("TelegramGateway", New Specialized.NameValueCollection From {{"chat", chat}, {"text", message}, {"type", CInt(type).ToString()}})
        End Function

        ''' <summary>Digits only, a Russian number as 7XXXXXXXXXX (8... and 9... forms converted).</summary>
        Public Shared Function IsMobile(number As String) As Boolean
            Dim d = ClearNumber(number)
            Return d.Length = 11 AndAlso d.StartsWith("79")
        End Function

        Public Shared Function ClearNumber(number As String) As String
            Dim d = New String(If(number, "").Where(Function(c) Char.IsDigit(c)).ToArray())
            If d.Length = 10 AndAlso d.StartsWith("9") Then d = "7" & d
            If d.Length = 11 AndAlso d.StartsWith("8") Then d = "7" & d.Substring(1)
            Return d
        End Function

        Private Shared Function Post(setting As String, fields As Specialized.NameValueCollection) As Boolean
            Dim url = ConfigurationManager.AppSettings(setting)
            If String.IsNullOrEmpty(url) Then Return False
            Try
                Using wc As New Net.WebClient
                    wc.UploadValues(url, fields)
                End Using
                Return True
            Catch ex As Net.WebException
                Return False
            End Try
        End Function
    End Class

    ''' <summary>A mailbox kept in an XML element (address, name, login, password, smtp, smtpport, smtpssl).</summary>
    Public Class MailSettings
        Public Class MailReceiver
            Public Property Address As String
            Public Property Name As String
            Public Property Extension As String = ""
            Public Sub New(address As String, name As String)
                Me.Address = address : Me.Name = name
            End Sub
            Public Overrides Function ToString() As String
                Return If(Name = "", Address, Name & If(Extension = "", "", " (" & Extension & ")") & " <" & Address & ">")
            End Function
        End Class

        Public Shared ReadOnly Property DefaultSenders As New List(Of MailSettings)
        Public Shared Function DefaultSenderExists(login As String) As Boolean
            Return DefaultSenders.Any(Function(m) m.Login = login)
        End Function

        Private ReadOnly c_root As Xml.XmlElement
        Public Sub New(el As Xml.XmlElement)
            c_root = el
        End Sub
        Private Function Value(name As String, def As String) As String
            Return If(c_root(name)?.InnerText, def)
        End Function

        Public ReadOnly Property Address As String
            Get
                Return Value("address", "")
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return Value("name", "")
            End Get
        End Property
        Public ReadOnly Property Login As String
            Get
                Return Value("login", Address)
            End Get
        End Property

        ''' <summary>Sends the message from this mailbox over SMTP.</summary>
        Public Sub Send(receivers As IEnumerable(Of MailReceiver), subject As String, body As String, ParamArray attachments As String())
            Using msg As New Net.Mail.MailMessage With {.From = New Net.Mail.MailAddress(Address, Name), .Subject = subject, .Body = body},
                  smtp As New Net.Mail.SmtpClient(Value("smtp", "localhost"), CInt(Value("smtpport", "25"))) With {
                      .EnableSsl = CBool(Value("smtpssl", "False")), .Credentials = New Net.NetworkCredential(Login, Value("password", ""))}
                For Each r In receivers : msg.To.Add(New Net.Mail.MailAddress(r.Address, r.Name)) : Next
                For Each a In attachments : msg.Attachments.Add(New Net.Mail.Attachment(a)) : Next
                smtp.Send(msg)
            End Using
        End Sub
    End Class

    Public NotInheritable Class mdlError
        Private Shared ReadOnly LogPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "POS", "error.log")

        ''' <summary>Routes every unhandled exception of the program to RaiseDebugger.</summary>
        Public Shared Sub AttachDebugger()
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            AddHandler Application.ThreadException, Sub(s, e) RaiseDebugger(e.Exception)
            AddHandler AppDomain.CurrentDomain.UnhandledException, Sub(s, e) RaiseDebugger(e.ExceptionObject)
        End Sub

        ''' <summary>Appends the error to the log (LocalApplicationData\POS\error.log) and shows it.</summary>
        Public Shared Sub RaiseDebugger(ex As Object)
            Dim text = Now.ToString("s") & " " & If(ex?.ToString(), "(no error)")
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(LogPath))
                File.AppendAllText(LogPath, text & Environment.NewLine)
            Catch ioex As IOException
            End Try
            MessageBox.Show(text, "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

    ''' <summary>Scopes of DynamicCollections under which plug-ins dump their type lists.</summary>
    Public Enum DeviceDatabaseClasses
        naryadTypes = 13
        worksTypes = 18
        materialsBrowsers = 19
    End Enum
End Namespace

' Barcodes is reached from the soldaro.* parts without an Imports.
Namespace soldaro
    ''' <summary>EAN-8/UPC-A/EAN-13 codes and the goods they are registered to (table Barcode).</summary>
    Public NotInheritable Class Barcodes
        Private Shared c_session As services.Session

        Public Shared Function EAN_Check(code As String) As Boolean
            If Not services.Numbers.IsNumber(code) OrElse Not {8, 12, 13}.Contains(code.Length) Then Return False
            Dim sum = 0
            For i = 0 To code.Length - 2
                sum += (AscW(code(code.Length - 2 - i)) - 48) * If(i Mod 2 = 0, 3, 1)
            Next
            Return (10 - sum Mod 10) Mod 10 = AscW(code(code.Length - 1)) - 48
        End Function

        ''' <summary>Lookups go through the first login given that is still open: a login closed later (the revision
        ''' program's refused second thread of the same user) does not take them over.</summary>
        Public Shared Sub EAN_init(s As services.Session)
            If c_session Is Nothing OrElse c_session.Connection Is Nothing Then c_session = s
        End Sub

        ''' <summary>The good registered to code, 0 when none (or before EAN_init).</summary>
        Public Shared Function EAN_Get(code As String) As Integer
            If c_session Is Nothing Then Return 0
            Dim g = c_session.QueryValue("select bcGood from [dbo].[Barcode] where bcData = @p0", code)
            Return If(g Is Nothing OrElse IsDBNull(g), 0, CInt(g))
        End Function
    End Class
End Namespace
