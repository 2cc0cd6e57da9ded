' Edit form for a client registered as an individual entrepreneur. Edit stores the client object,
' fills the controls from it and shows the form modally. The OK button runs SetData, which checks
' the inputs and writes them back into that same object, and then saves it. The BIK and INN
' buttons fetch bank and registry details over HTTP and fill the matching fields. Keystroke and
' Leave handlers reshape the three name fields as the user types.
Imports soldaro.pos
Imports System.Xml
Imports System.Net

Public Class frmClientIP
    ''' <summary>
    ''' Set in Edit before LoadInfo runs; every other method reads or writes this object.
    ''' </summary>
    Private c_client As Client

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which btnOK_Click sets after a successful
    ''' save; Cancel or closing the window gives False.
    ''' </summary>
    Function Edit(ByVal c As Client) As Boolean
        soldaro.services.TextServices.AddCapitalizeService(txtFirstName)
        soldaro.services.TextServices.AddCapitalizeService(txtLastName)
        soldaro.services.TextServices.AddCapitalizeService(txtSecondName)
        soldaro.services.TextServices.AddTextServices(txtAddress)
        c_client = c
        LoadInfo()
        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_client
            ' An empty stored status selects the first entry, so SetData always has a status to
            ' store.
            If .GetEx("ipstatus", "") = "" Then
                cmbStatus.SelectedIndex = 0
            Else
                cmbStatus.SelectedItem = .GetEx("ipstatus", "")
            End If
            txtLastName.Text = .GetEx("lastname", "")
            txtSecondName.Text = .GetEx("secondname", "")
            txtFirstName.Text = .GetEx("firstname", "")

            txtPaspSerial.Text = .GetEx("paspserial", "")
            txtPaspNumber.Text = .GetEx("paspnumber", "")
            ' The string default is used when no passport date is stored yet.
            calPaspOut.Text = .GetEx("paspdate", "01.01.2000")
            txtPaspGetter.Text = .GetEx("paspgetter", "")
            txtSvid.Text = .GetEx("regsvid", "")
            calOGRN.Value = .RegDate
            txtINN.Text = .INN

            txtAddress.Text = .Address

            ' The link shows the phone number when there is one, otherwise a prompt to enter it.
            If .Phone <> "" Then
                lnkCheckNumber.Text = .Phone
            Else
                lnkCheckNumber.Text = "Указать номер"
            End If

            txtBIK.Text = .GetEx("bik", "")
            txtBankName.Text = .GetEx("bank", "")
            txtCorr.Text = .GetEx("korr", "")
            txtNumber.Text = .GetEx("account", "")
        End With
    End Sub
    ''' <summary>
    ''' Errors are collected rather than returned on the first one, so every invalid field gets its
    ''' marker at once. Nothing is written to c_client until validation passes and the user accepts
    ''' a missing bank account.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim isError As Boolean = False

        errProv.Clear()
        If txtLastName.Text.Trim = "" Then
            errProv.SetError(txtLastName, "Укажите фамилию клиента")
            isError = True
        End If
        If txtFirstName.Text.Trim = "" Then
            errProv.SetError(txtFirstName, "Укажите имя клиента")
            isError = True
        End If
        If txtSecondName.Text.Trim = "" Then
            errProv.SetError(txtSecondName, "Укажите отчество клиента")
            isError = True
        End If
        If txtSvid.Text.Trim = "" Then
            errProv.SetError(txtSvid, "Укажите номер свидетельства (ЕГРИП)")
            isError = True
        End If
        If txtAddress.Text.Trim = "" Then
            errProv.SetError(txtAddress, "Укажите адрес регистрации (по паспорту)")
            isError = True
        End If

        ' INN is optional. A filled one must pass ValidateINN, and for a new client it must not
        ' already exist.
        If txtINN.Text <> "" Then
            If Not soldaro.pos.Services.ValidateINN(txtINN.Text) Then
                errProv.SetError(txtINN, "Не верный ИНН")
                isError = True
            Else
                If c_client.IsNew Then
                    ' Single quotes are doubled because the value is pasted into the SQL text. An
                    ' empty KPP and the client's ID go with it, and any non-zero result counts as
                    ' a duplicate.
                    Dim isDublicated As Integer = CInt(Program.Session.ExecuteScalar(String.Concat("exec dbo.shop_checkINNKPP '", txtINN.Text.Replace("'", "''"), "', '', ", CStr(c_client.ID)), False, Nothing))
                    If isDublicated <> 0 Then
                        isError = True
                        errProv.SetError(txtINN, "Контрагент с указанным ИНН уже зарегистрирован.")
                    End If
                End If
            End If
        End If

        If isError Then Return False

        If txtNumber.Text = "" Then
            If Not lordetra.ui.UI.QuestionImportant("Вы не указали банковские реквизиты клиента, которые являются обязательным реквизитом для некоторых видов документов. Продолжить сохранение без реквизитов?", Nothing) Then
                ' Declining the prompt switches to the second tab, where the bank fields are
                ' presumably placed, and nothing is saved.
                TabControl1.SelectedTab = TabPage2
                Return False
            End If
        End If

        With c_client
            .SetEx("lastname", txtLastName.Text)
            .SetEx("secondname", txtSecondName.Text)
            .SetEx("firstname", txtFirstName.Text)

            ' A space is added only after non-empty text. All three name parts are required above,
            ' so "Ivanov", "Ivan", "Ivanovich" gives "Ivanov Ivan Ivanovich".
            Dim fio As String = txtLastName.Text
            fio = String.Concat(fio, If(fio = "", "", " "), txtFirstName.Text)
            fio = String.Concat(fio, If(fio = "", "", " "), txtSecondName.Text)
            .SetEx("ipstatus", CStr(cmbStatus.SelectedItem))

            ' Index 1 selects the longer prefix for the head of a peasant (farm) household. Any
            ' other index uses the plain entrepreneur prefix.
            If cmbStatus.SelectedIndex = 1 Then
                .Name = String.Concat("ИП ГКФХ ", fio)
                .FullName = String.Concat("Индивидуальный предприниматель глава крестьянского (фермерского) хозяйства ", fio)
            Else
                .Name = String.Concat("ИП ", fio)
                .FullName = String.Concat("Индивидуальный предприниматель ", fio)
            End If

            .INN = txtINN.Text
            ' KPP and OKPO are cleared for an individual entrepreneur.
            .KPP = ""
            .OKPO = ""

            .Address = txtAddress.Text
            ' The certificate number is stored both as OGRN and as the extended "regsvid" value.
            .OGRN = txtSvid.Text
            .RegDate = calOGRN.Value
            .SetEx("paspserial", txtPaspSerial.Text)
            .SetEx("paspnumber", txtPaspNumber.Text)
            .SetEx("paspdate", calPaspOut.Value.ToShortDateString)
            .SetEx("paspgetter", txtPaspGetter.Text)
            .SetEx("regsvid", txtSvid.Text)
            .SetEx("bik", txtBIK.Text)
            .SetEx("bank", txtBankName.Text)
            .SetEx("korr", txtCorr.Text)
            .SetEx("account", txtNumber.Text)
        End With
        Return True
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SetData() Then
            ' If Save fails, the form stays open, but c_client already holds the edited values.
            If c_client.Save Then
                DialogResult = DialogResult.OK
                Close()
            Else
                lordetra.ui.UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        End If
    End Sub


    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        ' A space ends the last name and moves focus to the first name, so typing "Ivanov Ivan
        ' Ivanovich" fills all three fields.
        If e.KeyChar = " " Then
            e.Handled = True
            txtFirstName.Focus()
        End If
    End Sub
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
            txtSecondName.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs when focus leaves a name field. It trims the text and upper-cases the first character
    ''' if it is lowercase: "ivanov" becomes "Ivanov". Text starting with a digit is left as is, and
    ''' empty text stays empty.
    ''' </summary>
    Private Sub CheckCorrect(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave, txtFirstName.Leave, txtSecondName.Leave
        Dim box As TextBox = CType(sender, TextBox)
        box.Text = box.Text.Trim
        Dim m As String = Mid(box.Text, 1, 1)
        If m = m.ToLower Then
            box.Text = String.Concat(m.ToUpper, Mid(box.Text, 2))
        End If
    End Sub

    Private Sub txtBIK_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBIK.ButtonClick
        Dim client As New System.Net.WebClient
        client.Encoding = System.Text.Encoding.UTF8

        Dim data As String = ""
        Try
            ' A failed download returns silently and leaves the bank fields unchanged.
            data = client.DownloadString(WebHosts.Map("http://www.bik-info.ru/api.html?type=xml&bik=" & txtBIK.Text))
        Catch ex As Exception
            Return
        End Try

        Dim xml As New System.Xml.XmlDocument
        xml.LoadXml(data)

        ' The reply's root element is either "error" or "bik". A "bik" root carries the bank name
        ' and correspondent account as attributes.
        If Not xml.Item("error") Is Nothing Then
            lordetra.ui.UI.Warning("Информация по данному БИК не найдена", Nothing)
        Else
            With xml.Item("bik")
                txtBankName.Text = .GetAttribute("name")
                txtCorr.Text = .GetAttribute("ks")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Phone editing happens in a separate form; the link text is refreshed only when that form
    ''' reports a change.
    ''' </summary>
    Private Sub lnkCheckNumber_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckNumber.LinkClicked
        Dim f As New frmClientCheckNumber
        If f.SetNumber(c_client) Then
            lnkCheckNumber.Text = If(c_client.Phone = "", "Указать номер", c_client.Phone)
        End If
    End Sub

    Private Sub txtINN_ButtonClick(sender As System.Object, e As System.EventArgs) Handles txtINN.ButtonClick
        If Not soldaro.pos.Services.ValidateINN(txtINN.Text) Then
            lordetra.ui.UI.Error("Не верный ИНН", Nothing)
            Exit Sub
        End If

        Dim sINN As String = txtINN.Text
        Dim client As New System.Net.WebClient
        client.Encoding = System.Text.Encoding.UTF8

        ' A lookup is made only after the INN passes the local check.
        Dim sResponse As String = client.DownloadString(WebHosts.Map(String.Format("https://orginfo.example/orginfo/{0}/", sINN)))
        Dim xml As New System.Xml.XmlDocument
        xml.LoadXml(sResponse)

        ' The "founed" element must read "1" for the organisation to count as found.
        If xml("data")("founed").InnerText <> "1" Then
            lordetra.ui.UI.Warning("Не удалось найти информацию о ИП в публичных источниках", Nothing)
            Exit Sub
        End If

        Dim xr As XmlElement = xml("data")

        If Not xr("name").InnerText.StartsWith("ИП") Then
            lordetra.ui.UI.Error("ИНН не принадлежит действующим ИП", Nothing)
            Exit Sub
        End If

        ' Names are split on spaces. Only exactly four parts, the "ИП" prefix plus three names,
        ' fill the name fields; any other count leaves them as they were. OGRN, its date and the
        ' address are filled in either case.
        Dim s() As String = xr("name").InnerText.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
        If s.Length = 4 Then
            txtLastName.Text = s(1)
            txtFirstName.Text = s(2)
            txtSecondName.Text = s(3)
        End If
        txtSvid.Text = xr("ogrn").InnerText
        calOGRN.Value = CDate(xr("ogrndate").InnerText)
        txtAddress.Text = xr("address").InnerText

    End Sub

    ''' <summary>
    ''' Lets through only digits and control keys such as Backspace; every other key is swallowed.
    ''' </summary>
    Private Sub txtINN_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtINN.KeyPress
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then Return
        e.Handled = True
        e.KeyChar = ""
    End Sub
End Class
