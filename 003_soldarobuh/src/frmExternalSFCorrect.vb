' Edits an external document in a modal dialog, including its contract, its source document and an
' optional correction number and date. Edit copies the document into the controls, and the change
' handlers then write each edit back into the held document. Saving and accepting go through the
' document's Save; the form's PreSave handler validates the tax grid and stores the correction
' fields as extra values. The Locked and UnLocked event handlers refresh which controls are
' editable, so an accepted document becomes read-only.
Imports lordetra
Imports soldaro.shop
Imports soldaro.pos
Imports System.Data.SqlClient
Imports lordetra.UI
Imports lordetra.DB
Public Class frmExternalSFCorrect
    ''' <summary>
    ''' The document being edited; it is declared WithEvents so its IsChanged, Locked, UnLocked and
    ''' PreSave events reach this form.
    ''' </summary>
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Stays True until Edit has filled every control, so the change handlers do not write the
    ''' loaded values back into the document.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Set by the PreSave handler when it has already shown its own error, so btnAccept_Click does
    ''' not show a second message for the same failed save.
    ''' </summary>
    Private c_cancelled As Boolean = False
    Public Sub New()
        ' Вызов конструктора
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which only a successful save or accept
    ''' sets. LoadInfo must run before RefreshLockstate: checking chkCorrect there enables the
    ''' correction controls, and the lock refresh can then disable them again for an accepted
    ''' document.
    ''' </summary>
    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc

        LoadInfo()

        RefreshSource()
        RefreshContract()
        RefreshLockstate()

        ctrlNalogs.CanMinus = True
        ctrlNalogs.LoadDocument(c_doc)

        CtrlExternalAttachments1.SetDoc(c_doc)

        c_loading = False

        Return (Me.ShowDialog() = System.Windows.Forms.DialogResult.OK)
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RefreshApplyButton()
        ' Accept needs a non-empty number, a non-zero sum and a positive contract id. For example,
        ' number "15" with sum 0 keeps the button disabled.
        Me.btnAccept.Enabled = (c_doc.Number <> "" And c_doc.Summ <> 0 And c_doc.Contract > 0)
    End Sub

    Private Sub RefreshLockstate()
        RefreshApplyButton()
        Me.btnAccept.Visible = Not c_doc.IsAccepted
        Me.btnUnAccept.Visible = c_doc.IsAccepted

        Me.btnSave.Enabled = Not c_doc.IsAccepted
        ' The right is compared as the exact string "True"; any other value keeps un-accept
        ' disabled.
        Me.btnUnAccept.Enabled = (Rights.GetRight("buh_ext_return") = "True")

        Me.txtIN.ReadOnly = c_doc.IsAccepted
        Me.calDate.Enabled = Not c_doc.IsAccepted
        Me.chkEDO.Enabled = Not c_doc.IsAccepted
        Me.lnkContract.Enabled = Not c_doc.IsAccepted
        Me.txtComment.ReadOnly = c_doc.IsAccepted
        Me.chkCorrect.Enabled = Not c_doc.IsAccepted
        ' When the correction box is unchecked, these two controls are left to
        ' chkCorrect_CheckedChanged, which keeps them disabled.
        If Me.chkCorrect.Checked Then
            Me.numCorrect.Enabled = Not c_doc.IsAccepted
            Me.calCorrect.Enabled = Not c_doc.IsAccepted
        End If
        Me.lnkSource.Enabled = Not c_doc.IsAccepted

    End Sub

    Private Sub RefreshContract()
        If c_doc.Contract > 0 Then
            Dim cont As New Contract(c_doc.Contract, Nothing)
            Dim Client As New Client(cont.Client, Nothing)
            ' Builds text such as "ID (InNumber) от date, name, ИНН: inn"; the bracketed part is
            ' omitted when InNumber is empty.
            lnkContract.Text = cont.ID & If(cont.InNumber <> "", " (" & cont.InNumber & ")", "") & " от " & cont.Date.ToShortDateString & ", " & Client.Name & ", ИНН: " & Client.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date

            ' A stored correction id of 0, or no stored id, leaves the correction box unchecked,
            ' which matches the "0" that PreSave writes when the box is cleared.
            If .GetEx("correctid", 0) > 0 Then
                chkCorrect.Checked = True
                numCorrect.Value = .GetEx("correctid", 1)
                calCorrect.Value = .GetEx("correctdate", Today())
            End If

            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO
        End With
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim types As String = ""
        For Each ct As ContractType In soldaro.shop.Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.Purchases Then
                types = types & If(types = "", "", ",") & ct.ID
            End If
        Next

        If types = "" Then
            types = "NULL"
        End If

        Dim cont As Contract = New frmSelectContract().SelectContract
        If cont IsNot Nothing Then
            ' Only the contract id is stored; the label and the accept button are refreshed from
            ' it right after.
            c_doc.Contract = cont.ID

            RefreshContract()
            RefreshApplyButton()
        End If
    End Sub

    Private Sub lnkDocument_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim doc As New frmWareIOInvoices()
            ' Lists invoices of the current contract, excluding any invoice whose GUID is already
            ' the link of some external document.
            doc.SetCondition("(contID = " & c_doc.Contract & " and [wdcGUID] not in (select [indLink] from [dbo].[ExternalDocuments] where indLink is not null))")

            Dim d As WareDocument = doc.SelectInvoice
            If d IsNot Nothing Then
                c_doc.Link = d.GUID
                c_doc.Summ = d.Summ
                ' The tax is derived from the gross sum, so a sum of 118 gives a tax of 18.
                c_doc.Nalog = d.Summ * 18 / 118

                LoadInfo()
            End If
        Else
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_doc.Save(Nothing) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            lordetra.ui.UI.Error("Не удалось сохранить изменения в документе", Nothing)
        End If
    End Sub

    Private Sub txtIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIN.TextChanged
        ' Each edit handler returns early while Edit is still filling the controls.
        If c_loading Then Exit Sub
        c_doc.Number = txtIN.Text

        RefreshApplyButton()
    End Sub

    ''' <summary>
    ''' This handler runs for both date pickers but always writes calDate's value into the document
    ''' date.
    ''' </summary>
    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged, calCorrect.ValueChanged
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
        ' Posting happens only after a successful save. On a database failure, the message comes
        ' from the session's last database exception.
        c_cancelled = False
        ' PreSave can cancel this save; in that case c_cancelled is True and the handler has
        ' already shown its error.
        If c_doc.Save(Nothing) Then
            c_doc.Accept()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            If Not c_cancelled Then
                lordetra.ui.UI.Error(Database.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' The controls are not refreshed here; the document's Locked and UnLocked handlers call
        ' RefreshLockstate.
        c_doc.UnAccept()
    End Sub

    Private Sub c_doc_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_doc.IsChanged
        RefreshApplyButton()
    End Sub

    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub

    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' If the tax grid cannot write its data, the save is cancelled and the grid's own error is
        ' shown.
        If Not ctrlNalogs.SetData Then
            lordetra.ui.UI.Error(ctrlNalogs.LastError, Nothing)
            c_cancelled = True
            cancel = True
            Exit Sub
        End If

        ' The correction fields are written only at save time, as strings; an unchecked box stores
        ' id "0" and a fixed placeholder date.
        If Me.chkCorrect.Checked Then
            c_doc.SetEx("correctid", CStr(Me.numCorrect.Value))
            c_doc.SetEx("correctdate", Me.calCorrect.Value.ToShortDateString)
        Else
            c_doc.SetEx("correctid", "0")
            c_doc.SetEx("correctdate", "01.01.1900")
        End If
    End Sub

    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

    Private Sub RefreshSource()
        ' The source is reloaded by its stored sourceid, so the label shows the document's current
        ' number and date.
        If c_doc.GetEx("sourceid", 0) > 0 Then
            Dim doc As New ExternalDocuments(CInt(c_doc.GetEx("sourceid", 0)), Nothing)
            lnkSource.Text = doc.GetDefinition.Name & " №" & doc.Number & " от " & doc.Date.ToShortDateString & " (рег. №" & doc.ID & ")"
        Else
            lnkSource.Text = "не указан"
        End If
    End Sub

    Private Sub lnkSource_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSource.LinkClicked
        ' The journal is filtered by contract, so a contract must be chosen before a source can be
        ' picked.
        If c_doc.Contract = 0 Then
            lordetra.ui.UI.Alert("Укажите договор по которому проведен исходный документ", Nothing)

        Else
            Dim journal As New frmExternalJournal()
            journal.WindowState = FormWindowState.Maximized
            journal.SetContract(c_doc.Contract)
            journal.SetFilter(1, "indType in (1, 0, 7, 8)")
            Dim doc As ExternalDocuments = journal.SelectDocument()

            If doc IsNot Nothing Then
                With c_doc
                    ' The source's GUID goes into Link, and its id, number and date are kept as
                    ' extra values for display and later reloading.
                    .Link = doc.GUID
                    .SetEx("sourceid", CStr(doc.ID))
                    .SetEx("sourcenumber", doc.Number)
                    .SetEx("sourcedate", doc.Date.ToShortDateString)

                    RefreshSource()
                End With
            End If
        End If
    End Sub

    Private Sub chkCorrect_CheckedChanged(sender As Object, e As EventArgs) Handles chkCorrect.CheckedChanged
        numCorrect.Enabled = chkCorrect.Checked
        calCorrect.Enabled = chkCorrect.Checked
    End Sub
End Class
