' A user control that shows one contract's main fields and writes the user's edits back into that
' contract object. Assigning ContractData loads the values into the controls while c_loading is
' True, so the change events raised by that loading do not write back. After loading, each change
' handler copies its control's value into the contract. Rights and the ReadOnly flag decide which
' controls can be edited. CheckData checks the required fields before the caller saves.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class ctrlContractPrimary
    ''' <summary>
    ''' The contract being edited; every change handler writes into it, so ContractData must be
    ''' assigned before the user can interact.
    ''' </summary>
    Private c_contract As Contract
    ''' <summary>
    ''' Starts True so that change events raised before any contract is assigned return early;
    ''' handlers that test it skip writing back while it is True.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Built from the contract's client ID; its Type decides in AdoptContract whether the owner and
    ''' authority fields are shown.
    ''' </summary>
    Private c_client As Client
    Private c_readonly As Boolean = False
    ''' <summary>
    ''' True when AdoptContract finds client type 1, 3 or 5; CheckData then skips every owner and
    ''' authority check.
    ''' </summary>
    Private c_isfiz As Boolean = False
    Public Property ContractData As Contract
        Get
            Return c_contract
        End Get
        Set(value As Contract)
            c_contract = value
            ' Raised before LoadInfo so that filling the controls does not echo values back into
            ' the contract; assigning Nothing leaves the controls showing whatever they held
            ' before.
            c_loading = True
            If c_contract IsNot Nothing Then
                c_client = New Client(c_contract.Client, Nothing)
                LoadInfo()
                ' Runs after LoadInfo, so for the controls it touches it overrides the Enabled
                ' states set by RefreshGetter and RefreshRekivistsState.
                RefreshReadOnly()
            End If
            c_loading = False
        End Set
    End Property
    Public Property [ReadOnly] As Boolean
        Get
            Return c_readonly
        End Get
        Set(value As Boolean)
            ' Reapplies only on an actual change; RefreshReadOnly may then reset c_readonly to
            ' False under the cont_editsigned right, so the getter can return False right after
            ' True was set.
            If c_readonly <> value Then
                c_readonly = value
                RefreshReadOnly()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clears earlier marks, then stops at the first failing field, marks it through errProv and
    ''' returns False. Example: a title of "AB" (length 2) fails, while "ABC" passes. It reads
    ''' c_contract.RS, so a contract must already be assigned.
    ''' </summary>
    Public Function CheckData() As Boolean
        errProv.Clear()
        If txtTitle.TextLength <= 2 Then
            errProv.SetError(txtTitle, "Не указано внутреннее наименование договора")
            Return False
        End If
        ' An RS of 0 means no requisites were chosen, the same value RefreshFirm shows as "не
        ' выбрано".
        If c_contract.RS = 0 Then
            errProv.SetError(lnkFirm, "Не указаны реквизиты, через которые делать проводки по данному договору")
            Return False
        End If
        If Not c_isfiz Then
            ' Owner name and position each need at least five characters, so a four-letter name
            ' such as "Ivan" is rejected.
            If txtOwner.Text.Length < 5 Then
                errProv.SetError(txtOwner, "Не указаны фамилия, имя и отчество руководителя или доверенного лица")
                Return False
            End If
            If txtDolgn.TextLength < 5 Then
                errProv.SetError(txtDolgn, "Не указано наименование должности руководителя или доверенного лица")
                Return False
            End If
            If cmbOsnova.SelectedIndex < 0 Then
                errProv.SetError(cmbOsnova, "Не указано основание полномочий руководителя или доверенного лица")
                Return False
            End If
            ' Indexes 0 and 4 are the bases that need no document number; every other index requires
            ' txtDov.
            If Not {0, 4}.Contains(cmbOsnova.SelectedIndex) Then
                If txtDov.TextLength = 0 Then
                    errProv.SetError(txtDov, "Необходимо указать номер документа устанавливающий полномочия")
                    Return False
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Applies c_readonly to the editable controls. The cont_editsigned right forces editing on by
    ''' overwriting c_readonly itself. The docs-mode combo ignores c_readonly and depends only on
    ''' the cont_chagedocmode right.
    ''' </summary>
    Private Sub RefreshReadOnly()
        If Rights.GetRight("cont_editsigned") = "True" Then
            c_readonly = False
        End If
        txtInNumber.ReadOnly = c_readonly
        lnkSetGetter.Enabled = Not c_readonly
        calBegin.Enabled = Not c_readonly
        calEnd.Enabled = Not c_readonly
        lnkFirm.Enabled = Not c_readonly
        txtOwner.Enabled = Not c_readonly
        txtDolgn.ReadOnly = c_readonly
        cmbOsnova.Enabled = Not c_readonly
        txtDov.ReadOnly = c_readonly
        calDov.Enabled = Not c_readonly

        If Rights.GetRight("cont_chagedocmode") = "True" Then
            cmbDocsMode.Enabled = True
        Else
            cmbDocsMode.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' One earlier set of owner details for the client; ToString returns Name, so the txtOwner
    ''' drop-down lists names.
    ''' </summary>
    Private Class OwnHistory
        Public Name As String
        Public Status As String
        Public [Base] As String
        Public Doc As String
        ''' <summary>
        ''' MinValue marks a history row with no document date; the selection handler then keeps the
        ''' calendar's current value.
        ''' </summary>
        Public DocDate As Date = Date.MinValue

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class
    ''' <summary>
    ''' Fills the txtOwner drop-down from a stored procedure keyed by the contract's client ID. Null
    ''' doc and docdate columns leave the defaults in place, and the reader is closed once all rows
    ''' are read.
    ''' </summary>
    Private Sub LoadHistory()
        txtOwner.Properties.Items.Clear()
        Dim r As SessionReader = Program.Session.ExecuteReader("exec shop_contractcontatcshistory " & c_contract.Client, False, Nothing)
        While r.Read
            Dim o As New OwnHistory
            With o
                .Name = CStr(r("contOwner"))
                .Status = CStr(r("contOwnerStatus"))
                .Base = CStr(r("contBase"))
                If Not IsDBNull(r("doc")) Then .Doc = CStr(r("doc"))
                If Not IsDBNull(r("docdate")) Then .DocDate = CDate(r("docdate"))
            End With
            txtOwner.Properties.Items.Add(o)
        End While
        r.Close()
    End Sub
    Private Sub AdoptContract()
        ' Client types 1, 3 and 5 are handled as persons: each owner and authority control is
        ' hidden together with its label.
        If {1, 3, 5}.Contains(c_client.Type) Then
            c_isfiz = True
            Label4.Visible = False
            txtOwner.Visible = False

            Label5.Visible = False
            txtDolgn.Visible = False

            Label6.Visible = False
            cmbOsnova.Visible = False

            Label9.Visible = False
            txtDov.Visible = False

            lblDovDate.Visible = False
            calDov.Visible = False
        Else
            c_isfiz = False
            Label4.Visible = True
            txtOwner.Visible = True

            Label5.Visible = True
            txtDolgn.Visible = True

            Label6.Visible = True
            cmbOsnova.Visible = True

            Label9.Visible = True
            txtDov.Visible = True

            lblDovDate.Visible = True
            calDov.Visible = True
        End If
        ' Only these two applications change the getter link's caption; for any other application
        ' it keeps its current text.
        If c_contract.GetDefinition().ContractApplication = ContractType.ContractApplications.caInvoices Then
            lnkSetGetter.Text = "Грузоотправитель:"
        ElseIf c_contract.GetDefinition().ContractApplication = ContractType.ContractApplications.caWorks Then
            lnkSetGetter.Text = "Заказчик:"
        End If
    End Sub
    Private Sub LoadInfo()
        LoadHistory()
        ' LoadHistory above already reads c_contract.Client; the ContractData setter only calls
        ' LoadInfo with a non-Nothing contract.
        If c_contract Is Nothing Then Exit Sub
        AdoptContract()
        With c_contract
            txtMail.Text = .GetEx("mail", "")
            txtNumber.Text = .ID
            txtTitle.Text = .Title
            txtInNumber.Text = .InNumber
            calBegin.Value = .Date
            ' An EndDate of MinValue means no end date, shown as an unchecked calEnd.
            If .EndDate = Date.MinValue Then
                calEnd.Checked = False
            Else
                calEnd.Checked = True
                calEnd.Value = .EndDate
            End If

            txtOwner.Text = .Owner
            txtDolgn.Text = .OwnerStatus
            cmbOsnova.SelectedItem = .Base
            txtDov.Text = .GetEx("statusdoc", "")
            ' The date is stored as a string (see calDov_ValueChanged); a missing value falls back
            ' to 01.01.1990.
            calDov.Value = .GetEx("statusdocdate", "01.01.1990")

            ' New contracts default to docs mode 1, and existing ones with no stored mode get 0.
            ' The default is written with SetEx because c_loading blocks
            ' cmbDocsMode_SelectedIndexChanged during loading.
            If .IsNew Then
                cmbDocsMode.SelectedIndex = 1
                c_contract.SetEx("docmode", 1)
            Else
                If .GetEx("docmode", "") = "" Then
                    cmbDocsMode.SelectedIndex = 0
                    c_contract.SetEx("docmode", 0)
                Else
                    cmbDocsMode.SelectedIndex = .GetEx("docmode", 0)
                End If
            End If

            lblCreated.Text = .CreateDate
            If .Outputed = Date.MinValue Then
                lblOutputed.Text = "не передан"
            Else
                lblOutputed.Text = .Outputed.ToShortDateString
            End If
            If .Signed = Date.MinValue Then
                lblSigned.Text = "не подписан"
            Else
                lblSigned.Text = .Signed.ToShortDateString
            End If
            ' These run last because they read the contract and the cmbOsnova selection made
            ' above.
            RefreshFirm()
            RefreshClient()
            RefreshGetter()
            RefreshRekivistsState()
        End With
    End Sub
    ''' <summary>
    ''' Shows the firm name plus the account's name, or its number when the name is empty. For
    ''' example, firm "Alfa" with an unnamed account "123" shows "Alfa, 123".
    ''' </summary>
    Private Sub RefreshFirm()
        If c_contract.RS = 0 Then
            lnkFirm.Text = "не выбрано"
        Else
            Dim rs As New OrganisationRS(c_contract.RS, Nothing)
            Dim fm As New Organisation(rs.Firm, Nothing)
            lnkFirm.Text = fm.Name & ", " & If(rs.Name = "", rs.Number, rs.Name)
        End If
    End Sub
    Private Sub RefreshClient()
        If c_contract.Client > 0 Then
            Dim cl As New Client(c_contract.Client, Nothing)
            lnlClient.Text = cl.Name
        Else
            lnlClient.Text = "Не указан"
        End If
    End Sub
    ''' <summary>
    ''' Types 1, 3 and 5 disable choosing a getter. A Getter of 0 means the client itself, shown as
    ''' "Тот же".
    ''' </summary>
    Private Sub RefreshGetter()
        If {1, 5, 3}.Contains(c_contract.Type) Then
            lnkSetGetter.Enabled = False
        End If
        If c_contract.Getter > 0 Then
            Dim cl As New Client(c_contract.Getter, Nothing)
            lnkGetter.Text = cl.Name & " ИНН: " & cl.INN & ", КПП: " & cl.KPP
        Else
            lnkGetter.Text = "Тот же"
        End If
    End Sub
    ''' <summary>
    ''' Person-type clients get the owner fields disabled. Otherwise they are enabled, and the
    ''' document number and date are disabled only when basis index 0 is selected.
    ''' </summary>
    Private Sub RefreshRekivistsState()
        Dim cl As New Client(c_contract.Client, Nothing)
        If {1, 5, 3}.Contains(cl.Type) Then
            cmbOsnova.Enabled = False
            txtOwner.Enabled = False
            txtDov.Enabled = False
            calDov.Enabled = False
        Else
            cmbOsnova.Enabled = True
            txtOwner.Enabled = True
            txtDov.Enabled = True
            calDov.Enabled = True
            Dim used As Boolean = True
            If cmbOsnova.SelectedIndex = 0 Then
                used = False
            End If
            txtDov.Enabled = used
            calDov.Enabled = used
        End If
    End Sub
    Private Sub cmbOsnova_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOsnova.SelectedIndexChanged
        ' Enabling runs even while loading, so LoadInfo's assignment to cmbOsnova sets the initial
        ' state; only the write-back is suppressed.
        If {0, 4}.Contains(cmbOsnova.SelectedIndex) Then
            txtDov.Enabled = False
            calDov.Enabled = False
        Else
            txtDov.Enabled = True
            calDov.Enabled = True
        End If
        If c_loading Then Exit Sub
        c_contract.Base = cmbOsnova.Text
    End Sub

    Public ReadOnly Property BeginCalendar As DateTimePicker
        Get
            Return calBegin
        End Get
    End Property
    Public ReadOnly Property EndCalendar As DateTimePicker
        Get
            Return calEnd
        End Get
    End Property
    Private Sub calEnd_VisibleChanged(sender As Object, e As EventArgs) Handles calEnd.VisibleChanged
        ' Keeps the end-date label's visibility in step with the end-date calendar.
        Label3.Visible = calEnd.Visible
    End Sub

    Private Sub calBegin_ValueChanged(sender As Object, e As EventArgs) Handles calBegin.ValueChanged
        If c_loading Then Exit Sub
        ' The begin date is written only while the calendar is enabled.
        If calBegin.Enabled Then
            c_contract.Date = calBegin.Value
        End If
    End Sub
    Private Sub calEnd_ValueChanged(sender As Object, e As EventArgs) Handles calEnd.ValueChanged
        If c_loading Then Exit Sub
        ' Unchecking the end date stores MinValue, the same value LoadInfo reads as no end date.
        If calEnd.Checked = True Then
            c_contract.EndDate = calEnd.Value
        Else
            c_contract.EndDate = Date.MinValue
        End If
    End Sub
    Private Sub txtDolgn_TextChanged(sender As Object, e As EventArgs) Handles txtDolgn.TextChanged
        If c_loading Then Exit Sub
        c_contract.OwnerStatus = txtDolgn.Text
    End Sub
    Private Sub txtDov_TextChanged(sender As Object, e As EventArgs) Handles txtDov.TextChanged
        If c_loading Then Exit Sub
        c_contract.SetEx("statusdoc", txtDov.Text)
    End Sub
    Private Sub lnkFirm_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        Dim frm As New frmFirms
        ' When the right is "False" and the contract covers invoices or works, the firm list is
        ' limited. A firm passes if the current manager holds a currently valid authority for it,
        ' or if the manager owns it and it is not closed. Because SQL binds AND before OR, the
        ' closed check applies only to the owner alternative.
        If Rights.GetRight("cont_withoutauth") = "False" Then

            Select Case c_contract.GetDefinition.ContractApplication

                Case ContractType.ContractApplications.caInvoices, ContractType.ContractApplications.caWorks
                    ' Single quotes in the manager's name are doubled so the name stays one SQL
                    ' string literal.
                    frm.SetCondition("([orgID] in (select [mauFirm] from [dbo].[ManagerAuthority] where [mauManager] = suser_sname() and getdate() between [mauDate] and [mauEndDate])) or ([orgOwner] = '" & ManagersService.CurrentManager.FullName.Replace("'", "''") & "') and (getdate() < [orgClosed] or [orgClosed] is null)")

            End Select
        End If
        Dim rs As OrganisationRS = frm.SelectRS
        If rs IsNot Nothing Then
            Dim o As New Organisation(rs.Firm, Nothing)
            ' A firm marked DiscardNew is refused, and the contract keeps its previous RS.
            If o.DiscardNew Then
                UI.Warning("Установлен запрет на формирование новых договоров по выбранному предприятию.", Nothing)
                Exit Sub
            End If
            c_contract.RS = rs.ID
            RefreshFirm()
        End If
    End Sub
    Private Sub txtTitle_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged
        ' Has no c_loading test, so LoadInfo's assignment writes the same title back into the
        ' contract.
        c_contract.Title = txtTitle.Text
    End Sub
    Private Sub lnkGetter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGetter.LinkClicked
        ' The editor opens only when a separate getter is set, and the text is refreshed only when
        ' Edit returns True.
        If c_contract.Getter > 0 Then
            Dim cl As New Client(c_contract.Getter, Nothing)
            If cl.Edit Then
                RefreshGetter()
            End If
        End If
    End Sub
    Private Sub calDov_ValueChanged(sender As Object, e As EventArgs) Handles calDov.ValueChanged
        If c_loading Then Exit Sub
        ' Stored as a short date string, matching the string that LoadInfo reads back into calDov.
        c_contract.SetEx("statusdocdate", calDov.Value.ToShortDateString)
    End Sub

    Private Sub txtInNumber_TextChanged(sender As Object, e As EventArgs) Handles txtInNumber.TextChanged
        c_contract.InNumber = txtInNumber.Text
    End Sub

    ''' <summary>
    ''' Picking a history entry copies its details into the other fields, whose own change handlers
    ''' then write them into the contract. Typed text that matches no entry clears those fields and
    ''' resets the date to 01.01.1900.
    ''' </summary>
    Private Sub txtOwner_Properties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtOwner.SelectedIndexChanged
        If TypeOf txtOwner.SelectedItem Is OwnHistory Then
            Dim oh As OwnHistory = txtOwner.SelectedItem
            With oh
                Me.txtDolgn.Text = .Status
                Me.cmbOsnova.SelectedItem = .Base
                Me.txtDov.Text = .Doc
                If .DocDate <> Date.MinValue Then
                    Me.calDov.Value = .DocDate
                End If
            End With
        Else
            Me.txtDolgn.Text = ""
            Me.cmbOsnova.SelectedIndex = -1
            Me.txtDov.Text = ""
            Me.calDov.Value = "01.01.1900"
        End If
    End Sub

    Private Sub txtOwner_TextChanged(sender As Object, e As EventArgs) Handles txtOwner.TextChanged
        If c_loading Then Exit Sub
        c_contract.Owner = txtOwner.Text
    End Sub

    Private Sub cmbDocsMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocsMode.SelectedIndexChanged
        If c_loading Then Exit Sub
        ' The combo's index itself is stored as the docs mode, so the order of its items defines
        ' the stored values.
        c_contract.SetEx("docmode", cmbDocsMode.SelectedIndex)
    End Sub

    Private Sub txtMail_TextChanged(sender As Object, e As EventArgs) Handles txtMail.TextChanged
        If c_loading Then Exit Sub
        ' Trimmed before storing, so surrounding spaces are never saved.
        c_contract.SetEx("mail", txtMail.Text.Trim)
    End Sub

    Private Sub Label13_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSetGetter.LinkClicked
        ' Only a left click opens the client picker; the chosen client's ID becomes the getter.
        If e.Button = MouseButtons.Left Then
            Dim f As New frmClientList
            Dim cl As Client = f.SelectClient
            If cl IsNot Nothing Then
                c_contract.Getter = cl.ID
                RefreshGetter()
            End If
        End If
    End Sub

    Private Sub lnlClient_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlClient.LinkClicked
        ' Opens the client editor only when a client is set, and refreshes the link text only when
        ' Edit returns True.
        If c_contract.Client > 0 Then
            Dim cl As New Client(c_contract.Client, Nothing)
            If cl.Edit Then
                RefreshClient()
            End If
        End If
    End Sub
End Class
