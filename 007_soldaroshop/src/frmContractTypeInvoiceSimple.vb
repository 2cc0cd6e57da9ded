''' <summary>
''' A modal dialog that edits one Contract of a simple invoice type. Edit stores the contract in
''' c_cont, fills the group list from groups already used by contracts of the same type, passes the
''' contract to the attachments control, then copies its fields into the controls through LoadInfo
''' before showing the dialog. The link labels write payer, receiver and bank account to c_cont at
''' once, while the other fields are copied back only by SetData when Save is pressed. Edit returns
''' True only after validation and saving both succeed, and it must be called first because every
''' other method reads c_cont.
''' </summary>
Public Class frmContractTypeInvoiceSimple
    ''' <summary>
    ''' The contract being edited, set by Edit and changed in place by the link handlers and
    ''' SetData.
    ''' </summary>
    Private c_cont As Contract

    Private Sub LoadHistory()
        Dim oReader As soldaro.services.SessionReader
        ' Reads the data/group node from the contEx XML of every contract with the same contType,
        ' drops nulls, and returns distinct names in sorted order so cmbGroup can offer groups
        ' already in use.
        oReader = Program.Session.ExecuteReader("select distinct [groupname] from (select contEx.value('(data/group)[1]', 'varchar(100)') as [groupname] from [dbo].[Contract] where contType = " & c_cont.Type & ") src" & vbNewLine & _
        "where [groupname] is not null" & vbNewLine & _
        "order by [groupname]", False, Nothing)
        While oReader.Read
            cmbGroup.Properties.Items.Add(CStr(oReader("groupname")))
        End While
        oReader.Close()
    End Sub
    Public Function Edit(ByVal c As Contract) As Boolean
        Me.c_cont = c
        LoadHistory()
        CtrlContractAttachments1.SetContract(c_cont)
        LoadInfo()
        ' Only btnSave sets DialogResult to OK, so closing any other way returns False, though
        ' values already chosen through the link labels stay on c_cont.
        Return (ShowDialog(taa.ui.UI.PrimaryWindow) = DialogResult.OK)
    End Function
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub RefreshRS()
        ' An RS of 0 means no account is chosen; otherwise the account is loaded and its Firm is
        ' used to look up the organisation name shown before the account name and number.
        If c_cont.RS = 0 Then
            lnkRS.Text = "Не указана"
        Else
            Dim oRs As New OrganisationRS(c_cont.RS, Nothing)
            Dim oFirm As New Organisation(oRs.Firm, Nothing)
            lnkRS.Text = oFirm.Name & ", р/с " & oRs.Name & ", " & oRs.Number
        End If
    End Sub
    Private Sub RefreshPayer()
        ' Only IDs above zero are looked up; zero or below shows the placeholder text.
        If (c_cont.Client > 0) Then
            Dim oClient As New Client(c_cont.Client, Nothing)
            lnkPayer.Text = oClient.Name & " (ИНН " & oClient.INN & ", КПП " & oClient.KPP & ")"
        Else
            lnkPayer.Text = "не указан"
        End If
    End Sub
    Private Sub RefreshGetter()
        If (c_cont.Getter > 0) Then
            Dim oClient As New Client(c_cont.Getter, Nothing)
            lnkGetter.Text = oClient.Name & " (ИНН " & oClient.INN & ", КПП " & oClient.KPP & ")"
        Else
            lnkGetter.Text = "не указан"
        End If
    End Sub
    Private Sub LoadDocumentsType()
        ' Adds the document types sorted by Name; LoadInfo calls this each time it runs.
        For Each oType As DocumentType In (From dti As DocumentType In Program.DocumentTypes Order By dti.Name)
            cmbDoc.Items.Add(oType)
        Next
    End Sub
    Private Sub LoadInfo()
        LoadDocumentsType()
        With c_cont
            cmbGroup.Text = c_cont.GetEx("group", "")
            Me.Text = c_cont.GetDefinition.Name
            ' The subtitle is stored as an extended value and falls back to the contract Title
            ' when it is absent.
            txtTitle.Text = c_cont.GetEx("subtitle", .Title)
            txtInNumber.Text = .InNumber
            calBegin.Value = .Date
            ' The default Date value means no end date; SetData writes the same value back when
            ' calEnd is unchecked.
            If .EndDate <> #12:00:00 AM# Then
                calEnd.Checked = True
                calEnd.Value = .EndDate
            Else
                calEnd.Checked = False
            End If

            ' A missing completemode counts as "order"; any other value selects document mode, and
            ' with no stored document type the first list item is picked.
            If .GetEx("completemode", "order") = "order" Then
                rbtByComplete.Checked = True
            Else
                rbtByDocument.Checked = True
                If Not .GetEx("completedocument", "") = "" Then
                    Dim oDoc As DocumentType = Program.DocumentTypes.Item(.GetEx("completedocument", ""))
                    cmbDoc.SelectedItem = oDoc
                Else
                    cmbDoc.SelectedIndex = 0
                End If
            End If

            ' Only "1" checks the box; any other value leaves it at its designer state.
            If .GetEx("docmode", "0") = "1" Then
                chkDocMode.Checked = True
            End If

            RefreshRS()
            RefreshPayer()
            RefreshGetter()
        End With
    End Sub

    Private Sub lnkRS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim _FirmRS As OrganisationRS = (New frmFirms).SelectRS()
        If _FirmRS IsNot Nothing Then
            c_cont.RS = _FirmRS.ID
            RefreshRS()
        End If
    End Sub
    ''' <summary>
    ''' Runs every check before returning so each invalid control shows its own error, and writes
    ''' nothing to c_cont if any check fails.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim bErr As Boolean = False
        errProv.Clear()
        If txtTitle.TextLength = 0 Then
            bErr = True
            errProv.SetError(txtTitle, "Укажите наименование")
        End If
        If c_cont.RS = 0 Then
            bErr = True
            errProv.SetError(lnkRS, "Укажите расчетный счет через который будут вестись расчеты")
        End If
        If rbtByDocument.Checked And cmbDoc.SelectedIndex = -1 Then
            bErr = True
            errProv.SetError(cmbDoc, "Укажите вид документа для формирования проводок")
            ' Switches to the tab holding cmbDoc so its error marker is visible.
            TabControl1.SelectedTab = tabRealization
        End If

        If bErr Then
            Return False
        Else
            With c_cont
                .InNumber = txtInNumber.Text
                .SetEx("group", cmbGroup.Text.Trim)
                .SetEx("subtitle", txtTitle.Text.Trim)
                ' The Title joins group and subtitle, e.g. "Supplies" and "March" give "Supplies -
                ' March", and an empty subtitle gives just "Supplies".
                .Title = cmbGroup.Text.Trim & If(txtTitle.Text.Trim <> "", " - " & txtTitle.Text.Trim, "")

                .Date = calBegin.Value
                If calEnd.Checked Then
                    .EndDate = calEnd.Value
                Else
                    .EndDate = #12:00:00 AM#
                End If

                If rbtByComplete.Checked Then
                    .SetEx("completemode", "order")
                Else
                    .SetEx("completemode", "document")
                    ' completedocument is written only in document mode, so in order mode any
                    ' earlier value stays stored.
                    .SetEx("completedocument", cmbDoc.SelectedItem.ID)
                End If
                If chkDocMode.Checked Then
                    .SetEx("docmode", "1")
                Else
                    .SetEx("docmode", "0")
                End If
            End With
            Return True
        End If
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If SetData() Then
            If c_cont.Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                ' On a failed save the session's last exception message is shown and the dialog
                ' stays open.
                taa.ui.UI.Error(Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub lnkPayer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPayer.LinkClicked
        Dim oAgent As New frmClientSelect
        Dim oResult As Client = oAgent.SelectClient()
        If oResult IsNot Nothing Then
            c_cont.Client = oResult.ID
            RefreshPayer()
        End If
    End Sub

    Private Sub lnkGetter_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGetter.LinkClicked
        Dim oAgent As New frmClientSelect
        Dim oResult As Client = oAgent.SelectClient()
        If oResult IsNot Nothing Then
            c_cont.Getter = oResult.ID
            RefreshGetter()
        End If
    End Sub

    Private Sub frmContractTypeInvoiceSimple_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub rbtByDocument_CheckedChanged(sender As Object, e As EventArgs) Handles rbtByDocument.CheckedChanged
        cmbDoc.Enabled = rbtByDocument.Checked
        ' Picks the first document type when switching to document mode with nothing selected, so
        ' the SetData check passes.
        If rbtByDocument.Checked And cmbDoc.SelectedIndex = -1 Then
            cmbDoc.SelectedIndex = 0
        End If
    End Sub
End Class
