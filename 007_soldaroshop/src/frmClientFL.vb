''' <summary>
''' Edits one client's personal record in a modal dialog. Edit loads the client into the controls
''' through LoadInfo and shows the form. The OK button runs SetData, which validates the input and
''' checks the Clients table for duplicates by name and phone; only when every check passes does it
''' copy the controls back into c_client, which is then saved and reloaded. The phone-removal and
''' price-level handlers call Save on c_client at once, while an address picked by clicking the
''' address box is stored only when OK saves. Edit must run first, because every other method reads
''' c_client.
''' </summary>
Public Class frmClientFL
    ''' <summary>
    ''' The client being edited. Edit sets it, and every other method reads it or changes it in
    ''' place.
    ''' </summary>
    Private c_client As Client
    Private c_address As lordetra.kladrapi.AddressData

    ''' <summary>
    ''' Refuses a client whose ID is 100000 without showing the form. Returns True only when the
    ''' dialog closes with OK, which only btnOK_Click sets, and only after the save statements
    ''' succeed.
    ''' </summary>
    Public Function Edit(ByVal c As Client) As Boolean
        If c.ID = 100000 Then Return False
        services.TextServices.AddCapitalizeService(txtFirstName)
        services.TextServices.AddCapitalizeService(txtLastName)
        services.TextServices.AddCapitalizeService(txtSecondName)

        c_client = c
        ' Must follow the assignment of c_client, since LoadInfo reads its fields.
        LoadInfo()
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>
    ''' Fills the controls from the client's fields and extended values. Missing extended values
    ''' become empty strings, and a missing passport date falls back to the fixed default text.
    ''' </summary>
    Private Sub LoadInfo()
        Dim _c As Client = c_client
        txtLastName.Text = _c.GetEx("lastname", "")
        txtSecondName.Text = _c.GetEx("secondname", "")
        txtFirstName.Text = _c.GetEx("firstname", "")
        txtPaspSerial.Text = _c.GetEx("paspserial", "")
        txtPaspNumber.Text = _c.GetEx("paspnumber", "")
        calPaspOut.Text = _c.GetEx("paspdate", "01.01.2000")
        txtPaspGetter.Text = _c.GetEx("paspgetter", "")
        txtEmail.Text = _c.Email
        txtINN.Text = _c.INN

        ' When Birth is unset, the picker keeps its designer value, and SetData still applies its
        ' 14-year check to that value.
        If _c.Birth <> Nothing Then calBirth.Value = c_client.Birth


        Dim oa = _c.GetAddress
        If oa IsNot Nothing Then
            txtAddress.Text = oa.ToString()
        Else
            txtAddress.Text = ""
        End If

        ' A null address and an address whose ToString is empty both end up showing the same
        ' placeholder text.
        If txtAddress.Text = "" Then txtAddress.Text = "Не указан"

        ' Any Sex value other than 1 or 2 leaves both radio buttons unchecked, so SetData reports
        ' a missing sex until the user picks one.
        Select Case _c.Sex
            Case 1
                rbtM.Checked = True
            Case 2
                rbtZh.Checked = True
        End Select

        txtTel.Text = _c.Phone
        ' RefreshPhone reads c_client.Phone, not the text box, so link states follow the stored
        ' phone.
        RefreshPhone()

        ' Binds the history control to the client; the entries themselves load only when the
        ' history tab is selected.
        CtrlHistory1.setObject(_c.GlobalID)

        'Web
        numWebCredit.Value() = _c.WebCredit
        ' Built from the stored price id only to show its title on the link.
        Dim wp As New WebPrices(_c.WebPrice)
        lnkPriceLevel.Text = wp.Title

        _c = Nothing
    End Sub

    ''' <summary>
    ''' True for an empty string. Otherwise every character must be a letter and exactly one must be
    ''' uppercase. "Ivanov" passes; "ivanov" (0 capitals), "IVANOV" (6 capitals) and "Anna-Maria"
    ''' (hyphen) fail. A stray space also fails, which is why the Leave handler trims.
    ''' </summary>
    Private Function CheckCapitals(src As String) As Boolean
        If src = "" Then Return True
        Dim count As Integer = 0
        For Each ch As Char In src.ToCharArray
            If Not Char.IsLetter(ch) Then Return False
            If Char.IsUpper(ch) Then count += 1
        Next
        Return count = 1
    End Function

    ''' <summary>
    ''' Adds a history statement with code 300 to sqls only when the value differs. The message says
    ''' "set" when old is empty, "changed" when both are non-empty, and "cleared" otherwise.
    ''' </summary>
    Private Sub IsChanged(sqls As Specialized.StringCollection, param As String, old As String, newvalue As String)
        If old = newvalue Then Exit Sub
        Dim s As String = ""
        If old = "" Then : s = "Установлено " & param & " как [" & newvalue & "]"
        ElseIf newvalue <> "" Then : s = "Изменено " & param & " с [" & old & "] на [" & newvalue & "]"
        Else : s = "Очищено значение " & param & " [" & newvalue & "]" : End If
        sqls.Add(pos.HistoryActions.HistoryEventSQL(c_client.GlobalID, 300, pos.HistoryActions.HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, s))
    End Sub

    ''' <summary>
    ''' Runs every check without stopping, so the error provider marks all bad fields at once. It
    ''' returns False before copying any text into the client, but Sex is already assigned during
    ''' validation.
    ''' </summary>
    Private Function SetData(sqls As Specialized.StringCollection) As Boolean
        Dim er As Boolean = False
        errProv.Clear()

        ' DateDiff by year counts calendar-year boundaries, not full years. A birth in December of
        ' year Y checked in January of year Y+14 gives 14 and passes.
        If DateDiff(DateInterval.Year, calBirth.Value, Now) < 14 Then errProv.SetError(calBirth, "Укажите верную дату рождения") : er = True

        If txtLastName.Text.Trim = "" Then errProv.SetError(txtLastName, "Укажите фамилию клиента") : er = True
        If Not CheckCapitals(txtLastName.Text) Then errProv.SetError(txtLastName, "Укажите фамилию клиента в нормальном регистре, без лишних знаков") : er = True
        ' Matches only when the whole trimmed last name equals one of these abbreviations.
        If {"ООО", "ОАО", "АО", "ЗАО", "ПАО", "МУП"}.Contains(txtLastName.Text.Trim) Then errProv.SetError(txtLastName, "Запрещено регистрировать юридическое лицо как физическое лицо") : er = True
        If txtFirstName.Text.Trim = "" Then errProv.SetError(txtFirstName, "Укажите имя клиента") : er = True
        If Not CheckCapitals(txtFirstName.Text) Then errProv.SetError(txtFirstName, "Укажите имя клиента в нормальном регистре, без лишних знаков") : er = True
        If Not CheckCapitals(txtSecondName.Text) Then errProv.SetError(txtSecondName, "Укажите отчество клиента в правильном регистре, без лишних знаков") : er = True
        If txtSecondName.Text.Trim = "" Then
            ' An empty patronymic is accepted only when this right returns exactly "True".
            If pos.Rights.GetRight("client_noseconf", {"True"}, "Необходима регистрация клиента без отчества") <> "True" Then
                errProv.SetError(txtSecondName, "Укажите отчество клиента")
                er = True
            End If
        End If
        If rbtM.Checked Then
            c_client.Sex = 1
        ElseIf rbtZh.Checked Then
            c_client.Sex = 2
        Else
            errProv.SetError(rbtM, "Не указан пол") : er = True
        End If

        ' A one-letter first name or patronymic counts as an initial, and both fields get flagged.
        ' An empty patronymic has length 0, so it does not trigger this check.
        If ((txtFirstName.Text.Trim.Length = 1) Or (txtSecondName.Text.Trim.Length = 1)) Then
            errProv.SetError(txtFirstName, "Инициалы запрещены. Только полное имя.")
            errProv.SetError(txtSecondName, "Инициалы запрещены. Только полное отчество.")
            er = True
        End If

        Dim FullName As String = txtLastName.Text.Trim & " " & txtFirstName.Text.Trim & " " & txtSecondName.Text.Trim
        'CheckClientExistance
        Dim nm As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[Clients] where [clName] = '" & Replace(FullName, "'", "''") & "' and [clPhone] = '" & Replace(c_client.Phone, "'", "''") & "' and clType = " & c_client.Type & " and clID <> " & c_client.ID)
        If nm > 0 Then
            lordetra.ui.UI.Error(String.Format("Клиент с именем [{0}] и контактным номером телефона [{1}] уже зарегистрирован.", FullName, c_client.Phone))
            er = True
        End If
        ' The second check blocks the name when another client of the same type has it with an
        ' empty phone.
        nm = Program.Session.ExecuteScalar("select count(*) from [dbo].[Clients] where [clName] like '" & Replace(FullName, "'", "''") & "' and [clPhone] = '' and clType = " & c_client.Type & " and clID <> " & c_client.ID)
        If nm > 0 Then
            lordetra.ui.UI.Error("Клиент с именем [" & FullName & "] уже зарегистрирован, но без указания контактного телефона. Используйте существующую запись.")
            er = True
        End If
        ' Uses c_client.Phone, not txtTel, and blocks only new clients; an existing client may
        ' share a phone number.
        If c_client.Phone <> "" Then
            nm = Program.Session.ExecuteScalar("select count(*) from [dbo].[Clients] where  [clPhone] = '" & Replace(c_client.Phone, "'", "''") & "' and clID <> " & c_client.ID & " and clType = " & c_client.Type)
            If nm > 0 And c_client.IsNew Then
                lordetra.ui.UI.Error("Введенный номер телефона уже указан для другого клиента. Необходимо использовать действующего клиента, либо удалить у него контактный номер телефона.")
                er = True
            End If
        End If
        'End CheckClient

        If txtINN.Text <> "" Then
            If Not pos.Services.ValidateINN(txtINN.Text) Then errProv.SetError(txtINN, "Укажите корректный ИНН клиента") : er = True
        End If
        If er Then Return False
        With c_client
            .SetEx("lastname", txtLastName.Text.Trim)
            .SetEx("secondname", txtSecondName.Text.Trim)
            .SetEx("firstname", txtFirstName.Text.Trim)
            .SetEx("obrash", (txtFirstName.Text.Trim & " " & txtSecondName.Text.Trim).Trim)
            .Birth = calBirth.Value
            ' Name and FullName are built from the raw text boxes, joined by single spaces; obrash
            ' holds the first name and patronymic only.
            .Name = txtLastName.Text
            .Name &= If(.Name = "", "", " ") & txtFirstName.Text
            .Name &= If(.Name = "", "", " ") & txtSecondName.Text
            .FullName = .Name

            .INN = txtINN.Text
            .KPP = ""
            ' A read-only phone box means the phone is managed only through the change and remove
            ' links.
            If Not txtTel.ReadOnly Then .Phone = txtTel.Text

            .Email = txtEmail.Text

            .SetEx("paspserial", txtPaspSerial.Text)
            .SetEx("paspnumber", txtPaspNumber.Text)
            ' Stored as a short-date string in the current culture's format.
            .SetEx("paspdate", calPaspOut.Value.ToShortDateString)
            .SetEx("paspgetter", txtPaspGetter.Text)

            .WebCredit = numWebCredit.Value()
        End With
        Return True
    End Function

    ''' <summary>
    ''' SetData and the client's save statement share one collection, executed by ExecuteCollection.
    ''' If that fails, the error is shown and the dialog stays open, with c_client already modified.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim sqls As New Specialized.StringCollection
        If SetData(sqls) Then
            sqls.Add(c_client.SaveSQL)
            If Program.Session.ExecuteCollection(sqls) Then
                c_client.Reload()
                DialogResult = DialogResult.OK
                Me.Close()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException)
            End If
        End If
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        ' A space typed in the last name is swallowed and moves focus to the first name, and the
        ' next handler does the same for the patronymic.
        If e.KeyChar = " " Then e.Handled = True : txtFirstName.Focus()
    End Sub
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        If e.KeyChar = " " Then e.Handled = True : txtSecondName.Focus()
    End Sub

    ''' <summary>
    ''' On leaving a name box, trims it and uppercases its first character when that character is
    ''' lowercase. Empty text or a leading digit stays unchanged.
    ''' </summary>
    Private Sub CheckCorrect(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecondName.Leave, txtFirstName.Leave, txtLastName.Leave
        Dim tb As TextBox = sender
        tb.Text = tb.Text.Trim
        Dim s As String = Mid(tb.Text, 1, 1)
        If s = s.ToLower Then tb.Text = s.ToUpper & Mid(tb.Text, 2)
    End Sub

    Private Sub txtINN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINN.KeyPress
        ' Drops any typed key that is neither a digit nor a control key such as Backspace.
        If Not (Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar)) Then e.Handled = True : e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Opens the personal-data report as a non-modal MDI child. It passes the client ID and the
    ''' firm assigned to the current division's warehouse.
    ''' </summary>
    Private Sub lnkSoglPD_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim rep As New services.Reporting.frmReport

        Dim Params As New Collection
        Params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("id", c_client.ID))
        Dim whs As New Warehouse(DevisionServices.CurrentDevision.Warehouse)
        Params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("firm", whs.AssignedFirm))

        With rep
            .LoadReport(".\reports\repClientPersonalData.rpt", Program.Session, Params)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub txtAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress.Click
        Dim ga As New lordetra.kladrapi.GetAddressFias()
        Dim cladr = c_client.GetAddress

        Dim addr As lordetra.kladrapi.FiasAddress = Nothing
        ' An existing address of this type is edited in place, with free-form entry allowed by a
        ' right; otherwise a new address is requested.
        If TypeOf cladr Is lordetra.kladrapi.FiasAddress Then
            If cladr.Edit(pos.Rights.GetRight("shop_client_freeaddress") = "True") Then addr = cladr
        Else
            addr = ga.GetAddress
        End If
        If addr IsNot Nothing Then
            txtAddress.Text = addr.ToStr(True)

            ' The "address" element must exist under "data" before ToElement writes into it.
            If c_client.Ex("data")("address") Is Nothing Then c_client.Ex("data").AppendChild(c_client.Ex.CreateElement("address"))

            addr.ToElement(c_client.Ex("data"))
            c_client.Address = txtAddress.Text

            ' Exceptions from CheckAddress are swallowed, so the chosen address is kept whatever
            ' that check does.
            Try
                pos.frmCardAssign.CheckAddress(addr)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub RefreshPhone()
        If c_client.Phone = "" Then
            lnkRemovePhone.Enabled = False
            lnkChangePhone.Text = "Привязать номер телефона"
        Else
            lnkRemovePhone.Enabled = True
            lnkChangePhone.Text = "Сменить номер телефона"
        End If
    End Sub

    ''' <summary>
    ''' Writes a history entry and saves the client immediately, so pressing Cancel afterwards does
    ''' not restore the phone.
    ''' </summary>
    Private Sub HyperlinkLabelControl1_Click(sender As Object, e As EventArgs) Handles lnkRemovePhone.Click
        If lordetra.ui.UI.QuestionImportant("Данная операция приведет к удалению привязки номера. Продолжить?") Then
            pos.HistoryActions.HistoryEvent(c_client.GlobalID, 301, pos.HistoryActions.HistoryMarks.mWarning, DevisionServices.CurrentDevision.ID, "Удален телефонный номер клиента - " & c_client.Phone)
            With c_client
                .Phone = ""
                .PhoneChecked = Nothing
                If Not .Save Then lordetra.ui.UI.Error(Program.Session.LastException) Else txtTel.Text = "" : RefreshPhone()
            End With

        End If
    End Sub

    Private Sub lnkChangePhone_Click(sender As Object, e As EventArgs) Handles lnkChangePhone.Click
        ' The old number is captured before the dialog runs, so the history text can show both
        ' numbers.
        Dim oldphone = c_client.Phone
        Dim cp As New frmChangePhone
        If cp.ChangePhone(c_client) Then
            pos.HistoryActions.HistoryEvent(c_client.GlobalID, 301, pos.HistoryActions.HistoryMarks.mWarning, DevisionServices.CurrentDevision.ID, String.Format("Изменен номер телефона с {0} на {1}", oldphone, c_client.Phone))
            txtTel.Text = c_client.Phone
            RefreshPhone()
        End If
    End Sub

    Private Sub TabPr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabPr.SelectedIndexChanged
        ' History reloads every time its tab is selected, not once per dialog.
        If tabPr.SelectedTab Is tapHistory Then
            CtrlHistory1.LoadHistory()
        End If
    End Sub

    ''' <summary>
    ''' Saves the chosen price level at once, outside the OK flow; the link title changes only when
    ''' the save succeeds.
    ''' </summary>
    Private Sub lnkPriceLevel_Click(sender As Object, e As EventArgs) Handles lnkPriceLevel.Click
        Dim pr = (New frmPriceLevelSelect()).SelectPrice()
        With c_client
            .WebPrice = pr.ID
            If Not .Save Then lordetra.ui.UI.Error(Program.Session.LastException) Else lnkPriceLevel.Text = pr.Title
        End With
    End Sub
End Class
