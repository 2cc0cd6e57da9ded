' Stand-in for the web hosts the POS names (reached through WebHosts.Map settings) and for the
' customer display (PosMonitor, port 8887 of the monitor's IP): the portal's user list and avatars,
' help pages, the monitor/radio content hosts (upload, files, delete), the portal accounts and the
' Telegram gateway that asks a supervisor for a right. All kept in <folder>/web:
'   userlist.xml                the logon window's users (made with the seeded admin and a plain avatar when missing)
'   portal/<path>               avatars and other portal files; help/<topic>.html help pages
'   pos-monitor/, radio/        uploaded content (<guid>.<ext>; an image also as <guid>_thumb.jpg); a monitor
'                               upload's size and resolution go to its MonitorsGroupAds record in the database
'   telegram/requests.log       each request sent; telegram/answer the supervisor's answer (1 yes, else no)
'   display.log                 the customer display's commands (set?act=...), when run as the display on port 8887
'   webusers/<login>.txt        the employee's portal account (id, login, role, password, ip scope, active)
'   mail/<login>@<domain>.txt   a mailbox of the domain-mail admin API (api2/admin/email/add, edit): its password
'   cabinet/?login=             the personal cabinet: a page naming the login (base64 of hour:login:password)
'   sms.log                     each SMS posted to the SMS gateway (sms: from, to, text, manager, uid)
'   dashboard/<order>.jpg       the dashboard photo the service's Android intake app took of a work order's car
'   portal/images/doccarscheme/schemes/<guid>.png  a car scheme's picture, as uploaded (images/doccarscheme/upload.php?id=);
'                               the seed's default scheme's, drawn blank when first asked
'   radius/<uid>.txt            an employee's SIP/RADIUS access: the password it was opened with (radius/setstatus.php, getstatus.php)
' and the car catalogue of the model picker (pos/catalog/[?mark=|?model=|?mod=]) from cars.xml beside the program,
' the PBX's recorded calls (calls) from calls.xml, the organisation register (orginfo/<inn>/) from orginfo.xml and
' the bank directory (api.html?bik=) from banks.xml, all beside the program.
Imports System.IO

Partial Public Class ContentServer
    ' The seed's default car scheme (db/90_seed.sql, cshID 1), never uploaded: its picture is a blank 1140 x 605.
    Private Const DefaultScheme = "6d1f0c2e-3b4a-4c5d-8e9f-0a1b2c3d4e5f"

    Private Function Web(parts As String(), q As Specialized.NameValueCollection, upload As Byte(), form As String) As Byte()
        Dim dir = Path.Combine(_root, "web")
        Dim p = String.Join("/", parts)
        If p = "pos/config/userlist.php" Then
            Dim f = Path.Combine(dir, "userlist.xml")
            If Not File.Exists(f) Then
                Directory.CreateDirectory(Path.Combine(dir, "portal", "avatars"))
                File.WriteAllText(f, "<root><user><id>1</id><login>admin</login><name>Администратор</name><photo>/avatars/admin.png</photo></user></root>")
                Using b As New Drawing.Bitmap(96, 96), g = Drawing.Graphics.FromImage(b)
                    g.Clear(Drawing.Color.SteelBlue)
                    b.Save(Path.Combine(dir, "portal", "avatars", "admin.png"), Drawing.Imaging.ImageFormat.Png)
                End Using
            End If
            Return File.ReadAllBytes(f)
        ElseIf p = "services/pos/getwebroles.php" Then
            Return Text("1" & vbTab & "Сотрудник" & vbCrLf & "2" & vbTab & "Руководитель")
        ElseIf p = "services/pos/getwebuser.php" OrElse p = "services/pos/setwebuser.php" Then
            Dim users = Path.Combine(dir, "webusers")
            Directory.CreateDirectory(users)
            If p.EndsWith("getwebuser.php") Then
                Dim f = Path.Combine(users, Path.GetFileName(q("login")) & ".txt")
                Return Text(If(File.Exists(f), File.ReadAllText(f), ""))
            End If
            Dim v = System.Web.HttpUtility.ParseQueryString(form)
            Dim id = If(CInt(v("id")) > 0, CInt(v("id")), Directory.GetFiles(users).Length + 1)
            File.WriteAllText(Path.Combine(users, Path.GetFileName(v("login")) & ".txt"), String.Join(vbTab, id, v("login"), v("role"), v("password"), v("ipscope"), v("active")))
            Return Text("OK")
        ElseIf p = "api2/admin/email/add" OrElse p = "api2/admin/email/edit" Then
            Dim v = System.Web.HttpUtility.ParseQueryString(form)
            Dim f = Path.Combine(dir, "mail", Path.GetFileName(v("login") & "@" & v("domain")) & ".txt")
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            If p.EndsWith("add") = File.Exists(f) Then Return Text("{""success"":""error"",""error"":""" & If(File.Exists(f), "occupied", "unknown") & """}")
            File.WriteAllText(f, v("password"))
            Return Text("{""domain"":""" & v("domain") & """,""login"":""" & v("login") & """,""success"":""ok""}")
        ElseIf p = "cabinet" Then
            Dim who = System.Text.Encoding.Default.GetString(Convert.FromBase64String(q("login"))).Split(":"c)
            Return Text("<html><body>Личный кабинет: " & System.Net.WebUtility.HtmlEncode(who(1)) & "</body></html>")
        ElseIf p = "sms" Then
            Directory.CreateDirectory(dir)
            File.AppendAllText(Path.Combine(dir, "sms.log"), System.Web.HttpUtility.UrlDecode(form) & vbLf)
            Return Text("OK")
        ElseIf p = "set" Then
            Directory.CreateDirectory(dir)
            File.AppendAllText(Path.Combine(dir, "display.log"), String.Join("&", q.AllKeys.Select(Function(k) k & "=" & q(k))) & vbLf)
            Return Text("OK")
        ElseIf p = "services/android/interactive/getdashboard.php" Then
            Dim f = Path.Combine(dir, "dashboard", CInt(q("naryad")) & ".jpg")
            Return If(File.Exists(f), File.ReadAllBytes(f), Nothing)
        ElseIf p = "pos/catalog" Then
            ' Makes, or the items under the make (mark), model (model) or generation (mod) asked for.
            Dim cars As New Xml.XmlDocument
            cars.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cars.xml"))
            Dim under = If(q("mark") IsNot Nothing, "//mark[@id='" & CInt(q("mark")) & "']", If(q("model") IsNot Nothing, "//model[@id='" & CInt(q("model")) & "']",
                        If(q("mod") IsNot Nothing, "//variation[@id='" & CInt(q("mod")) & "']", "/catalog")))
            Dim answer As New Xml.XmlDocument
            answer.AppendChild(answer.CreateElement("data"))
            For Each e As Xml.XmlElement In cars.SelectNodes(under & "/*")
                answer.DocumentElement.AppendChild(answer.ImportNode(e, False))
            Next
            Return Text(answer.OuterXml)
        ElseIf p = "images/doccarscheme/upload.php" Then
            Dim name As String = Nothing, f = Path.Combine(dir, "portal", "images", "doccarscheme", "schemes", Guid.Parse(q("id")).ToString() & ".png")
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            File.WriteAllBytes(f, FilePart(upload, name))
            Return Text("OK")
        ElseIf p = "radius/getstatus.php" OrElse p = "radius/setstatus.php" Then
            Dim f = Path.Combine(dir, "radius", Path.GetFileName(q("uid")) & ".txt")
            If p.EndsWith("getstatus.php") Then Return Text(File.Exists(f).ToString())
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            If String.IsNullOrEmpty(q("pass")) Then File.Delete(f) Else File.WriteAllText(f, q("pass"))
            Return Text("OK")
        ElseIf p = "calls" Then
            Return File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "calls.xml"))
        ElseIf parts(0) = "orginfo" OrElse p = "api.html" Then
            ' An organisation by its INN or a bank by its BIK; one not listed is answered as the register or the directory says "not found".
            Dim bank = p = "api.html", data As New Xml.XmlDocument
            data.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(bank, "banks.xml", "orginfo.xml")))
            Dim found = data.DocumentElement.ChildNodes.OfType(Of Xml.XmlElement).FirstOrDefault(Function(e) e.GetAttribute(If(bank, "bik", "inn")) = If(bank, q("bik"), parts.Last()))
            Return Text(If(found?.OuterXml, If(bank, "<error>Ошибка! БИК не найден</error>", "<data><founed>0</founed></data>")))
        ElseIf p = "pos/help" Then
            Dim f = Path.Combine(dir, "help", Path.GetFileName(If(q("topic"), q("id") & "_" & q("scope"))) & ".html")
            Return If(File.Exists(f), File.ReadAllBytes(f), Text("<html><body>Раздел справки не найден</body></html>"))
        ElseIf parts.Length >= 2 AndAlso parts(parts.Length - 1) = "telegram" Then
            Directory.CreateDirectory(Path.Combine(dir, "telegram"))
            File.AppendAllText(Path.Combine(dir, "telegram", "requests.log"), form & vbLf)
            Dim a = Path.Combine(dir, "telegram", "answer")
            Dim yes = If(File.Exists(a) AndAlso File.ReadAllText(a).Trim() = "1", "1", "0")
            Return Text(If(parts(0) = "gateway", "<data><values><service><result>" & yes & "</result></service></values></data>", yes))
        ElseIf parts.Length >= 3 AndAlso parts(0) = "services" Then
            Dim store = Path.Combine(dir, parts(1))
            Directory.CreateDirectory(store)
            If parts.Length = 4 AndAlso parts(2) = "content" Then
                Dim f = Path.Combine(store, Path.GetFileName(parts(3)))
                Return If(File.Exists(f), File.ReadAllBytes(f), Nothing)
            ElseIf parts(2) = "publish.php" Then
                Dim name As String = Nothing, data = FilePart(upload, name)
                Dim f = Path.Combine(store, Guid.Parse(q("id")).ToString() & Path.GetExtension(name).ToLowerInvariant())
                File.WriteAllBytes(f, data)
                If {".jpg", ".jpeg", ".png", ".gif", ".bmp"}.Contains(Path.GetExtension(f)) Then File.WriteAllBytes(Path.Combine(store, Guid.Parse(q("id")).ToString() & "_thumb.jpg"), data)
                ' Monitor content: the file's size in bytes and an image's width and height go to its record, which the content list reads.
                If parts(1) = "pos-monitor" Then
                    Dim w = 0, h = 0
                    If {".jpg", ".jpeg", ".png", ".gif", ".bmp"}.Contains(Path.GetExtension(f)) Then
                        Using img = Drawing.Image.FromStream(New MemoryStream(data))
                            w = img.Width : h = img.Height
                        End Using
                    End If
                    Using cn As New MySqlConnector.MySqlConnection(_db), cmd As New MySqlConnector.MySqlCommand("UPDATE MonitorsGroupAds SET madsSize = @size, madsWidth = @width, madsHeight = @height WHERE madsGUID = @id", cn)
                        cmd.Parameters.AddWithValue("@size", data.Length)
                        cmd.Parameters.AddWithValue("@width", w)
                        cmd.Parameters.AddWithValue("@height", h)
                        cmd.Parameters.AddWithValue("@id", Guid.Parse(q("id")).ToString())
                        cn.Open() : cmd.ExecuteNonQuery()
                    End Using
                End If
                Return Text("0")
            ElseIf parts(2) = "delete.php" Then
                For Each id In q("ids").Split(","c)
                    For Each f In Directory.GetFiles(store, Guid.Parse(id.Trim()).ToString() & "*")
                        File.Delete(f)
                    Next
                Next
                Return Text("0")
            End If
        End If
        Dim portalFile = Path.Combine(dir, "portal", Path.Combine(parts.Select(AddressOf Path.GetFileName).ToArray()))
        If p = "images/doccarscheme/schemes/" & DefaultScheme & ".png" AndAlso Not File.Exists(portalFile) Then
            Directory.CreateDirectory(Path.GetDirectoryName(portalFile))
            Using b As New Drawing.Bitmap(1140, 605), g = Drawing.Graphics.FromImage(b)
                g.Clear(Drawing.Color.White)
                b.Save(portalFile, Drawing.Imaging.ImageFormat.Png)
            End Using
        End If
        Return If(File.Exists(portalFile), File.ReadAllBytes(portalFile), Nothing)
    End Function

    ' The file of a multipart/form-data upload (WebClient.UploadFile), with its file name.
    Private Shared Function FilePart(body As Byte(), ByRef name As String) As Byte()
        Dim enc = System.Text.Encoding.GetEncoding(28591)
        Dim s = enc.GetString(body)
        Dim boundary = s.Substring(0, s.IndexOf(vbCrLf))
        Dim head = s.IndexOf(vbCrLf & vbCrLf)
        Dim m = System.Text.RegularExpressions.Regex.Match(s.Substring(0, head), "filename=""([^""]*)""")
        name = System.Text.Encoding.UTF8.GetString(enc.GetBytes(m.Groups(1).Value))
        Dim start = head + 4, [end] = s.IndexOf(vbCrLf & boundary, start)
        Return body.Skip(start).Take([end] - start).ToArray()
    End Function
End Class
