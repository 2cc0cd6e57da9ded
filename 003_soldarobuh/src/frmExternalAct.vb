' Edits an external document in a modal dialog. Edit copies the document's fields into the
' controls, builds the contract caption, sets which controls are locked, passes the document to
' the tax and attachment controls, then returns True only when the dialog closes with OK. The
' change handlers write control values back to the document once loading has finished. Saving and
' accepting both save first, and the document's PreSave, Locked and UnLocked events keep the tax
' data and the locked controls in step.
Imports soldaro.shop
Imports soldaro.pos
Imports taa.ui

Public Class frmExternalAct
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Stays True until Edit has filled every control, so the change handlers ignore the events
    ''' LoadInfo raises and don't write those values back.
    ''' </summary>
    Private c_loading As Boolean = True
    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc
        LoadInfo()
        RefreshContract()
        RefreshLockstate()
        ctrlNalogs.LoadDocument(c_doc)
        CtrlExternalAttachments1.SetDoc(c_doc)
        c_loading = False
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub RefreshApplyButton()
        ' Accept needs all three: a non-empty number, a positive sum and a contract id above zero.
        btnAccept.Enabled = c_doc.Number <> "" And c_doc.Summ > 0 And c_doc.Contract > 0
    End Sub
    Private Sub RefreshLockstate()
        RefreshApplyButton()
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted

        btnSave.Enabled = Not c_doc.IsAccepted

        ' Depends only on the right being the exact string "True", not on whether the document is
        ' accepted.
        btnUnAccept.Enabled = Rights.GetRight("buh_ext_return") = "True"
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        lnkContract.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
    End Sub
    Private Sub RefreshContract()
        If c_doc.Contract > 0 Then
            Dim cont As New Contract(c_doc.Contract, Nothing)
            Dim cli As New Client(cont.Client, Nothing)
            ' For contract 12 with in-number "A-5" this gives "12 (A-5) от <date>, <client>, ИНН:
            ' <inn>". An empty in-number drops the bracketed part.
            lnkContract.Text = cont.ID & If(cont.InNumber <> "", " (" & cont.InNumber & ")", "") & " от " & cont.Date.ToShortDateString & ", " & cli.Name & ", ИНН: " & cli.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub
    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date
            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO
        End With
    End Sub
    Private Sub lnkContract_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim types As String = ""
        For Each ct As ContractType In soldaro.shop.Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.Доходные Then
                types &= If(types = "", "", ",") & ct.ID
            End If
        Next
        If types = "" Then types = "NULL"
        Dim cont As Contract = New frmSelectContract().SelectContract
        ' Cancelling the selection leaves the contract and caption unchanged.
        If cont IsNot Nothing Then
            c_doc.Contract = cont.ID
            RefreshContract()
            RefreshApplyButton()
        End If
    End Sub

    Private Sub lnkDocument_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim doc As New frmWareIOInvoices
            ' Offers only invoices for the current contract that no external document already
            ' links to.
            doc.SetCondition("(contID = " & c_doc.Contract & " and [wdcGUID] not in (select [indLink] from [dbo].[ExternalDocuments] where indLink is not null))")
            Dim WareDoc As WareDocument = doc.SelectInvoice
            If WareDoc IsNot Nothing Then
                c_doc.Link = WareDoc.GUID
                c_doc.Summ = WareDoc.Summ
                ' Takes the tax out of a gross sum at an included 18%, so a sum of 118 gives 18.
                c_doc.Nalog = WareDoc.Summ * 18 / 118
                LoadInfo()
            End If
        End If

    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If c_doc.Save(Nothing) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' The form stays open after showing the session's last exception.
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub
    Private Sub txtIN_TextChanged(sender As Object, e As EventArgs) Handles txtIN.TextChanged
        If c_loading Then Return
        c_doc.Number = txtIN.Text
        RefreshApplyButton()
    End Sub
    Private Sub calDate_ValueChanged(sender As Object, e As EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        c_doc.Date = calDate.Value
    End Sub
    Private Sub txtComment_TextChanged(sender As Object, e As EventArgs) Handles txtComment.TextChanged
        If c_loading Then Return
        c_doc.Comment = txtComment.Text
    End Sub
    Private Sub chkEDO_CheckedChanged(sender As Object, e As EventArgs) Handles chkEDO.CheckedChanged
        If c_loading Then Return
        c_doc.IsEDO = chkEDO.Checked
    End Sub
    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' Moves focus and processes pending messages so the control being edited can pass its
        ' value to the document before saving.
        txtComment.Focus()
        Application.DoEvents()
        If c_doc.Save(Nothing) Then
            ' Accept runs only after a successful save. If the save fails without a session
            ' exception, such as a PreSave cancel, no further error is shown.
            c_doc.Accept()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        ElseIf Database.Session.LastException IsNot Nothing Then
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub
    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        ' The dialog stays open, and the controls change only through the document's UnLocked
        ' event.
        c_doc.UnAccept()
    End Sub

    ''' <summary>
    ''' Rechecks the accept conditions after any property change, including ones not made through
    ''' these controls.
    ''' </summary>
    Private Sub c_doc_IsChanged(sender As Object, ByVal prop As String) Handles c_doc.IsChanged
        RefreshApplyButton()
    End Sub
    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub
    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Lets the tax control write its data into the document. If that fails, its error is shown
        ' and the save is cancelled, so Save returns False.
        If Not ctrlNalogs.SetData Then
            UI.Error(ctrlNalogs.LastError, Nothing)
            cancel = True
        End If
    End Sub
    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

End Class
