' Edits an external document held in an ExternalDocuments object: Edit copies the document into
' the controls, shows the form modally and reports whether it was saved. Once loading ends, each
' control's change handler writes the edit straight back to c_doc. Events raised by c_doc drive
' the button and read-only states. Before a save, the document's PreSave event lets the form push
' tax data and the apply date into it, and cancels the save when the tax control rejects its data.
Imports taa.ui

Imports soldaro.pos
Imports soldaro.shop

Public Class frmExternalSFfree

#Region "Вспомогательные функции/переменные"
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Stays True while Edit fills the controls, so the change handlers don't write the loaded
    ''' values back into the document. It is cleared only after all loading steps, just before the
    ''' dialog is shown.
    ''' </summary>
    Private c_loading As Boolean = True

#End Region

#Region "Конструкторы"
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which btnSave_Click sets after a
    ''' successful save; closing, accepting or unaccepting alone give any other result.
    ''' </summary>
    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc
        LoadInfo()
        RefreshContract()
        RefreshLockstate()
        ctrlNalogs.LoadDocument(c_doc)
        CtrlExternalAttachments1.SetDoc(c_doc)
        c_loading = False
        Return (Me.ShowDialog() = System.Windows.Forms.DialogResult.OK)
    End Function

#End Region

#Region "Обработка событий"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Moves focus off whichever control is being edited and pumps pending messages, so its
        ' value is committed before the tax control's data is read.
        txtIN.Focus()
        System.Windows.Forms.Application.DoEvents()
        ' If the tax control cannot store its data, its error is shown and the save is cancelled
        ' before the apply date is written.
        If Not ctrlNalogs.SetData Then
            UI.Error(ctrlNalogs.LastError, Nothing)
            cancel = True
            Exit Sub
        End If
        'Применение
        If calApply.Checked Then
            c_doc.ApplyDate = calApply.Value
        Else
            ' An unchecked apply date clears the document's value rather than keeping an older
            ' one.
            c_doc.ApplyDate = Nothing
        End If
    End Sub
    Private Sub RefreshApplyButton()
        ' Accept needs a non-empty number, a positive sum and a contract id above zero. For
        ' example, number "12", sum 100 and contract 0 keep it disabled.
        btnAccept.Enabled = c_doc.Number <> "" And c_doc.Summ > 0 And c_doc.Contract > 0
    End Sub
    Private Sub RefreshLockstate()
        RefreshApplyButton()
        ' Every editable control and button follows IsAccepted. Unaccepting is further gated by
        ' the "buh_ext_return" right, which must read exactly "True".
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted
        btnSave.Enabled = Not c_doc.IsAccepted
        btnUnAccept.Enabled = Rights.GetRight("buh_ext_return") = "True"
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        lnkContract.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
        calApply.Enabled = Not c_doc.IsAccepted
    End Sub


#End Region

#Region "Вспомогательные процедуры"

    Private Sub RefreshContract()
        ' A contract id of 0 or less means none is chosen. Otherwise the contract and its client
        ' are loaded to build the label: id, inbound number in parentheses when present, date,
        ' client name and INN.
        If c_doc.Contract > 0 Then
            Dim contr As Contract = New Contract(c_doc.Contract, Nothing)
            Dim cl As Client = New Client(contr.Client, Nothing)
            lnkContract.Text = contr.ID & "" & (If(contr.InNumber <> "", " (" & contr.InNumber & ")", "")) & " от " & contr.Date.ToShortDateString & ", " & cl.Name & ", ИНН: " & cl.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub
    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date
            ' When neither extra value "nds10" nor "nds18" is set and Nalog is positive, the tax
            ' total is stored under "nds18" before the tax control is loaded later in Edit.
            If .GetEx("nds10", "") = "" And .GetEx("nds18", "") = "" And .Nalog > 0 Then .SetEx("nds18", .Nalog)
            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO
            ' A Nothing apply date leaves the picker unchecked and its old value untouched.
            If .ApplyDate <> Nothing Then
                calApply.Value = .ApplyDate
                calApply.Checked = True
            Else
                calApply.Checked = False
            End If
        End With
    End Sub

#End Region


    Private Sub lnkContract_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        'Выбор договора
        Dim TypeList As String = ""
        For Each t As ContractType In soldaro.shop.Program.ContractTypes
            If t.ContractApplication = 1 Then TypeList &= (If(TypeList = "", "", ",")) & t.ID
        Next
        If TypeList = "" Then TypeList = "NULL"
        'выбираем договор
        Dim contract As Contract = New frmSelectContract().SelectContract
        ' A Nothing result means no contract was picked, so the document keeps its current one.
        If contract IsNot Nothing Then
            c_doc.Contract = contract.ID
            RefreshContract()
            RefreshApplyButton()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        ' On failure the session's last exception message is shown and the form stays open.
        If c_doc.Save(Nothing) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub txtIN_TextChanged(sender As Object, e As System.EventArgs) Handles txtIN.TextChanged
        If c_loading Then Return
        c_doc.Number = txtIN.Text
        RefreshApplyButton()
    End Sub

    Private Sub calDate_ValueChanged(sender As Object, e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Return
        c_doc.Date = calDate.Value
    End Sub

    Private Sub txtComment_TextChanged(sender As Object, e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Return
        c_doc.Comment = txtComment.Text
    End Sub

    Private Sub chkEDO_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEDO.CheckedChanged
        If c_loading Then Return
        c_doc.IsEDO = chkEDO.Checked
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As System.EventArgs) Handles btnAccept.Click
        ' The document is saved before it is accepted; a failed save with no recorded exception
        ' shows no message.
        If c_doc.Save(Nothing) Then
            c_doc.Accept()
        ElseIf Database.Session.LastException IsNot Nothing Then
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub btnUnAccept_Click(sender As Object, e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnAccept()
    End Sub
    ''' <summary>
    ''' Any property change reported by the document re-evaluates the accept button.
    ''' </summary>
    Private Sub c_doc_IsChanged(sender As Object, prop As String) Handles c_doc.IsChanged
        RefreshApplyButton()
    End Sub
    ''' <summary>
    ''' Lock and unlock events from the document reapply the read-only state, so the form follows
    ''' the document while it is open.
    ''' </summary>
    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub
    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub
End Class
