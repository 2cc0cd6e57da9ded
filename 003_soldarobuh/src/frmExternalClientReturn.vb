' Edits an external return document in a modal dialog. Edit copies the document's fields into the
' controls, fills the labels, sets button states, loads the tax control and attachments, and then
' returns whether the dialog closed with OK. While the form is open it listens to the global
' barcode filter. A scanned return code links a completed ware document, saves it, fills the tax
' rows through a stored procedure and stores the totals. Before each save, PreSave copies the
' edited values into the document.
Imports taa.ui

Public Class frmExternalClientReturn
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Starts True so that the number typed in by LoadInfo is not written back; Edit clears it just
    ''' before showing the dialog.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Used by BarcodeHandle to call itself again on the form's thread.
    ''' </summary>
    Private Delegate Sub BarodeCallback(ByVal e As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)

    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean

        c_doc = doc
        LoadInfo()

        RefreshDoc()
        ctrlNalogs.toolEditor.Visible = False

        RefreshLockstate()
        ctrlNalogs.LoadDocument(c_doc)
        RefreshApplyButton()

        CtrlExternalAttachments1.SetDoc(c_doc)

        c_loading = False
        Return Me.ShowDialog = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub BarcodeHandle(ByVal e As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)
        ' Barcode events can come from another thread, so the call is handed to the UI thread and
        ' this call returns.
        If Me.InvokeRequired Then
            Dim d As New BarodeCallback(AddressOf BarcodeHandle)
            Me.Invoke(d, New Object() {e})
            Exit Sub
        End If

        ' Example: a 17-character code that starts with RETSF gives characters 7 to 13 (Mid counts
        ' from 1) as the registration number. Character 6 and characters 14 to 17 are not read.
        If e.Barcode.StartsWith("RETSF") And e.Barcode.Length = 17 Then
            Dim id As Integer = 0
            Try
                id = Integer.Parse(Mid(e.Barcode, 7, 7))
            Catch ex As Exception
                ' A number that does not parse leaves the event unhandled.
                Exit Sub
            End Try
            ' Marked as handled before the completion check, so a return that is not yet posted
            ' still uses up the scan.
            e.Handled = True

            Dim doc As New soldaro.shop.WareDocument(id, Nothing)
            If Not doc.IsCompleted Then
                UI.Warning("Выбранный возвратный документ (рег. №" & doc.ID & " ) еще не проведен.", Nothing)
                Exit Sub
            End If

            ' Counts the external documents already tied to this ware document's GUID. Scanning
            ' the return already linked here also counts as taken and gives the alert.
            Dim c As Integer = Database.Session.ExecuteScalar("select count(*) from [dbo].[ExternalDocuments] where [indLink] = '" & doc.GUID.ToString & "'", False, Nothing)
            If c = 0 Then
                With c_doc
                    .Contract = doc.Contract
                    .Link = doc.GUID

                    ' The first save stores the contract and link so the procedure can fill taxes
                    ' for c_doc.ID. After the control reloads, the second save stores the sum and
                    ' tax totals.
                    If .Save(Nothing) Then
                        Database.Session.Execute("exec dbo.buh_ExternalFillNalogByWareDoc " & c_doc.ID & ", " & doc.ID, False, Nothing)
                        Me.ctrlNalogs.LoadDocument(c_doc)

                        .Summ = Me.ctrlNalogs.GetSum
                        .Nalog = Me.ctrlNalogs.GetNalogSum
                        .Save(Nothing)
                    End If

                    LoadInfo()

                    RefreshApplyButton()
                    RefreshDoc()
                End With
            Else
                UI.Alert("Данный возврат уже привязан.", Nothing)
            End If
        End If
    End Sub

    Private Sub RefreshApplyButton()
        ' Example: number "15" with a sum of 0 keeps Accept disabled until a scan sets a positive
        ' sum.
        btnAccept.Enabled = c_doc.Number <> "" And c_doc.Summ > 0 And c_doc.Contract > 0
    End Sub

    Private Sub RefreshLockstate()
        RefreshApplyButton()
        btnAccept.Visible = Not c_doc.IsAccepted
        btnUnAccept.Visible = c_doc.IsAccepted

        ' Unaccept is enabled when the right's value is the exact string "True".
        btnUnAccept.Enabled = soldaro.pos.Rights.GetRight("buh_ext_return") = "True"
        btnSave.Enabled = Not c_doc.IsAccepted
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
        calApply.Enabled = Not c_doc.IsAccepted
    End Sub

    Private Sub RefreshDoc()

        If c_doc.Link <> Nothing Then

            Dim d As New soldaro.shop.WareDocument(c_doc.Link, Nothing)

            ' The document type is looked up by its numeric type converted to a string key.
            Dim w_doc_type As soldaro.shop.WareIODocument = soldaro.shop.Program.WareIODocumentTypes(CStr(d.Type))
            Me.lblDocument.Text = w_doc_type.Name & " №" & d.ExternalNumber & " от " & d.Date.ToShortDateString & " (рег. №" & d.ID & ")"

            Dim f_contract As New shop.Contract(c_doc.Contract, Nothing)
            ' The contract's own number is added in parentheses only when it is not empty.
            Me.lblContract.Text = f_contract.GetDefinition.Name & " №" & f_contract.ID & If(f_contract.InNumber <> "", " (" & f_contract.InNumber & ")", "") & " от " & f_contract.Date.ToShortDateString
        Else
            Me.lblDocument.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        With c_doc
            txtIN.Text = .Number
            calDate.Text = .Date
            txtComment.Text = .Comment
            chkEDO.Checked = .IsEDO

            ' An empty apply date leaves the picker unchecked, and PreSave maps an unchecked
            ' picker back to Nothing.
            If .ApplyDate <> Nothing Then
                calApply.Value = .ApplyDate
                calApply.Checked = True
            Else
                calApply.Checked = False
            End If
        End With
    End Sub

    Private Sub frmExternalByInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Takes the form off the shared barcode event so that scans stop reaching a closed form.
        RemoveHandler soldaro.pos.GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle
    End Sub

    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub

    Private Sub frmExternalByInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler soldaro.pos.GlobalBarcode.OnBarcodeFiltering, AddressOf BarcodeHandle

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_doc.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' A failed save shows the session's last exception and keeps the form open.
            UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Accept runs only after a successful save, which includes the PreSave checks.
        If c_doc.Save(Nothing) Then c_doc.Accept()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnAccept()
    End Sub

    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Moving focus and pumping messages lets the control being edited finish its edit before
        ' the values are read.
        txtIN.Focus()
        Windows.Forms.Application.DoEvents()

        ' If the tax data is rejected, the save is cancelled and the typed date, comment, EDO mark
        ' and offset date are not copied into the document.
        If Not ctrlNalogs.SetData() Then
            UI.Error(ctrlNalogs.LastError, Nothing)
            cancel = True
        Else
            c_doc.Date = calDate.Value
            c_doc.Comment = txtComment.Text
            c_doc.IsEDO = chkEDO.Checked
            If calApply.Checked Then
                c_doc.ApplyDate = calApply.Value
            Else
                c_doc.ApplyDate = Nothing
            End If
        End If
    End Sub

    Private Sub txtIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIN.TextChanged
        If c_loading Then Exit Sub
        ' The number is copied at once, unlike the other fields, so that Accept's enabled state
        ' follows the typing.
        c_doc.Number = txtIN.Text
        RefreshApplyButton()
    End Sub
End Class
