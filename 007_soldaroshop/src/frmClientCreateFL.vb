' Runs a wizard that registers a new retail client or completes an existing one, keyed by a mobile
' phone number. CreateClient keeps the passed client as both the working record and the fallback,
' then shows the dialog. The phone page normalizes the number and looks it up through a stored
' procedure: an existing client's data is loaded into the questionnaire page, while a new client
' gets an empty one. The questionnaire is judged by the error/ok icons that the field handlers
' set, then written into c_fl and saved. The phone counts as confirmed when it appears in a
' downloaded call list or when the PhoneCheck control confirms it, after which SetResult saves and
' closes with OK.
Imports System.Xml
Imports System.Net
Imports soldaro.services
Imports soldaro.pos
Imports System.Windows.Forms
Imports lordetra.kladrapi

Public Class frmClientCreateFL

    ''' <summary>
    ''' Record the wizard edits and Result returns; replaced by a freshly loaded client when the
    ''' phone belongs to an existing client, otherwise reset to c_new.
    ''' </summary>
    Dim c_fl As Client
    ''' <summary>
    ''' Holds the client passed to CreateClient so the new-client branch can return to it after a
    ''' lookup replaced c_fl.
    ''' </summary>
    Dim c_new As Client
    ''' <summary>
    ''' Normalized 11-digit number starting with 79, or empty when the operator skipped the phone;
    ''' it is queried and stored without its first digit.
    ''' </summary>
    Dim c_phone As String = ""
    ''' <summary>
    ''' Stays null until an address is chosen or a version 2 address is loaded; HasError treats null
    ''' as an error.
    ''' </summary>
    Dim c_address As FiasAddress = Nothing
    ''' <summary>
    ''' The two images double as validation state, because picE compares by reference against
    ''' img_err, so icons must be set only through pic0 and pic1.
    ''' </summary>
    Private ReadOnly img_err As Image = My.Resources.bullet_error
    Private ReadOnly img_ok As Image = My.Resources.bullet_valid_cent

    ''' <summary>
    ''' Returns true only when the dialog closes with OK, which happens solely in SetResult after a
    ''' successful save; the caller reads the saved record from Result.
    ''' </summary>
    Public Function CreateClient(ByRef c As Client) As Boolean
        c_fl = c
        c_new = c
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Function CheckClient() As Boolean
        ' The first digit is dropped, so 79161234567 is looked up as 9161234567.
        Dim rdr As SessionReader = Program.Session.ExecuteReader(String.Format("exec dbo.card_checknumber '{0}', {1}", Mid(c_phone, 2), 0), False, Nothing)
        Dim res As Boolean = True
        Dim id, card As Integer
        id = 0
        card = 0

        ' With no row, res turns false and the form is left untouched, which sends the operator to
        ' the questionnaire.
        If rdr.Read Then
            id = rdr("client")
            card = rdr("card")
        Else
            res = False
        End If
        rdr.Close()

        If res Then
            ' A positive id is an existing client whose questionnaire is checked; otherwise the
            ' client is treated as new.
            If id > 0 Then
                c_fl = New Client(id, Nothing)
                '-Обновление данных
                wipAnketa.Text = "Уточнение анкеты"
                lblRegDesc.Text = "Клиент зарегистрирован ранее, но имееются ошибки или не заполненные сведения в анкете."
                txtLastName.Text = c_fl.GetEx("lastname", "")
                txtFirstName.Text = c_fl.GetEx("firstname", "")
                txtSecondName.Text = c_fl.GetEx("secondname", "")
                chkNoSecond.Checked = c_fl.GetEx("nosecond", "False") = "True"

                ' A name part shorter than three characters, or a short patronymic without the
                ' no-patronymic flag, marks the questionnaire incomplete.
                If txtLastName.TextLength <= 2 Or txtFirstName.TextLength <= 2 Or (txtSecondName.TextLength <= 2 And chkNoSecond.Checked = False) Then
                    res = False
                End If

                If c_fl.Birth <> Nothing Then
                    calBirth.Value = c_fl.Birth

                    ' Valid birth years run from 1920 to the current year minus 18, so someone
                    ' born 17 years ago fails, as does a 1919 birth.
                    If calBirth.Value.Year < 1920 Or calBirth.Value.Year > (Today.Year - 18) Then
                        ' 1900 lies outside the valid range, so calBirth_ValueChanged shows the
                        ' error icon until a real date is entered.
                        calBirth.Value = "01.01.1900"
                        res = False
                    End If
                Else
                    calBirth.Value = "01.01.1900"
                    res = False
                End If

                ' Sex 1 selects male and 2 female; any other value leaves both unchecked and the
                ' questionnaire incomplete.
                Select Case c_fl.Sex
                    Case 1
                        rbtM.Checked = True
                    Case 2
                        rbtZh.Checked = True
                    Case Else
                        res = False
                End Select

                ' Only a stored address element with version "2" becomes a FiasAddress; otherwise
                ' the old text is just displayed, c_address stays null, and HasError blocks the
                ' page until an address is picked.
                If c_fl.ex("data")("address") Is Nothing OrElse c_fl.ex("data")("address").GetAttribute("version") <> "2" Then
                    pic0(picAddress)

                    If c_fl.Address <> "" Then
                        lnkAdrress.Text = c_fl.Address
                    End If
                    res = False
                Else
                    c_address = FiasAddress.CreateFromNode(c_fl.ex("data")("address"))
                    lnkAdrress.Text = c_address.ToString
                    pic1(picAddress)
                End If
            Else
                '-Новый клиент?
                c_fl = c_new
                res = False
                wipAnketa.Text = "Регистрация нового клиента"
                txtLastName.Text = ""
                txtSecondName.Text = ""
                txtFirstName.Text = ""
                chkNoSecond.Checked = False
                rbtM.Checked = False
                rbtZh.Checked = False
                calBirth.Value = "01.01.1900"
                txtEmail.Text = ""
                txtComment.Text = ""
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Error state is read back from the icon itself, by reference.
    ''' </summary>
    Private Function picE(pic As PictureBox) As Boolean
        Return pic.Image Is img_err
    End Function

    ''' <summary>
    ''' Assigns the image only when it differs from the current one.
    ''' </summary>
    Private Sub pic1(pic As PictureBox)
        If pic.Image IsNot img_ok Then
            pic.Image = img_ok
        End If
    End Sub

    Private Sub pic0(pic As PictureBox)
        If pic.Image IsNot img_err Then
            pic.Image = img_err
        End If
    End Sub

    ''' <summary>
    ''' An 11-digit source is compared on its last ten characters, so 89161234567 matches
    ''' 79161234567; other lengths must match exactly.
    ''' </summary>
    Private Function IsSame(src As String, compare As String) As Boolean
        If src.Length = 11 Then
            Return Mid(src, 2) = Mid(compare, 2)
        Else
            Return src = compare
        End If
    End Function

    ''' <summary>
    ''' Returns true when any call element under data/data has c_phone as caller (cid_num) or
    ''' destination (dest); download and parse errors are not caught here.
    ''' </summary>
    Private Function FindInbound() As Boolean
        If c_phone = "" Then Return False
        Dim str As String = New WebClient().DownloadString(WebHosts.Map("http://api.pbx.example/calls"))
        Dim doc As New XmlDocument()
        doc.LoadXml(str)

        For Each msg As XmlElement In doc("data")("data").ChildNodes
            If IsSame(msg("cid_num").InnerText, c_phone) Or IsSame(msg("dest").InnerText, c_phone) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub WipPhone_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPhone.PageValidating
        ' c_skip is set while code changes pages itself, so the lookup is not repeated.
        If c_skip Then Return
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then

            c_phone = SMS.ClearNumber(txtPhone.Text)
            If c_phone.Length = 11 And c_phone.StartsWith("79") Then
                ' True here means an existing client whose questionnaire is complete.
                If CheckClient() Then
                    ' Keeping the page invalid stops the wizard advancing on its own; this handler
                    ' navigates or closes the form instead.
                    e.Valid = False
                    If c_fl.PhoneChecked <> Nothing Then
                        e.Valid = False
                        SetResult(True)
                    Else
                        c_skip = True
                        Try
                        ' A call on this number in the call list counts as confirmation, so
                        ' PhoneChecked is stamped without the PhoneCheck step.
                        If FindInbound() Then
                            With c_fl
                                .PhoneChecked = Now()
                                .Save()
                            End With
                            e.Valid = False
                            SetResult(True)
                        Else
                            ' Otherwise PhoneCheck1 starts confirming and wipCheck is shown;
                            ' PhoneCheck1_PhoneChecked finishes the flow.
                            PhoneCheck1.CheckPhone(c_phone)
                            wizPrimary.SelectedPage = wipCheck
                        End If
                        Finally
                            c_skip = False
                        End Try
                    End If
                Else
                    ' Incomplete or new client: jump to the questionnaire with this handler
                    ' suppressed.
                    c_skip = True
                    e.Valid = False
                    wizPrimary.SelectedPage = wipAnketa
                    c_skip = False
                End If
            Else
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Warning
                e.ErrorText = "Не верный формат номера телефона. Для контактного телефона допустимы только личные мобильные номера."
            End If
        End If
    End Sub

    ''' <summary>
    ''' May be a different object from the one passed to CreateClient when an existing client was
    ''' found.
    ''' </summary>
    Public ReadOnly Property Result As Client
        Get
            Return c_fl
        End Get
    End Property

    ''' <summary>
    ''' With true, the form closes with OK only if the save succeeds; otherwise the session's last
    ''' exception is shown and the form stays open.
    ''' </summary>
    Private Sub SetResult(res As Boolean)
        If res Then
            If c_fl.Save() Then
                Me.DialogResult = DialogResult.OK
                Close()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        Else
            Me.DialogResult = DialogResult.Cancel
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Any field with an error icon, or no address object, blocks the questionnaire page.
    ''' </summary>
    Private Function HasError() As Boolean
        If picE(picLast) Then Return True
        If picE(picFirst) Then Return True
        If picE(picSecond) Then Return True
        If picE(picSex) Then Return True
        If picE(picAddress) OrElse c_address Is Nothing Then Return True
        If picE(picBirth) Then Return True
        Return False
    End Function

    Private Sub TxtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged
        ' Three or more characters are required, the same threshold CheckClient applies.
        If txtFirstName.TextLength > 2 Then
            pic1(picFirst)
        Else
            pic0(picFirst)
        End If
    End Sub

    Private Sub TxtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged
        If txtLastName.TextLength > 2 Then
            pic1(picLast)
        Else
            pic0(picLast)
        End If
    End Sub

    ''' <summary>
    ''' The patronymic is valid when the no-patronymic flag is set or the text has three or more
    ''' characters.
    ''' </summary>
    Private Sub RefreshOtch()
        If chkNoSecond.Checked Then
            pic1(picSecond)
        Else
            If txtSecondName.TextLength > 2 Then
                pic1(picSecond)
            Else
                pic0(picSecond)
            End If
        End If
    End Sub

    Private Sub TxtSecondName_TextChanged(sender As Object, e As EventArgs) Handles txtSecondName.TextChanged
        RefreshOtch()
    End Sub

    Private Sub ChkNoSecond_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoSecond.CheckedChanged
        ' Clearing the text below raises TextChanged, which calls RefreshOtch again with the flag
        ' set, so the icon stays ok.
        RefreshOtch()
        If chkNoSecond.Checked Then
            txtSecondName.Text = ""
            txtSecondName.Enabled = False
        Else
            txtSecondName.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by both radio buttons.
    ''' </summary>
    Private Sub rbtM_CheckedChanged(sender As Object, e As EventArgs) Handles rbtM.CheckedChanged, rbtZh.CheckedChanged
        If rbtM.Checked Or rbtZh.Checked Then
            pic1(picSex)
        Else
            pic0(picSex)
        End If
    End Sub

    Private Sub calBirth_ValueChanged(sender As Object, e As EventArgs) Handles calBirth.ValueChanged
        ' Same birth-year range as CheckClient.
        If calBirth.Value.Year < 1920 Or calBirth.Value.Year > (Today.Year - 18) Then
            pic0(picBirth)
        Else
            pic1(picBirth)
        End If
    End Sub

    Private Sub LnkAdrress_Click(sender As Object, e As EventArgs) Handles lnkAdrress.Click
        Dim adr As FiasAddress = Nothing

        ' The first click opens the picker for a new address; later clicks edit the existing
        ' object in place. A null result from the picker leaves everything unchanged.
        If c_address Is Nothing Then
            Dim fl As New GetAddressFias
            adr = fl.GetAddress
        Else
            adr = c_address
            adr.Edit()
        End If

        If adr IsNot Nothing Then
            c_address = adr
            lnkAdrress.Text = c_address.ToString
            pic1(picAddress)
            ' Any exception from the card-assignment address check is discarded, so the address
            ' stays accepted.
            Try
                frmCardAssign.CheckAddress(c_address)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub WipAnketa_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipAnketa.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If HasError() Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Warning
                e.ErrorText = "Необходимо полностью заполнить анкету клиента"
            Else

                With c_fl
                    ' Full name is "Last First Second", or "Last First" when the no-patronymic
                    ' flag is set.
                    .FullName = (txtLastName.Text.Trim() + " " + txtFirstName.Text.Trim() + If(chkNoSecond.Checked, "", " " + txtSecondName.Text.Trim()))
                    .Name = .FullName
                    .SetEx("firstname", txtFirstName.Text.Trim())
                    .SetEx("lastname", txtLastName.Text.Trim())
                    .SetEx("secondname", txtSecondName.Text)
                    .SetEx("nosecond", chkNoSecond.Checked)
                    .Birth = calBirth.Value
                    If rbtM.Checked Then
                        .Sex = 1
                    Else
                        .Sex = 2
                    End If
                    .Address = c_address.ToString
                    ' An empty address entry is created when none exists, then c_address writes
                    ' itself into the data element.
                    If .ex("data")("address") Is Nothing Then
                        .SetEx("address", "")
                    End If
                    c_address.ToElement(.ex("data"))
                    .SetEx("email", txtEmail.Text.Trim())

                    ' Stored without the first digit, like the lookup; empty when the phone was
                    ' skipped.
                    .Phone = Mid(c_phone, 2)
                    .Comment = txtComment.Text.Trim

                    If .Save() Then
                        ' An unconfirmed, non-empty phone starts PhoneCheck and the page stays
                        ' valid; a confirmed or skipped phone closes the form at once.
                        If .PhoneChecked = Nothing And c_phone <> "" Then
                            PhoneCheck1.CheckPhone(c_phone)
                        Else
                            e.Valid = False
                            SetResult(True)
                        End If
                    Else
                        e.Valid = False
                        lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raised once PhoneCheck confirms the number: stamps the time, saves, and closes with OK.
    ''' </summary>
    Private Sub PhoneCheck1_PhoneChecked(sender As PhoneCheck) Handles PhoneCheck1.PhoneChecked
        With c_fl
            .PhoneChecked = Now()
            If .Save Then
                SetResult(True)
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Suppresses WipPhone_PageValidating while code switches pages itself.
    ''' </summary>
    Dim c_skip As Boolean = False

    Private Sub LnkNoPhone_Click(sender As Object, e As EventArgs) Handles lnkNoPhone.Click
        ' With an empty phone, the questionnaire saves without one and closes without any phone
        ' check.
        c_phone = ""
        c_skip = True
        wizPrimary.SelectedPage = wipAnketa
        c_skip = False
    End Sub
End Class
