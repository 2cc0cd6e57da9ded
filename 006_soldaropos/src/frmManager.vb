Imports soldaro.services
Imports soldaro.images.client
Imports soldaro.images
Imports taa.kladrapi

''' <summary>
''' Edits one employee (manager) record in a modal dialog. The editor covers personal data, access
''' rows, roles, photo, documents and the employee's web, WiFi and VPN accounts. Edit stores the
''' manager in c_m and fills every tab while c_loading stays True, so change handlers ignore values
''' set in code. It then starts a background worker that fetches web roles and the web account and
''' marshals the results back to the UI thread. SetData copies the form into c_m and validates it.
''' OK, publish, password and access actions call SetData and/or c_m.Save before going further.
''' WiFi, VPN, web publishing and mail creation go straight to remote HTTP services rather than the
''' database.
''' </summary>
Public Class frmManager

#Region "Daemons"

    Private c_m As soldaro.pos.Manager
    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo; handlers check it to skip work when
    ''' a control is changed by code rather than by the user.
    ''' </summary>
    Private c_loading As Boolean = True
    Private Sub LoadAccess()
        ' A new manager has no ID yet, so there are no access rows to show.
        If (c_m.IsNew = True) Then Exit Sub
        Dim read As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from dbo.managers_access where macManager = " & c_m.ID, False, Nothing)
        ' The grid is rebuilt from scratch, so this method also serves as the refresh after
        ' adding, editing or deleting access rows.
        grdAccess.DataRows.Clear()
        While (read.Read)
            Dim r As Xceed.Grid.DataRow = grdAccess.DataRows.AddNew
            ' The row Tag keeps macID; EditAccess and btnRemoveAccess read it back to find the
            ' database record.
            r.Tag = read("macID")
            If (Not IsDBNull(read("whName"))) Then
                r.Cells("accWh").Value = CStr(read("whName"))
                ' The device name is shown only under a warehouse; a row without a warehouse
                ' leaves both cells empty.
                If (Not IsDBNull(read("otdName"))) Then
                    r.Cells("accDev").Value = CStr(read("otdName"))
                End If
            End If
            r.Cells("accRole").Value = CStr(read("secTitle"))
            If (Not IsDBNull(read("macTill"))) Then
                r.Cells("accTill").Value = CDate(read("macTill"))
            End If
            r.EndEdit()
        End While
        read.Close()
    End Sub
    Private Sub RefreshUserSate()
        ' Without the registration right the link is hidden whatever state the account is in.
        If (Rights.GetRight("security_dbregistrate") <> "True") Then
            lnkCreate.Hide()
            Exit Sub
        End If
        If (c_m.IsNew) Then
            lnkCreate.Hide()
        Else
            lnkCreate.Show()
            ' user_check returns 1 when a database login already exists for this name; the link
            ' then offers a password change instead of registration.
            Dim r As Integer = Program.Session.ExecuteScalar("exec dbo.user_check '" & Replace(txtLogin.Text, "'", "''") & "'", False, Nothing)
            If (r = 1) Then
                lnkCreate.Text = "Изменить пароль"
            Else
                lnkCreate.Text = "Регистрация пользователя"
            End If
        End If
    End Sub
    Public Function Edit(m As Manager) As Boolean
        c_m = m
        ' Container kind 7 holds this employee's documents, keyed by the manager GUID.
        Dim g As New soldaro.store.FileContainer(c_m.GUID, 7)
        storeDocuments.LoadContainer(g)
        ' WiFi and VPN are read before LoadInfo clears c_loading, so setting their check boxes
        ' here does not fire SetWiFi or SetVPN.
        LoadWiFi()
        LoadVPN()
        LoadInfo()

        ' The rights editor needs an existing node to bind to, so an empty rights element is added
        ' first when missing.
        If (c_m.Ex("data")("rights") Is Nothing) Then
            c_m.Ex("data").AppendChild(c_m.Ex.CreateElement("rights"))
        End If
        ctrlRights.SetSecurytyElement(c_m.Ex("data")("rights"))

        ' Testing rights launches the POS with the decrypted password, which is only possible once
        ' a password hash is stored.
        If (c_m.GetEx("hash", "") <> "") Then
            ctrlRights.CanTest = True
        End If

        LoadRoles()
        RefreshUserSate()
        ' True only when btnOK has saved successfully and set DialogResult to OK.
        Return (ShowDialog(Program.PrimaryWindow) = DialogResult.OK)
    End Function
    Private Sub chkAccess_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccess.CheckedChanged
        If c_loading Then Exit Sub
        ' WiFi access is granted with the saved password, so without one the box is unchecked
        ' again; c_loading is raised so that reverting it does not re-enter this handler.
        If (c_m.SavedPassword = "") Then
            taa.ui.UI.Warning("Нет сохраненного пароля. Доступ к WiFi не возможен", Nothing)
            c_loading = True
            chkAccess.Checked = False
            c_loading = False
            Exit Sub
        End If
        SetWiFi()
    End Sub
    Private Sub LoadWiFi()
        ' An empty UID means there is no login to look up, so the box is disabled.
        If (c_m.UID <> "") Then
            chkAccess.Enabled = True
            Dim client As New Net.WebClient
            Dim data As String = ""
            Try
                ' The call runs synchronously on the UI thread. Any network error is swallowed and
                ' leaves the box unchecked. Only the exact reply "True" checks it.
                data = client.DownloadString(String.Format(WebHosts.Map("http://sip.example/radius/getstatus.php?uid={0}"), c_m.UID))
                If (data = "True") Then
                    chkAccess.Checked = True
                End If
            Catch ex As Exception

            End Try
        Else
            chkAccess.Enabled = False
        End If
    End Sub
    Private Sub LoadVPN()
        If (c_m.UID <> "") Then
            chkVPN.Enabled = True
            chkVPN.Text = "VPN (логин: mobile_" & c_m.UID & ")"
            Dim client As New Net.WebClient
            Dim data As String = ""
            Try
                data = client.DownloadString(String.Format(WebHosts.Map("http://services.example/mikrotik/vpn/hasvpn.php?uid={0}"), c_m.UID))
                ' The VPN service answers "1" when an account exists; any other reply or an error
                ' leaves the box unchecked.
                If (data = "1") Then
                    chkVPN.Checked = True
                End If
            Catch ex As Exception

            End Try
        Else
            chkVPN.Enabled = False
        End If
    End Sub
    Private Sub SetVPN()
        Dim client As New Net.WebClient
        ' Checked sends the saved password to create or keep the account; unchecked sends an empty
        ' password. The reply is not examined.
        Dim url As String = String.Format(WebHosts.Map("http://services.example/mikrotik/vpn/setvpn.php?uid={0}&password={1}"), c_m.UID, Uri.EscapeDataString(If(chkVPN.Checked, c_m.SavedPassword, "")))
        Dim result As String = client.DownloadString(url)
    End Sub
    Private Sub SetWiFi()
        Dim client As New Net.WebClient
        ' Same pattern as SetVPN, but the reply must be exactly "OK"; anything else is shown to
        ' the user as the error text.
        Dim url As String = String.Format(WebHosts.Map("http://sip.example/radius/setstatus.php?uid={0}&pass={1}"), c_m.UID, Uri.EscapeDataString(If(chkAccess.Checked, c_m.SavedPassword, "")))
        Dim result As String = client.DownloadString(url)
        If (result <> "OK") Then
            taa.ui.UI.Error(result, Nothing)
        End If
    End Sub
    Private Sub RefreshDev()
        ' An Otdel of 0 or less means no division is assigned.
        If (c_m.Otdel > 0) Then
            Dim d As New Devision(c_m.Otdel, Nothing)
            Dim w As New Warehouse(d.Warehouse, Nothing)
            ' The division is loaded first because the warehouse ID comes from it; the label reads
            ' "warehouse short name / division name".
            lnkDev.Text = w.ShotName & " / " & d.Name
        Else
            lnkDev.Text = "Не указан"
        End If

    End Sub
    Private Sub LoadDolgns()
        ' Fills the position combo with every distinct position already stored in any manager's
        ' XML, so values are suggestions and free text is still allowed.
        Dim r As SessionReader = Program.Session.ExecuteReader("select distinct mngEx.value('(data/dolgn)[1]', 'varchar(150)') as [dolgn] from Managers where mngEx.value('(data/dolgn)[1]', 'varchar(150)') is not null order by dolgn ", False, Nothing)
        While (r.Read)
            cmbDolgn.Items.Add(r("dolgn"))
        End While
        r.Close()
    End Sub
    Private Sub LoadOrgs()
        Dim read As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Organisations]", False, Nothing)
        While read.Read
            Dim o As New OrganisationData(read)
            cmbFirm.Items.Add(o)
            ' Selecting the current firm here happens while c_loading is True, so
            ' cmbFirm_SelectedIndexChanged does not write it back.
            If (o.id = c_m.Firm) Then cmbFirm.SelectedItem = o
        End While
        read.Close()
    End Sub
    Private Sub LoadInfo()
        With c_m
            txtCode.Text = .ID
            ' GetEx returns the stored string or the given default; the table mode is stored as
            ' the combo index in text form.
            cmbTabelMode.SelectedIndex = .GetEx("tabelmode", 0)
            chkWorkWithDinner.Checked = .GetEx("tabeldinner", "True")
            txtLogin.Text = .UID
            txtName.Text = .FullName
            txtShot.Text = .Name
            cmbDolgn.Text = .GetEx("dolgn", "")
            ' Unset dates default to 01.01.1900. CDate parses with the current culture, matching
            ' how SetData writes them with ToShortDateString.
            calWork.Value = CDate(.GetEx("workfrom", "01.01.1900"))
            calBirth.Value = CDate(.GetEx("birth", "01.01.1900"))
            txtPasp.Text = .GetEx("pasp", "")
            calPasp.Value = CDate(.GetEx("paspdate", "01.01.1900"))
            txtGetter.Text = .GetEx("paspgetter", "")
            ' GetAddress returns Nothing when the node is missing or unreadable; the label then
            ' falls back to the "not specified" text.
            Dim a As FiasAddress = GetAddress()
            If (a Is Nothing = False) Then
                lnkAddress.Text = a.ToString()
            Else
                lnkAddress.Text = ""
            End If
            If (lnkAddress.Text = "") Then lnkAddress.Text = "Не указан"

            txtPhone.Text = .Phone
            txtJabber.Text = .Jabber
            txtMail.Text = .Email
            chkActive.Checked = .IsWorker
            chkCanWork.Checked = .CanDoWorks
            txtWorkPhone.Text = .WorkPhone
            txtInternal.Text = .InternalPhone

            txtINN.Text = .INN
            txtRS.Text = .RS

            chkGlobalZP.Checked = .GetEx("zpglobal", "False")
            chkDisablePasswordEnter.Checked = .GetEx("disablepassword", "False")

            ' The mail control needs an existing node to bind to, so an empty mail element is
            ' created first.
            If (.Ex("data")("mail") Is Nothing) Then .SetEx("mail", "")
            ctrlMail.SetRoot(.Ex("data")("mail"))

            txtJalsania.Text = .GetEx("yulsunlogin", "")
            txtJalsaniaPass.Text = .GetEx("yulsunloginpass", "")

            If (.IsNew = True) Then
                ' The login is editable only for a new manager; for an existing one SetData never
                ' copies it back.
                txtLogin.ReadOnly = False
            End If
        End With

        If (Rights.GetRight("security_changerole") = "True") Then

        End If


        LoadOrgs()
        RefreshDev()
        LoadDolgns()
        LoadAccess()

        ' Web roles and the web account are fetched off the UI thread; the worker's methods
        ' marshal their results back through Invoke.
        wrkWebData.RunWorkerAsync()

        lnkCreate.Enabled = (Rights.GetRight("susr_db") = "True")
        tapPrimary.Enabled = CBool(Rights.GetRight("susr_primary"))
        tapAccesss.Enabled = CBool(Rights.GetRight("susr_rights"))
        tapSecurity.Enabled = tapAccesss.Enabled
        tapRoles.Enabled = CBool(Rights.GetRight("susr_roles"))

        tapZP.Enabled = CBool(Rights.GetRight("susr_zp"))

        tapMail.Enabled = CBool(Rights.GetRight("susr_mail"))


        ' When the mail tab is locked, the mail password is masked as well.
        If (tapMail.Enabled = False) Then
            ctrlMail.txtPassword.UseSystemPasswordChar = True
        End If

        tabTabel.Enabled = CBool(Rights.GetRight("susr_tabel"))
        tapPhoto.Enabled = CBool(Rights.GetRight("susr_photo"))

        ' Each tab and field below is enabled or made read-only from the current user's rights,
        ' checked one by one.
        storeDocuments.ReadOnly = (Rights.GetRight("susr_documents") <> "True")

        chkGlobalZP.Enabled = (Rights.GetRight("susr_zpadm") = "True")

        txtRS.ReadOnly = (Rights.GetRight("susr_zp") <> "True")

        txtJalsania.ReadOnly = (Rights.GetRight("susr_zpyulsun") <> "True")
        txtJalsaniaPass.ReadOnly = txtJalsania.ReadOnly

        ' From here on, control changes are treated as user edits.
        c_loading = False
    End Sub
    Private Function SetData() As Boolean
        Dim errors As Boolean = False
        errProv.Clear()
        ' The login checks apply only to new managers, because the login of an existing one cannot
        ' change.
        If (c_m.IsNew) Then
            If (txtLogin.TextLength < 3) Then
                errProv.SetError(txtLogin, "Не верное имя пользователя")
                errors = True
                ' A login that is too short returns at once, so the duplicate and phone checks do
                ' not run for it.
                Return False
            End If
            ' A count above zero means another manager already uses this login (case handling
            ' follows the database collation).
            If (Program.Session.ExecuteScalar("select count(*) from [dbo].[Managers] where [mngUID] = '" & Replace(txtLogin.Text, "'", "''") & "'", False, Nothing) > 0) Then
                errProv.SetError(txtLogin, "Дубликат имени пользователя")
                errors = True
            End If
        End If
        If (Trim(txtPhone.Text) = "") Then
            errProv.SetError(txtPhone, "Не указан номер телефона")
            errors = True
        End If
        ' All errors found so far are shown through errProv before returning, so the user sees
        ' every failing field together.
        If (errors) Then Return False
        ' Only c_m in memory is changed here; nothing is written to the database until the caller
        ' runs Save.
        With c_m
            .FullName = txtName.Text
            .Name = txtShot.Text
            If (.IsNew) Then
                .UID = txtLogin.Text
            End If
            .SetEx("dolgn", cmbDolgn.Text)
            ' Dates are stored as short date strings in the current culture, which LoadInfo reads
            ' back with CDate.
            .SetEx("birth", calBirth.Value.ToShortDateString)
            .SetEx("pasp", txtPasp.Text)
            .SetEx("paspdate", calPasp.Value.ToShortDateString)
            .SetEx("paspgetter", txtGetter.Text)
            .SetEx("workfrom", calWork.Value.ToShortDateString)
            .SetEx("yulsunlogin", txtJalsania.Text)
            .SetEx("yulsunloginpass", txtJalsaniaPass.Text)
            .IsWorker = chkActive.Checked
            .CanDoWorks = chkCanWork.Checked
            .Phone = txtPhone.Text
            .Jabber = txtJabber.Text
            .Email = txtMail.Text
            .WorkPhone = txtWorkPhone.Text.Trim
            .InternalPhone = txtInternal.Text.Trim

            ' The firm, division, global-payroll flag and address are not set here; their own
            ' handlers write them straight into c_m when changed.
            .SetEx("tabelmode", CStr(cmbTabelMode.SelectedIndex))
            .SetEx("tabeldinner", CStr(chkWorkWithDinner.Checked))
            .SetEx("disablepassword", CStr(chkDisablePasswordEnter.Checked))

            .INN = txtINN.Text.Trim
            .RS = txtRS.Text

        End With
        Return True
    End Function
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' SetData has already marked the failing fields, so the dialog simply stays open.
        If (SetData() = False) Then Exit Sub
        If (c_m.Save(Nothing)) Then
            DialogResult = DialogResult.OK
            Close()
        Else
            ' Save reports failure through its return value; the reason is read from the session's
            ' last exception.
            taa.ui.UI.Error("Ошибка: " & Program.Session.LastException.Message, Nothing)
        End If
    End Sub
    Private Sub lnkDev_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDev.LinkClicked
        ' Guard against clicks arriving during loading.
        If (c_loading = True) Then Exit Sub
        ' The selection dialog returns Nothing on cancel, which leaves the division unchanged.
        Dim d As Devision = (New frmDevisionSelect).SelectDevision(Nothing)
        If (d Is Nothing = False) Then
            c_m.Otdel = d.ID
            RefreshDev()
        End If
    End Sub
    Private Sub cmbFirm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFirm.SelectedIndexChanged
        If (c_loading = True) Then Exit Sub
        ' SelectedItem is an OrganisationData; its id is read late-bound, and the name matches
        ' because Visual Basic ignores case.
        c_m.Firm = cmbFirm.SelectedItem.ID
    End Sub
#End Region

    ''' <summary>
    ''' Combo item for a firm; ToString gives the text the combo displays.
    ''' </summary>
    Private Class OrganisationData
        Public id As Integer
        Public name As String
        Public Sub New(read As SessionReader)
            id = CInt(read("orgID"))
            name = CStr(read("orgName"))
        End Sub
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class

    ''' <summary>
    ''' Stays Nothing when the web service has no account for this login; btnPublish then creates a
    ''' new one with ID -1.
    ''' </summary>
    Private c_webmanager As WebManager
    ''' <summary>
    ''' One web role parsed from a line of the form "id&lt;tab&gt;name".
    ''' </summary>
    Private Class WebRole
        Public ID As Integer
        Public Name As String
        Public Sub New(c As String)
            ' Splitting into at most two parts keeps any later tabs inside the name; for example
            ' "5<tab>Cashier" gives ID 5 and Name "Cashier".
            Dim a() As String = Split(c, vbTab, 2)
            ID = CInt(a(0))
            Name = a(1)
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class
    Private Sub LockWebPage()

    End Sub
    Private Delegate Sub LoadWebRolesCallback(data As String)
    Private Sub LoadWebRoles(data As String)
        ' Called from the background worker's thread, so the call is re-posted to the UI thread
        ' before touching the combo.
        If Me.InvokeRequired Then
            Dim d As New LoadWebRolesCallback(AddressOf LoadWebRoles)
            Invoke(d, New Object() {[data]})
        Else
            ' Each CRLF-separated line becomes one role, in the order received.
            Dim d() As String = Split(data, vbCrLf)
            For Each l As String In d
                cmbWebRole.Items.Add(New WebRole(l))
            Next
        End If
    End Sub
    Private Sub LoadWebRoles()
        Dim cl As New Net.WebClient
        ' The service's text is decoded as UTF-8 so that non-Latin role names stay readable.
        cl.Encoding = System.Text.Encoding.UTF8
        Dim data As String
        Try
            data = cl.DownloadString(WebHosts.Map("http://corp.example/services/pos/getwebroles.php"))
        Catch ex As Exception
            ' On a network error, LockWebPage is called and no roles are added.
            LockWebPage()
            Exit Sub
        End Try
        ' An empty reply means there are no roles, and nothing is parsed.
        If (data = "") Then Exit Sub
        LoadWebRoles(data)
    End Sub

    ''' <summary>
    ''' The employee's account on the corporate web site, posted as a form by Save.
    ''' </summary>
    Private Class WebManager
        Public ID As Integer
        Public Login As String
        Public Name As String
        Public Devision As Integer
        Private c_Password As String = ""
        ''' <summary>
        ''' "***" marks that no password has been assigned yet; the first Password assignment
        ''' replaces it.
        ''' </summary>
        Public LastPassword As String = "***"
        Public Role As Integer
        Public IPScope As String
        Public Active As Boolean
        Public Phone As String
        Public ExternalAccess As Boolean
        ''' <summary>
        ''' Only the first value ever set is copied into LastPassword, so it keeps the password the
        ''' object started with. For example, loading "abc" and then publishing "xyz" leaves
        ''' LastPassword as "abc", which Save compares against.
        ''' </summary>
        Public Property Password() As String
            Get
                Return c_Password
            End Get
            Set(v As String)
                c_Password = v
                If (LastPassword = "***") Then LastPassword = c_Password
            End Set
        End Property
        Public Function Save() As Boolean
            Dim cl As New Net.WebClient
            cl.Encoding = System.Text.Encoding.UTF8
            Dim params As New Specialized.NameValueCollection
            With params
                .Add("id", CStr(ID))
                .Add("login", Login)
                .Add("name", Name)
                .Add("devision", CStr(Devision))
                .Add("password", Password)
                .Add("role", CStr(Role))
                .Add("ipscope", IPScope)
                .Add("active", CStr(Active))
                .Add("phone", Phone)
                .Add("extaccess", CStr(ExternalAccess))
            End With
            ' UploadValues posts the fields as a URL-encoded form and returns the raw reply bytes.
            Dim response_data() As Byte = cl.UploadValues(WebHosts.Map("http://corp.example/services/pos/setwebuser.php"), params)
            Dim responseContent As String = System.Text.Encoding.UTF8.GetString(response_data)
            ' Only a reply of exactly "OK" counts as success.
            If (responseContent = "OK") Then
                'Уведомление
                If (Password <> "WEBPASSMASK") And (Phone <> "") Then
                    Dim msgString As String = ""
                    ' If the old and new passwords are both set, a new password was issued. If the
                    ' old one was set and the new one is empty, access was revoked. If the old one
                    ' was empty and the new one is set, access was granted.
                    If (Password <> "" And LastPassword <> "") Then
                        msgString = "Новый пароль для доступа к корпоративному сайту: " & Password
                    ElseIf (LastPassword <> "" And Password = "") Then
                        msgString = "Доступ к корпоративному сайту по логину " & Login & " прекращен"
                    ElseIf (LastPassword = "" And Password <> "") Then
                        msgString = "Вам предоставлен доступ к корпоративному сайту corp.example, по имени " & Login & " и паролю " & Password
                    End If
                    ' Failure to send the SMS is only a warning; the publish still returns True.
                    If (Services.SendSMS("galsalia", Phone, msgString) = False) Then
                        taa.ui.UI.Warning("Не удалось уведомить пользователя об изменении реквизита достпуа", Nothing)
                    End If
                End If
                Return True
            Else
                Return False
            End If
        End Function
    End Class

    Private Delegate Sub LoadManagerCallback(data As String)
    Private Sub LoadManager(data As String)
        ' Same marshaling as LoadWebRoles: the worker thread hands the data to the UI thread.
        If (Me.InvokeRequired = True) Then
            Dim d As New LoadManagerCallback(AddressOf LoadManager)
            Invoke(d, New Object() {[data]})
        Else
            ' One tab-separated line: id, login, role, password, IP scope, active flag.
            Dim d() As String = Split(data, vbTab)
            c_webmanager = New WebManager
            With c_webmanager
                .ID = CInt(d(0))
                .Login = d(1)
                .Role = CInt(d(2))
                ' This first assignment also sets LastPassword, recording the password the account
                ' had before any edit.
                .Password = d(3)
                .IPScope = d(4)
                .Active = CBool(d(5))
            End With
            ' This relies on the roles having been loaded first, which the worker does by running
            ' LoadWebRoles before LoadManagerData.
            For Each l As WebRole In cmbWebRole.Items
                If l.ID = c_webmanager.Role Then
                    cmbWebRole.SelectedItem = l
                    Exit For
                End If
            Next
            ' The real password is never shown. The mask text stands in for it, so btnPublish can
            ' tell whether the user typed a new one.
            If (c_webmanager.Password <> "") Then txtWebPass.Text = c_maskedpass
            txtIPScope.Text = c_webmanager.IPScope
        End If
    End Sub
    Private Sub LoadManagerData()
        Dim cl As New Net.WebClient
        Dim data As String
        cl.Encoding = System.Text.Encoding.UTF8
        Try
            ' The login is appended after the mapped URL as it stands.
            data = cl.DownloadString(WebHosts.Map("http://corp.example/services/pos/getwebuser.php?login=") & c_m.UID)
        Catch ex As Exception
            LockWebPage()
            Exit Sub
        End Try
        ' An empty reply leaves c_webmanager as Nothing, so the account is treated as not yet
        ' published.
        If (data = "") Then Exit Sub
        LoadManager(data)
    End Sub

    Private Sub wrkWebData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkWebData.DoWork
        ' The order matters: roles must be in the combo before LoadManager selects the account's
        ' role.
        LoadWebRoles()
        LoadManagerData()
    End Sub
    ''' <summary>
    ''' Placeholder shown in the password box for an existing password, and sent as the password
    ''' when it is left untouched.
    ''' </summary>
    Private c_maskedpass As String = "WEBPASSMASK"
    Private Sub btnPublish_Click(sender As Object, e As EventArgs) Handles btnPublish.Click
        'Обновление реквизитов
        If (SetData() = False) Then
            taa.ui.UI.Warning("Проверьте сведения о сотруднике.", Nothing)
            Exit Sub
        End If
        If (c_m.Save(Nothing) = False) Then
            taa.ui.UI.Error("Не удалось сохранить сведения о сотруднике. Исправьте ошибке и повторите попытку.", Nothing)
            Exit Sub
        End If
        If (c_webmanager Is Nothing) Then
            If (c_m.UID = "") Then
                taa.ui.UI.Warning("Невозможно опубликовать пользователя из-за отсутствия указанного логина.", Nothing)
                Exit Sub
            End If
            ' ID -1 asks the service to create a new web account under the employee's login.
            c_webmanager = New WebManager With {.ID = -1, .Login = c_m.UID}
        End If
        If (cmbWebRole.SelectedItem Is Nothing) Then
            taa.ui.UI.Warning("Невозможно опубликовать пользователя без выбранной роли.", Nothing)
            Exit Sub
        End If

        With c_webmanager
            ' A box still showing the mask keeps the mask as the password; Save then skips the SMS
            ' notice because nothing changed.
            If (txtWebPass.Text <> c_maskedpass) Then
                .Password = txtWebPass.Text

            Else
                .Password = c_maskedpass
            End If
            .ExternalAccess = chkExtAccess.Checked
            .Role = cmbWebRole.SelectedItem.ID
            .IPScope = txtIPScope.Text
            ' The web account is active exactly when the employee is marked as a worker.
            .Active = c_m.IsWorker
            .Name = c_m.FullName
            .Devision = c_m.Otdel
            .Phone = c_m.Phone
            If (.Save()) Then
                taa.ui.UI.Alert("Пользователь успешно опубликован", Nothing)
            Else
                taa.ui.UI.Error("Не удалось опубликовать пользователя из-за ошибки", Nothing)
            End If
        End With
    End Sub

    Private Sub chkGlobalZP_CheckedChanged(sender As Object, e As EventArgs) Handles chkGlobalZP.CheckedChanged
        If c_loading Then Exit Sub
        ' Written into c_m at once and stored with the next Save; SetData does not touch this
        ' flag.
        c_m.SetEx("zpglobal", CStr(chkGlobalZP.Checked))
    End Sub

    Private Sub cmbDolgn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDolgn.SelectedIndexChanged
    End Sub

    Private Sub lnkCreate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCreate.LinkClicked
        ' Current form data is committed into c_m first, so the password dialog works with
        ' up-to-date values.
        If (SetData() = False) Then Exit Sub
        Dim cp As New frmManagerPassword
        If (cp.ChangePassword(c_m)) Then
            ' Re-reads the account state so the link switches between its "register" and "change
            ' password" text.
            RefreshUserSate()
        End If
    End Sub


    Private Sub lnkCreateEmail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCreateEmail.LinkClicked
        Dim domain As String = "company.example"
        Dim newemail As String = ""
        Dim curpass As String = ""
        Dim fields() As String = txtName.Text.Split({" "c})
        ' The full name must split on single spaces into exactly three parts (surname, first name,
        ' patronymic); a double space produces an empty part and fails this check.
        If (fields.Length = 3) Then

            If (c_m.GetEx("hash", "") <> "") Then
                ' The mailbox gets the same password as the accounting system, decrypted from the
                ' stored hash with the login as both key parameters.
                curpass = Protect.Decrypt(c_m.GetEx("hash", ""), txtLogin.Text, txtLogin.Text)
            Else
                taa.ui.UI.Error("У пользователя еще нет доступа к учетной системе.", Nothing)
                Exit Sub
            End If

            ' The address is the first letter of the first name, a dot, the first letter of the
            ' patronymic, a dot, then the whole surname. If Translit returns "Ivanov", "Petr" and
            ' "Sergeevich", the result is "p.s.ivanov".
            newemail = Mid(TextServices.Translit(fields(1)), 1, 1) & "." & Mid(TextServices.Translit(fields(2)), 1, 1) & "." & TextServices.Translit(fields(0))
            newemail = newemail.ToLower.Replace("'", "")

            Dim p As New YandexPDD("YOUR_PDD_TOKEN", "YOUR_PDD_LOGIN", "YOUR_PDD_APP_ID", "company.example")


            With p
                Try
                    .CreateAccount(newemail, curpass)
                Catch ex As Exception
                    ' An exception whose Source is "occupied" means the mailbox already exists, so
                    ' its password is reset instead of failing.
                    If (ex.Source = "occupied") Then
                        Try
                            .ChangePassword(newemail, curpass)
                        Catch exx As Exception
                            taa.ui.UI.Error(exx.Message, Nothing)
                            Exit Sub
                        End Try

                    Else
                        taa.ui.UI.Error(ex.Message, Nothing)
                        Exit Sub
                    End If
                End Try
            End With
            ' The new mailbox details go into the mail control, which writes them under the mail
            ' node, and the manager is saved.
            ctrlMail.txtMail.Text = newemail & "@company.example"
            ctrlMail.txtPassword.Text = curpass
            ctrlMail.txtMailName.Text = txtShot.Text
            c_m.Save(Nothing)
        Else
            taa.ui.UI.Error("Не верно указано имя сотрудника (фамилия имя отчество)", Nothing)
            Exit Sub
        End If
    End Sub
    Private Sub btnAddAccesss_Click(sender As Object, e As EventArgs) Handles btnAddAccesss.Click
        ' Saving first gives a new manager its ID, which the access record needs.
        If (c_m.Save(Nothing) = False) Then Exit Sub
        ' ID 0 opens an empty access record for creation.
        Dim a As New ManagersAccess(0, Nothing)
        a.Manager = c_m.ID
        If (a.Edit = True) Then LoadAccess()
    End Sub
    Private Sub EditAccess(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' The sender is a grid cell; its parent row's Tag holds the macID that LoadAccess stored
        ' there.
        Dim a As New ManagersAccess(sender.ParentRow.Tag, Nothing)
        If (a.Edit = True) Then LoadAccess()
    End Sub
    Private Sub btnRemoveAccess_Click(sender As Object, e As EventArgs) Handles btnRemoveAccess.Click
        Dim ids As String = ""
        For Each r As Xceed.Grid.DataRow In grdAccess.SelectedRows
            ' Builds a comma-separated list of the selected macIDs for one IN clause; for example,
            ' tags 4 and 9 give "4,9".
            ids = ids & If(ids = "", "", ",") & r.Tag
        Next
        If (ids = "") Then Exit Sub
        Program.Session.Execute("delete from [dbo].[ManagersAccess] where macID in (" & ids & ")", False, Nothing)
        ' Execute reports failure only through LastException, so the list is reloaded only when it
        ' is Nothing.
        If (Program.Session.LastException Is Nothing) Then
            LoadAccess()
        Else
            taa.ui.UI.Error(Program.Session.LastException.Message, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub chkWorkWithDinner_CheckedChanged(sender As Object, e As EventArgs) Handles chkWorkWithDinner.CheckedChanged

    End Sub

    Private Sub chkCanMaster_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ctrlRights_TestRights() Handles ctrlRights.TestRights
        Dim password As String
        Try
            ' Decryption uses the login as both key parameters, as in lnkCreateEmail. A failure
            ' here or in Process.Start falls through to the error message.
            password = Protect.Decrypt(c_m.GetEx("hash", ""), c_m.UID, c_m.UID)
            If (c_m.Save(Nothing)) Then
                ' The launch key wraps "login:password" and is encrypted with today's short date
                ' string as both key parameters.
                Dim key As String = Protect.Crypt(c_m.UID & ":" & password, Today.ToShortDateString, Today.ToShortDateString)

                ' The POS executable is expected in this application's own directory and receives
                ' the key through /login:.
                Process.Start(String.Concat(AppDomain.CurrentDomain.BaseDirectory, "soldaro.pos.exe"), "/login:" & key)

            End If
        Catch ex As Exception
            taa.ui.UI.Error("Не удалось запустить POS", Nothing)


        End Try
    End Sub
#Region "Фото менеджеров"

    Private Sub RefreshPhoto()
        ' Container kind 4 holds the photos; only the first file is used.
        Dim c As New soldaro.store.FileContainer(c_m.GUID, 4)
        If (c.Files.Count > 0) Then
            ' The URL asks the store to serve the file as JPEG, and the PictureBox loads the image
            ' straight from it.
            Dim url As String = WebHosts.Map("http://content.example/store/FileGet.php?id=") & c.Files(0).ID & "&ct=image/jpeg"
            c_m.SetEx("photo", url)
            picPhoto.ImageLocation = url
        Else
            picPhoto.Image = Nothing
        End If
    End Sub
    Private Sub btnReplacePhoto_Click(sender As Object, e As EventArgs) Handles btnReplacePhoto.Click
        Dim c As New soldaro.store.FileContainer(c_m.GUID, 4)
        ' The container is opened for the user to change its files; the photo URL is then rebuilt
        ' from whatever is left.
        c.Open()
        If (c.Files.Count > 0) Then
            c_m.SetEx("photo", WebHosts.Map("http://content.example/store/FileGet.php?id=") & c.Files(0).ID & "&ct=image/jpeg")
        Else
            c_m.SetEx("photo", "")
        End If
        ' RefreshPhoto recomputes the same URL and loads the picture.
        RefreshPhoto()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabPrimary.SelectedIndexChanged
        ' The photo is fetched only when its tab is shown, not on every tab change.
        If (tabPrimary.SelectedTab Is tapPhoto) Then
            RefreshPhoto()
        End If
    End Sub
#End Region
#Region "Roles"
    Private Sub LoadRoles()
        ' Roles are linked by login (UID), not by numeric ID, and are ordered by warehouse,
        ' division and role title.
        Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[DevisionManagers]
inner join [dbo].[DevisionManagersRoles] on [dmrID] = devmRole
inner join Devision on otdID = devmDeivision
inner join Warehouse on whID = otdWarehouse
where [devmManager] = '" & Replace(c_m.UID, "'", "''") & "'
order by whName, otdName, [dmrTitle]
", False, Nothing)
        ' BeginInit/EndInit batch the grid updates while it is cleared and refilled.
        grdRoles.BeginInit()
        grdRoles.DataRows.Clear()
        While (r.Read)
            Dim rw As Xceed.Grid.DataRow = grdRoles.DataRows.AddNew
            ' The Tag keeps devmID so that btDelRole can delete the selected assignments.
            rw.Tag = r("devmID")
            rw.Cells("itmWh").Value = CStr(r("whName"))
            rw.Cells("itmDev").Value = CStr(r("otdName"))
            rw.Cells("itmRole").Value = CStr(r("dmrTitle"))
            rw.Cells("itmBegin").Value = CDate(r("devmBegins"))
            rw.Cells("itmEnd").Value = CDate(r("devmEnds"))
            rw.EndEdit()
        End While
        r.Close()
        grdRoles.EndInit()
    End Sub
    Private Sub btnAddRole_Click(sender As Object, e As EventArgs) Handles btnAddRole.Click
        Dim cr As New frmManagerAddRoles
        ' AddRoles returns True only when roles were added, so the grid is reloaded only then.
        If (cr.AddRoles(c_m.UID)) Then
            LoadRoles()
        End If

    End Sub

#End Region

    Private Sub btDelRole_Click(sender As Object, e As EventArgs) Handles btDelRole.Click
        Dim ids As String = ""
        For Each r As Object In grdRoles.SelectedRows
            ' Selected rows can include non-data rows, so only DataRow tags are collected.
            If (TypeOf r Is Xceed.Grid.DataRow) Then ids = ids & If(ids = "", "", ",") & r.Tag
        Next
        If (ids = "") Then Exit Sub
        If (taa.ui.UI.Question("Вы действительно хотите удалить выбранные роли пользователя?", Nothing)) Then
            Program.Session.Execute("delete from [dbo].[DevisionManagers] where [devmID] in (" & ids & ")", False, Nothing)
            ' As in btnRemoveAccess, success is judged by LastException being Nothing.
            If (Program.Session.LastException Is Nothing) Then
                LoadRoles()
            Else
                taa.ui.UI.Error(Program.Session.LastException.Message, Nothing)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub chkVPN_CheckedChanged(sender As Object, e As EventArgs) Handles chkVPN.CheckedChanged
        If (c_loading) Then Exit Sub
        ' Mirrors chkAccess_CheckedChanged: without a saved password the box is unchecked again
        ' under the c_loading guard.
        If (c_m.SavedPassword = "") Then
            taa.ui.UI.Warning("Нет сохраненного пароля. Доступ к VPN не возможен", Nothing)
            c_loading = True
            chkVPN.Checked = False
            c_loading = False
            Exit Sub
        End If
        SetVPN()
    End Sub

    Public Function GetAddress() As FiasAddress
        ' Returns Nothing both when no address node exists and when the stored node cannot be
        ' parsed.
        If (c_m.Ex("data")("address") Is Nothing = False) Then
            Try
                Return FiasAddress.CreateFromNode(c_m.Ex("data")("address"))
            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    Private Sub LnkAddress_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAddress.LinkClicked
        Dim s As New GetAddressFias
        Dim address As FiasAddress = GetAddress()
        ' With no stored address, a selection form owned by the main window is opened. Otherwise
        ' the existing address is edited in place, and cancelling exits without changes.
        If (address Is Nothing) Then
            DirectCast(Program.PrimaryWindow, Form).AddOwnedForm(s)
            address = s.GetAddress
        Else
            If (address.Edit() = False) Then Exit Sub
        End If
        If (Not address Is Nothing) Then
            lnkAddress.Text = address.ToStr(True)
            ' The address node is created before ToElement writes the address into the data
            ' element; it is stored with the next Save.
            If (c_m.Ex("data")("address") Is Nothing) Then c_m.Ex("data").AppendChild(c_m.Ex.CreateElement("address"))
            address.ToElement(c_m.Ex("data"))
        End If
    End Sub

    Private Sub ctrlRights_Load(sender As Object, e As EventArgs) Handles ctrlRights.Load

    End Sub
End Class
