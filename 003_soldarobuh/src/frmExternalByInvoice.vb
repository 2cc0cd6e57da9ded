' Edits an external invoice document in a modal dialog, binding its number, dates, comment,
' contract and a linked incoming ware document to the form's controls. Edit fills the controls and
' lock state before clearing c_loading, so the change handlers only write back to the document
' after that first load. A ware document can be linked by picking it from a filtered list or by
' scanning a barcode while the form is open. Both paths end in FillByDocument, which copies header
' data and rebuilds the per-rate tax rows. Before each save, the PreSave handler pushes the tax
' rows and the apply date into the document.
Imports soldaro.shop
Imports soldaro.pos
Imports System.Windows.Forms
Imports taa.ui.UI
Imports DevExpress.XtraEditors

Public Class frmExternalByInvoice

#Region "API"
    ''' <summary>
    ''' Per-rate accumulator for FillByDocument: Sum is the gross total of lines at that rate, fe
    ''' the tax included in it, and Stavka the rate in percent.
    ''' </summary>
    Private Class NalogSum
        Public Sum As Double
        Public fe As Double
        Public Stavka As Double
    End Class
    ''' <summary>
    ''' WithEvents wires the IsChanged, Locked, UnLocked and PreSave handlers below to whichever
    ''' document Edit assigns.
    ''' </summary>
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Stays True until Edit has filled the controls, so values set by LoadInfo are not written
    ''' back through the change handlers.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which only btnSave_Click sets after a
    ''' successful save.
    ''' </summary>
    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc
        LoadInfo()
        RefreshContract()
        RefreshLockstate()

        ctrlNalogs.LoadDocument(c_doc)
        CtrlExternalAttachments1.SetDoc(c_doc)
        c_loading = False
        Return ShowDialog() = DialogResult.OK
    End Function
#End Region

#Region "Toolbar"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
#End Region

#Region "Barcode"
    Private Delegate Sub BarodeCallback(ByVal e As GlobalBarcode.BarcodeDataEventArgs)
    ''' <summary>
    ''' Marshals to the UI thread via Invoke when raised elsewhere. It handles codes of the form "I"
    ''' plus six hex digits as a ware document registration number; for example, I00001A parses to
    ''' 26.
    ''' </summary>
    Private Sub BarcodeHandle(ByVal e As GlobalBarcode.BarcodeDataEventArgs)
        If InvokeRequired Then
            Invoke(New BarodeCallback(AddressOf BarcodeHandle), e)
        Else
            ' An accepted document ignores scans.
            If c_doc.IsAccepted Then Exit Sub
            If (e.Barcode.StartsWith("I") And e.Barcode.Length = 7) Then
                Dim Num As Integer = 0
                Try
                    ' Mid is 1-based, so index 2 drops the leading "I". A non-hex tail leaves the
                    ' event unhandled.
                    Num = Integer.Parse(Mid(e.Barcode, 2), System.Globalization.NumberStyles.HexNumber)
                Catch ex As Exception
                    Exit Sub
                End Try

                ' Marked handled once the code parses, even if the document is then rejected as
                ' not completed or already linked.
                e.Handled = True
                Dim doc As New WareDocument(Num)
                If doc.IsCompleted = False Then
                    Warning("Выбранный приходный документ (рег. №" & CStr(doc.ID) & " ) еще не проведен.")
                    Exit Sub
                End If

                ' Any external document already linked to this ware document blocks the fill,
                ' including this one's own saved link.
                Dim c As Integer = Database.Session.ExecuteScalar("select count(*) from [dbo].[ExternalDocuments] where [indLink] = '" & doc.GUID.ToString & "'")
                If c = 0 Then
                    FillByDocument(doc)
                Else
                    Alert("Данный документ уже привязан к счет-фактуре")
                End If

            End If
        End If
    End Sub
#End Region

#Region "Модификация"
    Private Sub RefreshApplyButton()
        ' Re-evaluated on every IsChanged event as well as after edits in this form.
        btnAccept.Enabled = (c_doc.Number <> "") And c_doc.Summ > 0 And c_doc.Contract > 0
    End Sub
    Private Sub RefreshLockstate()
        RefreshApplyButton()
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted
        ' The enabled state depends only on the right's value being the string "True", not on the
        ' accepted state.
        btnUnAccept.Enabled = Rights.GetRight("buh_ext_return") = "True"
        lnkDocument.Enabled = Not c_doc.IsAccepted
        btnSave.Enabled = Not c_doc.IsAccepted
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        lnkContract.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
        calApply.Enabled = Not c_doc.IsAccepted
    End Sub
    Private Sub RefreshDoc()
        lnkDocument.Enabled = True
        ' An empty GUID means no linked document; lblDocSum then keeps whatever it showed before.
        If (c_doc.Link <> Guid.Empty) Then
            ' The type descriptor is looked up by the document type converted to a string key.
            Dim d As New WareDocument(c_doc.Link), t As WareIODocument = soldaro.shop.Program.WareIODocumentTypes(CStr(d.Type))
            lnkDocument.Text = t.Name & " №" & d.ExternalNumber & " от " & d.Date.ToShortDateString & " (рег. №" & d.ID & ")" 'новое отображение, 04.01.13

            lblDocSum.Text = FormatCurrency(d.Summ)
        Else
            lnkDocument.Text = "Не указан"
        End If
    End Sub
#Region "Договор"
    Private Sub RefreshContract()
        ' A contract ID of 0 or less means none. Clearing it also drops the ware document link,
        ' since documents are offered per contract.
        If c_doc.Contract > 0 Then
            Dim cnt As New Contract(c_doc.Contract), _
                cli As New Client(cnt.Client)
            lnkContract.Text = cnt.ID & IIf(cnt.InNumber <> "", " (" & cnt.InNumber & ")", "") & _
                " от " & cnt.Date.ToShortDateString & ", " & cli.Name & ", " & _
                "ИНН: " & cli.INN
            RefreshDoc()
        Else
            lnkContract.Text = "Не указан"
            c_doc.Link = Guid.Empty
            lnkDocument.Text = "Не указан"
            lnkDocument.Enabled = False
        End If
    End Sub
    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date
            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO

            ' Nothing for a Date is DateTime.MinValue, so an unset apply date leaves the box
            ' unchecked; PreSave maps unchecked back to Nothing.
            If Not .ApplyDate = Nothing Then
                calApply.Value = .ApplyDate
                calApply.Checked = True
            Else
                calApply.Checked = False
            End If

        End With
    End Sub
    Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim s As String = ""
        ' Builds a comma-separated ID list of external contract types, e.g. types 3 and 7 give
        ' "3,7". With none, "NULL" makes the IN filter match no rows.
        For Each t As ContractType In soldaro.shop.Program.ContractTypes
            If t.ContractApplication = ContractType.ContractApplications.External Then
                s &= IIf(s = "", "", ",") & t.ID
            End If
        Next
        If s = "" Then s = "NULL"

        Dim f As New frmSelectContract
        f.SetCondition("contType in (" & s & ")")
        Dim cont As Contract = f.SelectContract()
        If Not cont Is Nothing Then
            c_doc.Contract = cont.ID
            ' The old link is dropped because the linked document was chosen under the previous
            ' contract.
            c_doc.Link = Guid.Empty
            RefreshContract()
            RefreshDoc()
            RefreshApplyButton()
        End If
    End Sub
#End Region
#End Region

#Region "Проведение документа"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' On failure, the message of the session's last exception is shown and the dialog stays
        ' open.
        If c_doc.Save() Then
            DialogResult = DialogResult.OK
            Close()
        Else
            [Error](Database.Session.LastException.Message)
        End If
    End Sub
#End Region

#Region "События"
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
        ' Accept runs only if Save succeeds. Buttons are refreshed by the Locked and UnLocked
        ' handlers, not here.
        If c_doc.Save() Then c_doc.Accept()
    End Sub
    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnAccept()
    End Sub
    Private Sub c_doc_IsChanged(ByVal sender As Object, ByVal prop As System.String) Handles c_doc.IsChanged
        RefreshApplyButton()
    End Sub
    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub
    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Moving focus and pumping messages lets a control still being edited commit its value
        ' before SetData reads the tax rows.
        txtIN.Focus()
        Application.DoEvents()
        ' A SetData failure cancels the save and shows the control's error.
        If Not ctrlNalogs.SetData() Then
            [Error](ctrlNalogs.LastError)
            cancel = True
            Exit Sub
        End If
        If calApply.Checked Then
            c_doc.ApplyDate = calApply.Value
        Else
            c_doc.ApplyDate = Nothing
        End If


    End Sub
    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

#End Region

    ''' <summary>
    ''' FillByDocument runs with c_loading already False, so LoadInfo's control updates also pass
    ''' back through the change handlers with the same values.
    ''' </summary>
    Private Sub FillByDocument(ByVal doc As WareDocument)
        With Me.c_doc
            .Link = doc.GUID
            .Number = doc.ExternalNumber
            .Date = doc.Date
            .Contract = doc.Contract
            .Link = doc.GUID
        End With

        doc.FillItems()

        ctrlNalogs.ClearNalogs()
        Dim ns As New Collection
        ' The collection is keyed by the rate as a string, so each rate gets exactly one NalogSum.
        For Each el As WareDocumentsEntry In doc.Items
            If Not ns.Contains(CStr(el.Nalog)) Then
                Dim n As New NalogSum
                n.Stavka = el.Nalog
                ns.Add(n, CStr(el.Nalog))
            End If
            Dim t As NalogSum = ns(CStr(el.Nalog))
            ' Each line total is rounded to two places, away from zero, before it is added.
            t.Sum += Math.Round(el.Count * el.Price, 2, MidpointRounding.AwayFromZero)
            ' The included tax is the line total × rate/(rate+100), rounded per line. For example,
            ' 2 × 59 = 118 at rate 18 gives 118 × 18/118 = 18.
            t.fe += Math.Round(Math.Round(el.Count * el.Price, 2, MidpointRounding.AwayFromZero) * (el.Nalog / (el.Nalog + 100)), 2, MidpointRounding.AwayFromZero)
        Next
        For Each n As NalogSum In ns
            ' The first failing rate stops the loop, leaving earlier rows added and skipping the
            ' label and refresh steps.
            If Not ctrlNalogs.Add(n.Sum, n.Stavka, n.fe) Then
                [Error](Database.Session.LastException)
                Exit Sub
            End If
        Next

        lblDocSum.Text = FormatCurrency(doc.GetSumm)

        LoadInfo()
        RefreshContract()
        RefreshDoc()
    End Sub

    Private Sub lnkDocument_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDocument.LinkClicked
        Dim f As New frmWareIOInvoices
        ' Lists ware documents of the current contract that are not yet linked to any external
        ' document, plus the currently linked one, excluding type 13.
        f.SetCondition("(wdcContract = " & c_doc.Contract & " and (wdcGUID not in (select [indLink] from [dbo].[ExternalDocuments] where [indLink] is not null) or wdcGUID = '" & c_doc.Link.ToString & "') and wdcType not in (13))")
        Dim doc As WareDocument = f.SelectInvoice()
        If doc Is Nothing Then Exit Sub
        ' No duplicate-link check is needed here because the filter already excludes linked
        ' documents.
        If doc.IsCompleted = False Then
            Warning("Выбранный приходный документ еще не проведен.")
            Exit Sub
        End If

        FillByDocument(doc)
    End Sub

    Private Sub frmExternalByInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pairs with the AddHandler in Load, so the closed form stops receiving global scans.
        RemoveHandler GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle
    End Sub

    Private Sub frmExternalByInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle
    End Sub
End Class
