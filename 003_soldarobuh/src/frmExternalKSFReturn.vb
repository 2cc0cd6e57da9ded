' Edits one ExternalDocuments record that is tied to a completed vendor return, as a modal dialog
' opened through Edit. Edit fills the controls from the document, builds the contract and return
' link labels, then sets which controls are enabled before showing the form. Control change
' handlers write back into the document only after loading ends. The return link is set either
' from the selection dialog or from a scanned "I" barcode, and both paths store the same set of
' source keys. Saving raises PreSave, which pushes tax, correction and apply-date data. Accepting
' also checks the return total in SQL.
Imports soldaro.pos
Imports soldaro.pos.GlobalBarcode
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.shop
Imports taa.ui
Public Class frmExternalKSFReturn

    ''' <summary>
    ''' Document being edited; its IsChanged, Locked, UnLocked and PreSave events drive the refresh
    ''' and save logic below.
    ''' </summary>
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' True until Edit has filled every control, so that change handlers firing during LoadInfo do
    ''' not write control values back into the document.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Re-entrancy guard for btnAccept_Click, whose DoEvents call can process a second click before
    ''' the first one finishes.
    ''' </summary>
    Private c_ignore As Boolean = False

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which btnSave and btnAccept set after a
    ''' successful save or accept. btnClose leaves the result as Cancel.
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

        ' Cleared just before ShowDialog, so user edits flow into c_doc from here on.
        c_loading = False
        Return (Me.ShowDialog = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RefreshApplyButton()
        ' All three conditions must hold. Example: Number "15" with Summ 0 leaves Accept disabled
        ' whatever the contract is.
        btnAccept.Enabled = c_doc.Number <> "" And c_doc.Summ <> 0.0 And c_doc.Contract > 0
    End Sub
    Private Sub RefreshLockstate()
        RefreshApplyButton()
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted

        btnSave.Enabled = Not c_doc.IsAccepted
        ' The right must be the exact string "True"; any other value disables Unaccept.
        btnUnAccept.Enabled = Rights.GetRight("buh_ext_return") = "True"

        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        lnkContract.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
        chkCorrect.Enabled = Not c_doc.IsAccepted
        calApply.Enabled = Not c_doc.IsAccepted

        ' Correction inputs are touched only when the box is checked. Otherwise they keep the
        ' state chkCorrect_CheckedChanged gave them.
        If chkCorrect.Checked Then
            numCorrect.Enabled = Not c_doc.IsAccepted
            calCorrect.Enabled = Not c_doc.IsAccepted
        End If

        ' Links open as a chain: the return needs a contract, the source needs a return, and the
        ' KSF link needs the source. Example: contract 12 with return 0 enables only lnkReturn,
        ' and only while the document is not accepted.
        lnkReturn.Enabled = False
        lnkSource.Enabled = False
        lnkKSF.Enabled = False

        If c_doc.Contract > 0 Then
            lnkReturn.Enabled = Not c_doc.IsAccepted

            If c_doc.GetEx("return", 0) > 0 Then
                lnkSource.Enabled = Not c_doc.IsAccepted

                If lnkSource.Enabled Then
                    ' Enabled only when Link differs from the stored source GUID, which means Link
                    ' points at an earlier correction invoice.
                    lnkKSF.Enabled = c_doc.GetEx("sourceguid", "") <> c_doc.Link.ToString
                End If
            End If
        End If
    End Sub
    Private Sub RefreshSource()
        ' Labels come from the extended fields "return" and "sourceid" and from Link. A return ID
        ' of 0 means nothing is linked yet.
        Dim doc As Integer = c_doc.GetEx("return", 0)

        If doc > 0 Then
            Dim wdoc As New WareDocument(doc)
            lnkReturn.Text = String.Format("Возврат поставщику №{0} от {1}", wdoc.ID, wdoc.Date.ToShortDateString)

            Dim ko As New ExternalDocuments(c_doc.GetEx("sourceid", 0))
            lnkSource.Text = ko.GetDefinition.Name & " №" & ko.Number & " (" & ko.ID & ") от " & ko.Date.ToShortDateString

            ' Link equal to the source GUID means there is no earlier correction, so the KSF label
            ' shows no document.
            If c_doc.Link <> ko.GUID Then
                Dim ksf As New ExternalDocuments(c_doc.Link)

                If Not ksf.IsNew Then
                    lnkKSF.Text = ksf.GetDefinition.Name & " №" & ksf.Number & " (" & ksf.ID & ") от " & ksf.Date.ToShortDateString
                Else
                    lnkKSF.Text = "Нет"
                End If
            Else
                lnkKSF.Text = "Нет"
            End If
        Else
            lnkReturn.Text = "Не указан"
            lnkSource.Text = "Не указан"
            lnkKSF.Text = "Нет"
        End If
    End Sub
    Private Sub RefreshContract()
        If c_doc.Contract > 0 Then
            Dim con As New Contract(c_doc.Contract)
            Dim cli As New Client(con.Client)

            ' The invoice number in brackets appears only when InNumber is not empty, for example
            ' "5 (A-17) от <date>, <client>, ИНН: <inn>".
            lnkContract.Text = con.ID & If(con.InNumber <> "", " (" & con.InNumber & ")", "") & " от " & con.Date.ToShortDateString & ", " & cli.Name & ", ИНН: " & cli.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date

            ' A stored correctid of 0 means no correction. PreSave writes "0" when the box is
            ' unchecked, so it reads back here as unchecked.
            If .GetEx("correctid", 0) > 0 Then
                chkCorrect.Checked = True
                numCorrect.Value = .GetEx("correctid", 1)
                calCorrect.Value = CDate(.GetEx("correctdate", Today))
            End If

            ' Nothing is the default Date, so the apply-date checkbox shows whether an apply date
            ' was ever set.
            If .ApplyDate <> Nothing Then
                calApply.Value = .ApplyDate
                calApply.Checked = True
            Else
                calApply.Checked = False
            End If

            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO
        End With
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim types As String = ""

        ' Builds a comma list of contract type IDs whose application is Flowers. For example,
        ' types 3 and 7 give "3,7", and no match gives "NULL".
        For Each t As ContractType In soldaro.shop.Program.ContractTypes
            If t.ContractApplication = ContractType.ContractApplications.Flowers Then
                types &= If(types = "", "", ",") & t.ID
            End If
        Next
        If types = "" Then types = "NULL"

        ' Cancelling the picker leaves the contract unchanged.
        Dim con As Contract = New frmSelectContract().SelectContract()
        If Not con Is Nothing Then
            c_doc.Contract = con.ID
            RefreshContract()
            RefreshApplyButton()
            RefreshLockstate()
        End If
    End Sub

    Private Sub frmExternalByInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The global barcode event is subscribed in Load and removed here, so a closed form no
        ' longer receives scans.
        RemoveHandler GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle
    End Sub

    Private Sub frmExternalByInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle
    End Sub

    ''' <summary>
    ''' Scans can arrive on a non-UI thread. Such calls are re-sent through Invoke to the form's
    ''' thread before any control or document is touched.
    ''' </summary>
    Private Sub BarcodeHandle(ByVal e As GlobalBarcode.BarcodeDataEventArgs)
        If Me.InvokeRequired Then
            Dim d As New BarodeCallback(AddressOf BarcodeHandle)

            Me.Invoke(d, New Object() {e})
        Else
            ' Expected format: "I" followed by six hex digits holding a ware document ID. Example:
            ' "I00002A" gives Mid "00002A", which parses to 42.
            If e.Barcode.StartsWith("I") And e.Barcode.Length = 7 Then
                Dim wid As Integer = 0

                Try
                    wid = Integer.Parse(Mid(e.Barcode, 2), Globalization.NumberStyles.HexNumber)
                Catch ex As Exception
                    ' Text that is not hex leaves e.Handled False, so other subscribers can still
                    ' take the scan.
                    Return
                End Try

                ' Marked handled once the ID parses, even if the document is then rejected below.
                e.Handled = True

                Dim doc As New WareDocument(wid)
                If doc.Type <> WareDocument.Types.VendorReturn Then
                    UI.Error("Не верная этикетка. Штрих-код должен указывать на документ возврата поставщику с корректировочной счет-фактурой")
                    Return
                End If
                If Not doc.IsCompleted Then
                    UI.Warning("Чтобы быть связанным (рег. №" & doc.ID & " ) еще не проведен.")
                    Return
                End If

                ' Only the first row of the link view for this return is used. The reader is
                ' closed before any result is applied.
                Dim reader As SessionReader = Database.Session.ExecuteReader("select * from dbo.ware_VendorReturnLinkSelect where wdcID = " & doc.ID)
                Dim si As frmSelecrVendorReturn.ReturnInfo = Nothing

                If reader.Read Then
                    si = New frmSelecrVendorReturn.ReturnInfo(reader)
                End If

                reader.Close()

                If Not si Is Nothing Then
                    ' A zero source document ID means the return has lost its link to the invoice
                    ' being corrected, so nothing is changed.
                    If si.docid = 0 Then
                        UI.Error("Потеряна связь с исходной (корректируемой) счет-фактурой. Необходимо восстановить связь cчет-фактуры и прихода №" & si.srcid & ".")
                        Return
                    End If

                    With c_doc
                        ' Unlike the lnkReturn path, a scan also replaces the contract with the
                        ' return's contract.
                        .Contract = si.contract
                        .LinkEx = si.link
                        .SetEx("return", si.id)

                        ' Link takes the last correction invoice of the source when one exists,
                        ' and the source invoice itself otherwise. RefreshSource and
                        ' RefreshLockstate compare Link with "sourceguid" to tell these cases
                        ' apart.
                        .Link = si.doclastksf

                        If .Link = Nothing Then
                            .Link = si.docguid
                        End If

                        .SetEx("sourceguid", si.docguid.ToString)
                        .SetEx("sourceid", si.docid)
                        .SetEx("sourcenumber", si.docnumber)
                        .SetEx("sourcedate", si.docdate.ToShortDateString)
                        .SetEx("sourcedocid", si.srcid)
                        .SetEx("sourcedocguid", si.srcguid.ToString)
                    End With

                    RefreshContract()
                    RefreshLockstate()
                    RefreshSource()
                Else
                    UI.Error("Не найден документ")
                End If

            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Moving focus and pumping messages lets the control being edited commit its value before
        ' Save. Save raises PreSave, which can cancel it.
        txtIN.Focus()
        Application.DoEvents()

        If c_doc.Save Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось сохранить изменения в документе")
        End If
    End Sub
    Private Sub txtIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIN.TextChanged
        If Not c_loading Then
            c_doc.Number = txtIN.Text
            RefreshApplyButton()
        End If
    End Sub
    ''' <summary>
    ''' Changes to both calDate and calCorrect land here, and either way only calDate's value goes
    ''' into Date. The correction date is written in PreSave.
    ''' </summary>
    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged, calCorrect.ValueChanged
        If Not c_loading Then
            c_doc.Date = calDate.Value
        End If
    End Sub
    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If Not c_loading Then
            c_doc.Comment = txtComment.Text
        End If
    End Sub
    Private Sub chkEDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEDO.CheckedChanged
        If Not c_loading Then
            c_doc.IsEDO = chkEDO.Checked
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Set here and reset in Finally, so every exit, including the early Returns, releases the
        ' guard.
        If c_ignore Then Return
        c_ignore = True

        Try

            txtIN.Focus()
            Application.DoEvents()


            If c_doc.Save Then
                ' Computes wdcSum minus indSum plus this document's Summ for the linked return,
                ' rounded to 2 places. Example: 1000 − 1200 + 100 = −100, which is an excess of
                ' 100.00.
                Dim retsumm As Double = Database.Session.ExecuteScalar(String.Format("select round(wdcSum - indSum + {1}, 2) [sum] from WareIOJournal_VendorReturnsKFS where wdcID = {0}", CInt(Val(c_doc.GetEx("return", 0))), classSQLCollection.GetSQLLikeValue(c_doc.Summ)))

                If retsumm < 0 Then
                    ' Users with "buh_wrongsums" may confirm the excess. Everyone else is stopped.
                    ' In both cases the document is already saved, and leaving here keeps it saved
                    ' but not accepted.
                    If Rights.GetRight("buh_wrongsums") = "True" Then
                        If Not UI.QuestionImportant(String.Format("Сумма корректировочоных счетов-фактур по возврату не может превышать сумму возвратного исходного документа (превышение: {0:N2})", -retsumm)) Then
                            Return
                        End If
                    Else
                        UI.Error("Сумма корректировочных счетов-фактур по возврату не может превышать сумму возвратного исходного документа (превышение: " & FormatNumber(-retsumm) & ")")
                        Return
                    End If
                End If

                c_doc.Accept()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            ElseIf Database.Session.LastException IsNot Nothing Then
                UI.Error(Database.Session.LastException.Message)
            End If


        Catch ex As Exception
            UI.Error(ex.Message)
        Finally
            c_ignore = False
        End Try
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' Nothing is refreshed here. Control states change only when the document raises Locked or
        ' UnLocked.
        c_doc.UnAccept()
    End Sub

    Private Sub c_doc_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_doc.IsChanged
        ' Any property change re-checks whether Accept may be enabled.
        RefreshApplyButton()
    End Sub
    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub
    ''' <summary>
    ''' Runs inside Save. If the tax control fails, it reports the error and cancels. Otherwise it
    ''' writes the correction fields as extended strings, storing "0" and a fixed placeholder date
    ''' when unchecked, and the apply date, which becomes Nothing when unchecked.
    ''' </summary>
    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        txtIN.Focus()
        Application.DoEvents()

        If Not ctrlNalogs.SetData Then
            UI.Error(ctrlNalogs.LastError)
            cancel = True
        Else
            If chkCorrect.Checked Then
                c_doc.SetEx("correctid", numCorrect.Value)
                c_doc.SetEx("correctdate", calCorrect.Value.ToShortDateString)
            Else
                c_doc.SetEx("correctid", "0")
                c_doc.SetEx("correctdate", "01.01.1900")
            End If

            If calApply.Checked Then
                c_doc.ApplyDate = calApply.Value
            Else
                c_doc.ApplyDate = Nothing
            End If
        End If
    End Sub
    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

    Private Sub chkCorrect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCorrect.CheckedChanged
        ' Also fires while LoadInfo ticks the box, which enables the correction inputs before
        ' RefreshLockstate runs.
        numCorrect.Enabled = chkCorrect.Checked
        calCorrect.Enabled = chkCorrect.Checked
    End Sub

    Private Sub lnkReturn_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReturn.LinkClicked
        Dim frmr As New frmSelecrVendorReturn
        ' The picker is filtered by the current contract, and unlike a scan this path keeps the
        ' contract as it is.
        Dim si As frmSelecrVendorReturn.ReturnInfo = frmr.SelectReturn(c_doc.Contract)

        If Not si Is Nothing Then
            With c_doc
                .LinkEx = si.link
                .SetEx("return", si.id)

                .Link = si.doclastksf

                If .Link = Nothing Then
                    .Link = si.docguid
                End If

                .SetEx("sourceguid", si.docguid.ToString)
                .SetEx("sourceid", si.docid)
                .SetEx("sourcenumber", si.docnumber)
                .SetEx("sourcedate", si.docdate.ToShortDateString)
                .SetEx("sourcedocid", si.srcid)
                .SetEx("sourcedocguid", si.srcguid.ToString)

            End With

            RefreshLockstate()
            RefreshSource()
        End If
    End Sub

    Private Sub lnkSource_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSource.LinkClicked
        ' Opens the source invoice from the stored "sourceid". IsNew means no record exists for
        ' that ID.
        Dim doc As New ExternalDocuments(c_doc.GetEx("sourceid", 0))
        If Not doc.IsNew Then
            doc.OpenMe()
        Else
            UI.Error("Не верная ссылка на документ")
        End If


    End Sub

    Private Sub LnkKSF_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkKSF.LinkClicked

    End Sub

    ''' <summary>
    ''' Signature used to marshal BarcodeHandle through Invoke.
    ''' </summary>
    Private Delegate Sub BarodeCallback(ByVal e As GlobalBarcode.BarcodeDataEventArgs)
End Class
