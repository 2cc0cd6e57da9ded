' Edits one reclamation record held in c_rec as a modal dialog. Edit fills the controls, loads the
' linked receipt entries and applies the user's rights, then returns True only when the dialog
' closes with OK. Every save path calls c_rec.Save, which raises PreSave. The form handles that
' event with SetData, which checks the input and copies it back into the record, or cancels the
' save. Workflow buttons (start work, cancel work, close) change the record's state, reload it and
' call RefreshInWorkState, which decides which controls are locked, shown or hidden.
Imports soldaro.services
Imports soldaro.services.Reporting
Imports soldaro.pos
Imports soldaro.store
Imports lordetra.ui

Public Class frmReclamation
    ''' <summary>
    ''' Declared WithEvents so that c_rec_PreSave can check and copy the form's data before each
    ''' save.
    ''' </summary>
    Private WithEvents c_rec As Reclamations
    ''' <summary>
    ''' Order matters: LoadLinks may re-enable numCount and btnInWork from the link count, so
    ''' SetRights runs after it to take those back when the user lacks the rights. Only
    ''' btnSave_Click sets DialogResult to OK, so closing any other way returns False.
    ''' </summary>
    Public Function Edit(ByVal rec As Reclamations) As Boolean
        c_rec = rec
        LoadInfo()
        LoadLinks()
        SetRights()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    ''' <summary>
    ''' Attachment container keyed by the record's GUID and shown by StoreContainerControl1.
    ''' </summary>
    Dim _cont As FileContainer
    Private Sub LoadInfo()
        With c_rec
            ' A record with ID 0 keeps the designer's window title.
            If .ID > 0 Then Text = "Рекламация №" & .ID
            _cont = New FileContainer(.GUID, 14)
            StoreContainerControl1.LoadContainer(_cont)
            txtArt.Text = .Art
            txtName.Text = .Name
            numCount.Value = .Count
            txtDescription.Text = .Description
            calDate.Value = .Date
            numCount.Value = .Count
            lblSalePrice.Text = FormatNumber(.SalePrice, 2)
            RefreshRealisation()
            ' The stored Installed value is used directly as the combo's index, and SetData writes
            ' the index back, so the combo's item order must match the stored values.
            cmbInstall.SelectedIndex = .Installed
            chkSTO.Checked = .IsSTO
            txtComplect.Text = .Complect
            txtGoodState.Text = .GoodState
            txtComment.Text = .Comment
            numCarRun.Value = .CarRun
            numGoodRun.Value = .GoodRun
            txtEngine.Text = .Engine
            txtEngineNum.Text = .EngineNumber
            txtVIN.Text = .VIN
            txtCasis.Text = .CasisNum
            txtRes.Text = .ComissionResult
            txtLicense.Text = .License
            ' Runs after the fields are filled, so its read-only and disabled states are the last
            ' word over what was just loaded.
            RefreshInWorkState()
            ' The count limit comes from the record's extra data; when it is missing or zero, the
            ' control keeps its designer maximum.
            If .GetEx("maxcount", 0) > 0 Then
                numCount.Maximum = CDbl(.GetEx("maxcount", 0))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Only disables or hides and never re-enables, so calling it again (LoadLinks does) is
    ''' harmless and still overrides any control that was enabled earlier.
    ''' </summary>
    Private Sub SetRights()
        If Rights.GetRight("reclam_vendorpart") <> "True" Then
            tapVendor.Visible = False
            btnInWork.Enabled = False
            btnAct.Enabled = False
            btnCloseIt.Enabled = False
        End If
        If Rights.GetRight("reclam_mainpart") <> "True" Then
            numCount.Enabled = False
            txtDescription.ReadOnly = True
            txtComplect.ReadOnly = True
            txtGoodState.ReadOnly = True
            calDate.Enabled = False
            cmbInstall.Enabled = False
            chkSTO.Enabled = False
            lnkClient.Enabled = False
            lnkClientChange.Enabled = False
            lnkRealisation.Enabled = False
            numCarRun.Enabled = False
            numGoodRun.Enabled = False
            txtEngine.ReadOnly = True
            txtEngineNum.ReadOnly = True
            txtVIN.ReadOnly = True
            txtCasis.ReadOnly = True
            txtRes.ReadOnly = True
            txtLicense.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Refreshes both the sale link and the client link and phone. When Client is 0, lnkClient
    ''' keeps its old text and only the phone label changes.
    ''' </summary>
    Private Sub RefreshRealisation()
        If c_rec.Realisation > 0 Then
            Dim o As New Order(c_rec.Realisation)
            lnkRealisation.Text = "Реализация №" & c_rec.Realisation & " от " & o.Date.ToShortDateString
        End If
        If c_rec.Client > 0 Then
            Dim c As New Client(c_rec.Client)
            lnkClient.Text = c.Name
            lblPhone.Text = c.Phone
        Else
            lblPhone.Text = "Не указан телефон"
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub cmbInstall_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInstall.SelectedIndexChanged
        ' The STO flag only applies when the item is installed (index above 0). SetData also
        ' forces IsSTO to False otherwise.
        chkSTO.Enabled = cmbInstall.SelectedIndex > 0
    End Sub
    ''' <summary>
    ''' All checks run before it returns, so every error shows at once. On any error it returns
    ''' False before touching c_rec, so the record is unchanged. Example: count 2 with a
    ''' 25-character description fails only the length check, and nothing is copied.
    ''' </summary>
    Private Function SetData() As Boolean
        Dim bError As Boolean = False
        errProv.Clear()
        If numCount.Value = 0 Then
            errProv.SetError(numCount, "Указано не верное количество")
            bError = True
        End If
        If txtDescription.TextLength < 30 Then
            errProv.SetError(txtDescription, "Не указано описание дефекта")
            bError = True
        End If
        If c_rec.Client = 0 Then
            errProv.SetError(lnkClientChange, "Не указано контактное лицо")
            bError = True
        Else
            Dim c As New Client(c_rec.Client)
            ' Allowed client types 1 and 3 match those offered by lnkClientChange's selector.
            If Not {1, 3}.Contains(c.Type) Then
                errProv.SetError(lnkClientChange, "Не верное контактное лицо." & vbNewLine & "Может быть сотрудник или физическое лицо")
                bError = True
            End If
            ' This uses the same control as the type check, so when both fail, this message
            ' replaces the earlier one.
            If c.Phone = "" Then
                errProv.SetError(lnkClientChange, "Указан контрагент без контактных данных")
                bError = True
            End If
        End If
        If bError Then Return False
        With c_rec
            .Date = calDate.Value
            .Art = txtArt.Text
            .Name = txtName.Text
            .Installed = cmbInstall.SelectedIndex
            .Count = numCount.Value
            If .Installed > 0 Then
                .IsSTO = chkSTO.Checked
            Else
                .IsSTO = False
            End If
            .Description = txtDescription.Text
            .Complect = txtComplect.Text
            .GoodState = txtGoodState.Text
            .Comment = txtComment.Text
            .CarRun = numCarRun.Value
            .GoodRun = numGoodRun.Value
            .Engine = txtEngine.Text
            .EngineNumber = txtEngineNum.Text
            .VIN = txtVIN.Text
            .CasisNum = txtCasis.Text
            .ComissionResult = txtRes.Text
            .License = txtLicense.Text
        End With
        Return True
    End Function

    ''' <summary>
    ''' Save triggers PreSave and so SetData. If it reports failure, the form stays open with the
    ''' error marks visible.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_rec.Save Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Unsaved records have no entries yet. Rebuilds the grid of linked receipt entries. Once any
    ''' entry exists, the count is locked and starting work becomes possible.
    ''' </summary>
    Private Sub LoadLinks()
        If c_rec.IsNew Or c_rec.ID = 0 Then Return
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from shop_ReclamationEntry where [reeReclamation] = " & c_rec.ID)
        grdItems.DataRows.Clear()
        While r.Read
            With grdItems.DataRows.AddNew
                .Cells("itmCont").Value = CInt(r("contID"))
                .Cells("itmDocument").Value = CStr(r("reeDocument") & " от " & CDate(r("reeDocumentDate")).ToShortDateString)
                .Cells("itmName").Value = CStr(r("reeName"))
                .Cells("itmCount").Value = CDbl(r("reeCount"))
                .Cells("itmPrice").Value = CDbl(r("reePrice"))
                .Cells("itmCode").Value = CStr(r("reeCode"))
                ' The vendor column is filled only when the query returns a vendor name.
                If Not IsDBNull(r("clName")) Then .Cells("itmVendor").Value = CStr(r("clName"))
                .EndEdit()
            End With
        End While
        r.Close()
        numCount.Enabled = grdItems.DataRows.Count = 0
        btnInWork.Enabled = grdItems.DataRows.Count > 0
        SetRights()
    End Sub

    ''' <summary>
    ''' Saves first so the record has an ID to link against. For code 500019, candidate documents
    ''' are limited to those whose XML directid matches the record's own directid extra value.
    ''' </summary>
    Private Sub btnDoLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDoLink.Click
        If c_rec.Save Then
            Dim l As New frmReclamationLink
            If c_rec.Code = 500019 Then
                l.SetCondition("and wdeEx.value('(data/directid)[1]', 'int') = " & CLng(Val(c_rec.GetEx("directid", ""))))
            End If
            If l.MakeLink(c_rec) Then
                LoadLinks()
            End If
        Else
            UI.Error("Не удалось выполнить предварительное сохранение.")
        End If
    End Sub

    Private Sub btnDeleteLinks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteLinks.Click
        If c_rec.IsNew Then Return
        If UI.Question("Вы действительно хотите удалить привязку к приходным документам?") = False Then Return
        ' Failure is detected through Session.LastException rather than a thrown exception. On
        ' success, the grid is reloaded and the count and start-work states are recomputed.
        Program.Session.Execute("delete from ReclamationEntry where [reeReclamation] = " & c_rec.ID)
        If Program.Session.LastException Is Nothing Then
            LoadLinks()
        Else
            UI.Error("Не удалось удалить привзяку: " & Program.Session.LastException.Message)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling here stops the save and switches to the main tab, where SetData placed its error
    ''' marks.
    ''' </summary>
    Private Sub c_rec_PreSave(ByRef cancel As Boolean) Handles c_rec.PreSave
        If SetData() = False Then
            cancel = True
            tabPrimary.SelectedTabPage = tapMain
        End If
    End Sub

    ''' <summary>
    ''' Saves first so the report gets a current ID. The report opens as a non-modal MDI child, so
    ''' this dialog stays open.
    ''' </summary>
    Private Sub btnPrintSopr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSopr.Click
        If c_rec.Save Then
            Dim f As New frmReport
            Dim p As New Collection
            p.Add(New frmReport.ReportSettings.ReportParams("recid", c_rec.ID))
            f.LoadReport(".\reports\repReclamationBase.rpt", Program.Session, p)
            f.Text = "Рекламация №" & c_rec.ID
            f.MdiParent = soldaro.pos.Program.PrimaryWindow
            f.Show()
        End If
    End Sub
    ''' <summary>
    ''' When InWork is set, the editable fields and the toolbar are locked, and the act and close
    ''' buttons appear; cancelling work stays possible until Closed is set. The else branch only
    ''' hides act and close, so fields locked earlier stay locked in this form after work is
    ''' cancelled. Closed or discarded records show the results tab. Nulled records disable saving,
    ''' printing and the workflow buttons.
    ''' </summary>
    Private Sub RefreshInWorkState()
        btnReturn.Visible = False
        ' Comparing with Nothing tests for the default value of the field's type, meaning the
        ' state was never set.
        If c_rec.InWork <> Nothing Then
            btnInWork.Visible = False
            If c_rec.Closed = Nothing Then
                btnReturn.Visible = True
            Else
                btnReturn.Visible = False
            End If
            ' btnInWork is always hidden here, so the separator goes only when cancelling is also
            ' unavailable, that is, once the record is closed.
            If Not btnInWork.Visible And Not btnReturn.Visible Then
                ToolStripSeparator3.Visible = False
            End If
            ToolStrip1.Enabled = False
            lnkRealisation.Enabled = False
            lnkClient.Enabled = False
            cmbInstall.Enabled = False
            txtDescription.ReadOnly = True
            txtComplect.ReadOnly = True
            txtGoodState.ReadOnly = True
            btnAct.Visible = True
            btnCloseIt.Visible = True
            numCarRun.Enabled = False
            numGoodRun.Enabled = False
            txtEngine.ReadOnly = True
            txtEngineNum.ReadOnly = True
            txtVIN.ReadOnly = True
            txtCasis.ReadOnly = True
            txtRes.ReadOnly = True
            txtLicense.ReadOnly = True
        Else
            btnAct.Visible = False
            btnCloseIt.Visible = False
        End If
        tapResults.Visible = False
        If c_rec.Closed <> Nothing Or c_rec.Discarded <> Nothing Then
            btnCloseIt.Visible = False
            tapResults.Visible = True
        End If
        If c_rec.IsNulled Then
            tapMain.Enabled = False
            tapVendor.Enabled = False
            btnSave.Enabled = False
            mnuPrint.Enabled = False
            btnInWork.Enabled = False
            btnCloseIt.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order after a successful save: already in work (silently ignored), nulled, no
    ''' client, no phone, then confirmation. Reload fetches the new InWork state before the controls
    ''' are refreshed.
    ''' </summary>
    Private Sub btnInWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInWork.Click
        If c_rec.Save() Then
            If c_rec.InWork = Nothing Then
                If c_rec.IsNulled Then
                    UI.Error("Аннулированную рекламацию невозможно запустить в работу")
                    Return
                End If
                If c_rec.Client = 0 Then
                    UI.Warning("Не указано контактное лицо.")
                    Return
                End If
                Dim c As New Client(c_rec.Client)
                If c.Phone = "" Then
                    UI.Warning("Не указан контактный телефон.")
                    Return
                End If

                If Not UI.Question("Вы действительно хотите запустить обработку рекламации в работу?") Then Return
                If c_rec.RunInwork() Then
                    c_rec.Reload()
                    RefreshInWorkState()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads without saving, so the checks use the stored state and any unsaved edits in the form
    ''' are discarded from c_rec. Closing is refused while a linked sale exists but nothing has been
    ''' sent to the vendor.
    ''' </summary>
    Private Sub btnCloseIt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseIt.Click
        c_rec.Reload()
        If c_rec.IsNulled Then
            UI.Error("Аннулированную рекламацию невозможно закрыть")
            Return
        End If
        If c_rec.Realisation > 0 And c_rec.Sended = Nothing Then
            UI.Error("Рекламационный товар не был отправлен поставщику. Закрыть рекламацию можно только после отправки поставщику.")
            Return
        End If

        Dim c As New frmReclamationClose
        Dim l As New List(Of Reclamations)
        l.Add(c_rec)
        ' The close dialog works on a list, so the single record is wrapped in one.
        If c.CloseReclamation(l) Then
            c_rec.Reload()
            RefreshInWorkState()

        End If
    End Sub

    ''' <summary>
    ''' Only sets the client ID on the record in memory; it is stored on the next save.
    ''' </summary>
    Private Sub lnkClientChange_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClientChange.LinkClicked
        Dim c As New frmClientSelect
        c.SetAllowedClientTypes(New Integer() {1, 3})
        Dim cc As Client = c.SelectClient()
        If Not cc Is Nothing Then
            c_rec.Client = cc.ID
            RefreshRealisation()
        End If
    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked
        If c_rec.Client > 0 Then
            Dim c As New Client(c_rec.Client)
            ' Refreshes afterwards so that a changed name or phone shows at once.
            If c.Edit() Then RefreshRealisation()
        End If
    End Sub

    Private Sub lnkRealisation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRealisation.LinkClicked
        If c_rec.Realisation > 0 Then
            Dim o As New Order(c_rec.Realisation)
            o.OpenMe()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as btnPrintSopr_Click, but this report takes its ID in a parameter named "rec"
    ''' instead of "recid".
    ''' </summary>
    Private Sub btnAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAct.Click
        If c_rec.Save() Then
            Dim f As New frmReport
            Dim p As New Collection
            p.Add(New frmReport.ReportSettings.ReportParams("rec", c_rec.ID))
            f.LoadReport(".\reports\repReclamationAct.rpt", Program.Session, p)
            f.Text = "Рекламация №" & c_rec.ID
            f.MdiParent = soldaro.pos.Program.PrimaryWindow
            f.Show()
        End If
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        If c_rec.Save() Then
            If c_rec.InWork = Nothing Then Return
            ' The rights check is passed the allowed value and a text naming this record, and
            ' anything other than "True" stops the cancellation.
            If Rights.GetRight("reclam_return", New String() {"True"}, "отмену обработки рекламации №" & c_rec.ID) <> "True" Then
                UI.Warning("У вас нет доступа на отмену обработки рекламации")
                Return
            End If
            If UI.Question("Вы действительно хотите отменить обработку рекламации?") = False Then Return
            If c_rec.ReturnInwork() Then
                c_rec.Reload()
                RefreshInWorkState()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A discarded record shows a refusal. Otherwise the order is looked up by the reclamation's
    ''' GUID, and its completed and locked flags are shown in words.
    ''' </summary>
    Private Sub LoadResult()
        If c_rec.Discarded <> Nothing Then
            lblResult.Text = "Отказ"
        Else
            Dim o As New Order(c_rec.GUID)
            lblResult.Text = "Подтвержден, реализация №" & o.ID & " от " & o.Date.ToShortDateString & ", " & If(o.Completed, "проведена", "не проведена") & _
                ", " & If(o.Locked, "отписана", "не отписана")
        End If
    End Sub

    Private Sub tabPrimary_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tabPrimary.SelectedPageChanging
        ' The result text is built only when the results tab is about to open, not when the form
        ' loads.
        If e.Page Is tapResults Then LoadResult()
    End Sub

    Private Sub frmReclamation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
