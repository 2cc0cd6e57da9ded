' Edits one Client in a modal dialog. EditClient stores the client, LoadInfo copies its fields
' into the controls and applies the read-only locks, and the dialog is shown. On OK, SetData
' validates the input and writes it back into the same Client, and Save runs only when the client
' reports changes. The c_loading flag keeps the KPP change handler quiet during loading. CheckKPP
' switches between head-company and branch modes, and two lookups fetch XML from web services to
' fill the bank and organization fields.
Imports System.Xml
Imports lordetra.ui
Imports soldaro.pos
Imports soldaro.services

Imports soldaro.device.client

Public Class frmClientUL


    Private c_exeditor As Control
    Private c_client As Client
    ''' <summary>
    ''' Starts True so that txtKPP_TextChanged ignores the text LoadInfo assigns; LoadInfo runs
    ''' CheckKPP itself and then clears the flag.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_activetype As ClientType
    Private c_editor As Control


    ''' <summary>
    ''' The entry point for the form. The client must be set before LoadInfo reads it. Returns True
    ''' only when the dialog closes with OK, which btnOK_Click sets only after validation passes
    ''' and, if anything changed, Save succeeds. The passed Client is modified in place, even when
    ''' Save then fails.
    ''' </summary>
    Public Function EditClient(ByVal cl As Client) As Boolean
        c_client = cl
        TextServices.AddTextServices(Me.txtName)
        TextServices.AddTextServices(Me.txtFullName)
        LoadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function


    Public ReadOnly Property ClientData() As Client
        Get
            Return c_client
        End Get
    End Property

    ''' <summary>
    ''' The bank fields come from extended values through GetEx, with an empty default when a key is
    ''' absent.
    ''' </summary>
    Private Sub LoadInfo()
        With c_client
            Me.txtINN.Text = .INN

            Me.txtKPP.Text = .KPP
            Me.txtName.Text = .Name
            Me.txtFullName.Text = .FullName
            Me.txtComment.Text = .Comment
            Me.chkActive.Checked = .Active
            Me.txtAddress.Text = .Address
            Me.txtOKPO.Text = .OKPO
            Me.txtOGRN.Text = .OGRN
            Me.calRegDate.Value = .RegDate
            Me.txtLS.Text = .GetEx("orgls", "")
            Me.txtBIK.Text = .GetEx("bik", "")
            Me.txtBankName.Text = .GetEx("bank", "")
            Me.txtCorr.Text = .GetEx("korr", "")
            Me.txtNumber.Text = .GetEx("account", "")
            Me.chkExcludeCheck.Checked = .CheckExclude

            If .IsNew Then
                ctrlClientStatus.Hide()
            Else
                ctrlClientStatus.SetClient(c_client)
            End If
        End With
        ' Applies only to existing clients when the user lacks the client_edit right. INN and KPP
        ' are always locked here, while the other text fields lock only if they already hold text,
        ' so empty ones can still be filled.
        If pos.Rights.GetRight("client_edit") <> "True" And Not c_client.IsNew Then
            txtINN.ReadOnly = True
            txtKPP.ReadOnly = True
            If txtOGRN.Text <> "" Then txtOGRN.ReadOnly = True


            If txtOKPO.Text <> "" Then txtOKPO.ReadOnly = True
            If txtFullName.Text <> "" Then txtFullName.ReadOnly = True
            If txtName.Text <> "" Then txtName.ReadOnly = True
            If txtAddress.Text <> "" Then txtAddress.ReadOnly = True
            calRegDate.Enabled = False
            lnkFill.Visible = False
        End If


        ' Called explicitly because TextChanged is suppressed while loading. It runs after the
        ' locks so that it sees txtKPP.ReadOnly.
        Me.CheckKPP()


        c_loading = False
    End Sub


    ''' <summary>
    ''' Collects every field error in errProv before returning, so INN and KPP problems appear
    ''' together. The bank-details prompt comes only after those pass, and the Client is written
    ''' only when all checks pass.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim f_bad As Boolean = False
        Me.errProv.Clear()
        If Not pos.Services.ValidateINN(Me.txtINN.Text) Then
            f_bad = True
            errProv.SetError(Me.txtINN, "Указан не верный ИНН")
        Else
            ' The stored procedure gets the INN, KPP and client ID with single quotes doubled for
            ' the SQL literals. 0 means accepted, while 1 and 2 have messages; any other nonzero
            ' code blocks saving with no message shown.
            Dim f_code As Integer = CInt(Program.Session.ExecuteScalar("exec dbo.shop_checkINNKPP '" + Me.txtINN.Text.Replace("'", "''") + "', '" + Me.txtKPP.Text.Replace("'", "''") + "', " + CStr(Me.c_client.ID), False, Nothing))
            If f_code <> 0 Then
                f_bad = True
                Select Case f_code
                    Case 1
                        Me.errProv.SetError(Me.txtINN, "Клиент с указанной комбинацией ИНН и КПП уже зарегистрирован.")
                    Case 2
                        Me.errProv.SetError(Me.txtINN, "Нельзя по одному контрагенту регистрировать несколько головных предприятий")
                End Select
            End If
        End If


        ' The KPP must be non-empty and numeric, with dots replaced by commas before IsNumeric.
        ' The KeyPress filter does not cover pasted text.
        If Me.txtKPP.Text.Trim = "" OrElse Not IsNumeric(Me.txtKPP.Text.Replace(".", ",")) Then
            errProv.SetError(Me.txtKPP, "Не указан КПП")
            f_bad = True
        End If


        If f_bad Then Return False

        ' An empty account asks for confirmation. Declining switches to the bank tab and aborts
        ' the save.
        If Me.txtNumber.Text = "" Then
            If Not UI.QuestionImportant("Вы не указали банковские реквизиты клиента, которые являются обязательным реквизитом для некоторых видов документов. Продолжить сохранение без реквизитов?", Nothing) Then
                Me.tabPrimary.SelectedTabPage = Me.tapBank
                Return False
            End If
        End If
        ' A non-empty account must be exactly 20 characters; for example, 19 characters is
        ' flagged.
        If Me.txtNumber.TextLength > 0 And Me.txtNumber.TextLength <> 20 Then
            f_bad = True
            errProv.SetError(Me.txtNumber, "Не верно указан номер счета")
        End If


        If f_bad Then Return False
        With c_client

            .SetEx("orgls", txtLS.Text)
            .INN = Me.txtINN.Text
            .KPP = Me.txtKPP.Text
            .OKPO = Me.txtOKPO.Text
            .Name = Me.txtName.Text
            .FullName = Me.txtFullName.Text
            .Address = Me.txtAddress.Text
            .Comment = Me.txtComment.Text
            .Active = Me.chkActive.Checked
            .OGRN = Me.txtOGRN.Text
            .RegDate = Me.calRegDate.Value
            .CheckExclude = Me.chkExcludeCheck.Checked
            'bank details
            .SetEx("bik", Me.txtBIK.Text)
            .SetEx("bank", Me.txtBankName.Text)
            .SetEx("korr", Me.txtCorr.Text)
            .SetEx("account", Me.txtNumber.Text)
        End With
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not SetData() Then Exit Sub

        ' An unchanged client closes with OK without calling Save.
        If c_client.Changed Then
            If c_client.Save Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error("Не удалось сохранить внесенные изменения.", Nothing)
            End If

        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Appends the BIK to the URL and maps it through WebHosts.Map. Download failures and
    ''' unparsable replies each show an error, and a root "error" element shows a warning. Otherwise
    ''' the "name" and "ks" attributes are read from the root "bik" element.
    ''' </summary>
    Private Sub txtBIK_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBIK.ButtonClick
        Dim f_web As New Net.WebClient()
        f_web.Encoding = System.Text.Encoding.UTF8

        Dim f_data As String = ""
        Try
            f_data = f_web.DownloadString(WebHosts.Map("https://www.bik-info.ru/api.html?type=xml&bik=" + Me.txtBIK.Text))
        Catch ex As System.Exception
            lordetra.ui.UI.Error("Сервис не доступен", Nothing)
            Exit Sub
        End Try

        Dim doc As New XmlDocument()

        Try
            doc.LoadXml(f_data)
        Catch
            lordetra.ui.UI.Error("Сервер вернул не корректный ответ, возможно указан не верный БИК", Nothing)
            Exit Sub

        End Try

        If Not doc("error") Is Nothing Then
            lordetra.ui.UI.Warning("Информация по данному БИК не найдена", Nothing)
            Exit Sub
        Else
            Dim f_item As XmlElement = doc("bik")
            ' The bank name is overwritten only when the reply has one, but the corr field is
            ' always replaced, even with an empty value.
            If f_item.GetAttribute("name") <> "" Then Me.txtBankName.Text = f_item.GetAttribute("name")
            Me.txtCorr.Text = f_item.GetAttribute("ks")

        End If

    End Sub


    Private Sub CheckKPP()
        ' Characters 5-6 of the KPP decide the mode. "01" or "50" marks a head company, so the
        ' short name stays editable unless LoadInfo locked it for lack of the client_edit right
        ' (that lock also locks the KPP). Anything else is treated as a branch. For example,
        ' "770101001" gives "01", so it is a head company.
        If Mid(Me.txtKPP.Text, 5, 2) = "01" Or Mid(Me.txtKPP.Text, 5, 2) = "50" Then
            Me.Label13.Hide()
            Me.lblFindParent.Hide()
            If Not Me.txtKPP.ReadOnly Then Me.txtName.ReadOnly = False
        Else
            Me.txtName.ReadOnly = True
            If Me.txtName.Text <> Me.txtFullName.Text Then Me.txtName.Text = Me.txtFullName.Text
            Me.Label13.Show()
            Me.lblFindParent.Show()

            ' The LIKE patterns match any KPP with 01 or 50 at positions 5–6 for the same INN, and
            ' the first row's clID is taken. A result of 0 or less is treated as no head company
            ' found.
            Dim f_idLink As Integer = CInt(Program.Session.ExecuteScalar("select clID from Clients where [clINN] = '" + Me.txtINN.Text.Replace("'", "''") + "' and ([clKPP] like '____01___' or [clKPP] like '____50___')", False, Nothing))
            If f_idLink > 0 Then
                Dim f_link As New Client(f_idLink, Nothing)
                Me.lblFindParent.ForeColor = SystemColors.ControlText
                Me.lblFindParent.Text = f_link.FullName + ", ИНН: " + f_link.INN + ", КПП: " + f_link.KPP
                ' A head company whose code is 50 gets an extra suffix on the label.
                If Mid(f_link.KPP, 5, 2) = "50" Then
                    Me.lblFindParent.Text += " (крупнейший налогоплательщик)"
                End If
            Else
                Me.lblFindParent.ForeColor = Color.DarkRed
                Me.lblFindParent.Text = "Не найдено головное предприятие, вы не сможете заключить договор на филиал."
            End If
        End If
    End Sub

    Private Sub txtKPP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKPP.TextChanged
        If Me.c_loading Then Exit Sub

        ' Only a complete 9-character KPP re-runs CheckKPP; partial edits keep the previous mode.
        If txtKPP.Text.Length = 9 Then
            CheckKPP()

        End If

    End Sub
    Private Sub txtKPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKPP.KeyPress
        ' Only digits and control characters such as Backspace get through; any other key is
        ' swallowed.
        If Char.IsControl(e.KeyChar) = True Or Char.IsDigit(e.KeyChar) = True Then

        Else
            e.Handled = True
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub txtFullName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFullName.TextChanged
        ' While txtName is read-only, in branch mode or through the rights lock, it mirrors the
        ' full name.
        If txtName.ReadOnly Then txtName.Text = txtFullName.Text
    End Sub

    Private Sub txtINN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINN.KeyPress
        ' Only letters and whitespace are blocked; other symbols can still be typed and are caught
        ' later by ValidateINN.
        If Char.IsLetter(e.KeyChar) = True Or Char.IsWhiteSpace(e.KeyChar) = True Then
            e.Handled = True
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub HyperlinkLabelControl1_Click(sender As Object, e As EventArgs) Handles lnkFill.Click
        ' Works only with a valid INN. The reply must have data/founed equal to "1" before any
        ' field is filled.
        If pos.Services.ValidateINN(txtINN.Text) Then
            Dim iin As String = txtINN.Text
            Dim web As New Net.WebClient
            web.Encoding = System.Text.Encoding.UTF8
            Dim doc As String = web.DownloadString(WebHosts.Map($"https://service.example/orginfo/{iin}/"))

            Dim xmldoc As New XmlDocument
            xmldoc.LoadXml(doc)
            If xmldoc("data")("founed").InnerText = "1" Then
                With xmldoc("data")
                    Me.txtName.Text = .Item("name").InnerText
                    Me.txtFullName.Text = .Item("fullname").InnerText
                    Me.txtOGRN.Text = .Item("ogrn").InnerText
                    ' CDate parses the date text with the current culture.
                    Me.calRegDate.Value = CDate(.Item("ogrndate").InnerText)
                    Me.txtOKPO.Text = .Item("okpo").InnerText
                    ' Setting the KPP fires txtKPP_TextChanged, which runs CheckKPP when the value
                    ' has 9 characters, because c_loading is already False.
                    Me.txtKPP.Text = .Item("kpp").InnerText
                    Me.txtAddress.Text = .Item("address").InnerText
                End With

            Else
                UI.Warning("Не удалось найти информацию о предприятии в публичных источниках", Nothing)
            End If

        Else
            UI.Error("Не верный ИНН", Nothing)
        End If
    End Sub

    Private Sub txtINN_TextChanged(sender As Object, e As EventArgs) Handles txtINN.TextChanged
        ' Keeps the fill link usable only while the INN passes ValidateINN.
        lnkFill.Enabled = pos.Services.ValidateINN(txtINN.Text)
    End Sub
End Class
