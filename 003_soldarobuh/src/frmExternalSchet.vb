' Edits an external document in a modal dialog. Edit copies the document's fields into the
' controls, prepares the tax and attachment controls, clears the loading flag and then shows the
' form. After that, each control's change handler writes its value straight back to c_doc. The
' document's own events tie it back to the form: PreSave copies taxes and the apply date in before
' saving, IsChanged re-checks the accept button, and Locked/UnLocked switch fields between
' editable and read-only.
Imports soldaro.shop
Imports soldaro.pos
Imports taa.ui


Public Class frmExternalSchet
    ''' <summary> Редактируемый документ </summary>
    Private WithEvents c_doc As ExternalDocuments

    ' Признак загрузки информации в контролы
    Private c_loading As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc

        LoadInfo()
        RefreshContract()
        RefreshLockstate()

        ctrlNalogs.OnlyNoNDS = True
        ctrlNalogs.LoadDocument(c_doc)

        CtrlExternalAttachments1.SetDoc(c_doc)

        ' Cleared only after every control is filled and just before ShowDialog, so edits made
        ' from here on reach c_doc.
        c_loading = False

        ' Returns True only when btnSave_Click sets DialogResult to OK after a successful save.
        Return (Me.ShowDialog() = DialogResult.OK)
    End Function


#Region "Основные кнопки"
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs while the document saves; setting cancel to True stops the save, so a failed tax check
    ''' leaves nothing written.
    ''' </summary>
    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Сохраняем значение налогов
        If Not ctrlNalogs.SetData Then
            UI.Error(ctrlNalogs.LastError, Nothing)
            cancel = True
            Return
        End If

        If calApply.Checked Then
            c_doc.ApplyDate = calApply.Value
        Else
            ' This time-only literal is the default Date, used as the "no apply date" marker;
            ' LoadInfo tests for the same value to leave calApply unchecked.
            c_doc.ApplyDate = #12:0:0 AM#
        End If
    End Sub
#End Region

#Region "Визуальный контроль"
    ''' <summary> Обновляет состояник кнопки проведения по документу </summary>
    Private Sub RefreshApplyButton()
        ' Accepting needs a non-empty number, a positive sum and a chosen contract. For example, a
        ' sum of 0 keeps the button disabled even when a number and contract are set.
        btnAccept.Enabled = (Me.c_doc.Number <> "" And Me.c_doc.Summ > 0 And Me.c_doc.Contract > 0)
    End Sub

    ''' <summary> Обновление элементов отображения в зависимости от прав </summary>
    Private Sub RefreshLockstate()
        RefreshApplyButton()
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted

        btnSave.Enabled = Not (c_doc.IsAccepted)
        ' Enabled only when the right's value is exactly the string "True"; any other value,
        ' including an empty one, disables un-accepting.
        btnUnAccept.Enabled = (Rights.GetRight("buh_ext_return") = "True")
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not (c_doc.IsAccepted)
        chkEDO.Enabled = Not (c_doc.IsAccepted)
        lnkContract.Enabled = Not (c_doc.IsAccepted)
        txtComment.ReadOnly = c_doc.IsAccepted
        calApply.Enabled = Not (c_doc.IsAccepted)
    End Sub

    ''' <summary> Обновление отображаемой информации о контракте </summary>
    Private Sub RefreshContract()
        If c_doc.Contract > 0 Then
            Dim cn As Contract = New Contract(c_doc.Contract, Nothing)
            Dim cont As Client = New Client(cn.Client, Nothing)

            ' Produces text such as "15 (A-3) от <date>, <client name>, ИНН: <INN>"; the bracketed
            ' part is dropped when the contract's InNumber is empty.
            lnkContract.Text = cn.ID & _
                                If(cn.InNumber <> "", " (" & cn.InNumber & ")", "") & _
                                " от " & cn.Date.ToShortDateString & ", " & cont.Name & ", ИНН: " & cont.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub

    ''' <summary> Загрузка информации о документе </summary>
    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date
            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO
            If .ApplyDate <> #12:0:0 AM# Then
                calApply.Value = .ApplyDate
                calApply.Checked = True
            Else
                calApply.Checked = False
            End If
        End With
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim tl As String = ""
        For Each ct As ContractType In soldaro.shop.Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.WarePostSale Then
                tl = tl & If(tl = "", "", ",") & ct.ID
            End If
        Next
        If tl = "" Then tl = "NULL"

        Dim retval As Contract = New frmSelectContract().SelectContract
        If Not retval Is Nothing Then
            ' The contract takes part in the accept condition, so both the link text and the
            ' accept button are refreshed after it changes.
            c_doc.Contract = retval.ID

            RefreshContract()
            RefreshApplyButton()
        End If
    End Sub

    Private Sub lnkDocument_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim f As New frmWareIOInvoices
            ' Limits the list to invoices of the current contract whose GUID is not already linked
            ' from any row of ExternalDocuments.
            f.SetCondition("(contID = " & c_doc.Contract & " and [wdcGUID] not in (select [indLink] from [dbo].[ExternalDocuments] where indLink is not null))")
            Dim retval As WareDocument = f.SelectInvoice

            If Not retval Is Nothing Then
                c_doc.Link = retval.GUID
                c_doc.Summ = retval.Summ
                ' The tax is reset to zero after the sum is copied, and LoadInfo then refreshes
                ' the controls from the updated document.
                c_doc.Nalog = 0
                LoadInfo()
            End If
        Else

        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_doc.Save(Nothing) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' Save reports failure only through its return value, so the message is read from the
            ' session's last exception.
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub txtIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIN.TextChanged
        If c_loading Then Exit Sub
        c_doc.Number = txtIN.Text
        RefreshApplyButton()
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        c_doc.Date = calDate.Value
    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Exit Sub
        c_doc.Comment = txtComment.Text
    End Sub

    Private Sub chkEDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEDO.CheckedChanged
        If c_loading Then Exit Sub
        c_doc.IsEDO = chkEDO.Checked
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The document is accepted only after it saves successfully; if the save fails or is
        ' cancelled by PreSave, Accept is not called.
        If c_doc.Save(Nothing) Then
            c_doc.Accept()
        End If
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnAccept()
    End Sub

    ''' <summary>
    ''' Any property change may affect the number, sum or contract, so the accept condition is
    ''' checked again.
    ''' </summary>
    Private Sub c_doc_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_doc.IsChanged
        RefreshApplyButton()
    End Sub

    ''' <summary>
    ''' Locking and unlocking both rebuild all of the button and field states from IsAccepted.
    ''' </summary>
    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub

    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub
#End Region

End Class
