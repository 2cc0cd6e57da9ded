' Edits an employment application document in a modal dialog. Edit attaches the document to the
' signing-flow and attachment controls, copies its extended fields into the inputs and shows the
' form. Input values go back into the document only in the ObjectPreSave handler, which the
' document raises through the WithEvents field. Starting requires a successful save, at least one
' attachment and a complete form. Once the document is started, the editing panels and action
' buttons are disabled or hidden.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports taa.ui

Public Class frmDocumentTypePersonalEnterWork

#Region "Variables"
    ''' <summary>
    ''' Declared WithEvents so the ObjectPreSave and DocumentStarted handlers below react to the
    ''' document being edited. Edit sets it before anything else reads it.
    ''' </summary>
    Private WithEvents c_doc As ext.Documents
#End Region

    ''' <summary>
    ''' Returns True only when the dialog ends with OK, and only btnSave sets OK after a successful
    ''' save; saving through btnClose still returns False. The form disposes itself in Finally, so
    ''' each instance serves a single Edit call.
    ''' </summary>
    Friend Function Edit(ByVal doc As soldaro.documents.ext.Documents) As Boolean
        TextServices.AddTextServices(txtFirst)
        TextServices.AddTextServices(txtSecond)
        TextServices.AddTextServices(txtLast)
        TextServices.AddTextServices(txtAddress)
        TextServices.AddTextServices(txtDolgn)

        c_doc = doc
        c_doc.FillChain()
        SignFlowControl1.SetDocument(c_doc)
        CtrlDocumentAttachments1.SetDocument(c_doc)
        LoadInfo()

        Try
            Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function

    Private Sub LoadInfo()
        ' The caption shows the document number and date, while the window title uses the internal
        ' ID.
        lblNumber.Text = c_doc.Number & " от " & c_doc.Date.ToShortDateString
        Me.Text = "Заявление о приеме №" & c_doc.ID

        Dim WorkerFirm As New soldaro.shop.Organisation(c_doc.Firm, Nothing)
        lblFirm.Text = WorkerFirm.Name

        With c_doc
            txtLast.Text = .GetEx("lastname", "")
            txtSecond.Text = .GetEx("secondname", "")
            txtFirst.Text = .GetEx("firstname", "")
            ' Missing dates default to today. The trial end defaults to three months ahead, so a
            ' form opened on 15 January with no stored value shows 15 April. Stored dates are
            ' short-date strings parsed back with CDate.
            calBirth.Value = CDate(.GetEx("birth", Today))
            txtPaspSerial.Text = .GetEx("paspserial", "")
            txtPaspNumber.Text = .GetEx("paspnumber", "")
            calPaspGet.Value = CDate(.GetEx("paspdate", Today))
            txtPaspGetter.Text = .GetEx("paspgetter", "")
            txtAddress.Text = .GetEx("address", "")
            txtPhone.Text = .GetEx("phone", "")
            txtINN.Text = .GetEx("inn", "")

            Call RefreshDevision()

            txtDolgn.Text = .GetEx("dolgn", "")
            ' Check boxes read stored "True"/"False" strings through implicit conversion. The
            ' trial box defaults to checked and the other to unchecked.
            chkAnsw.Checked = .GetEx("worker", "False")
            calBegin.Value = CDate(.GetEx("begin", Today))
            chkIsp.Checked = .GetEx("isp", "True")
            calTill.Value = CDate(.GetEx("isptill", Today.AddMonths(3)))

        End With
        ' The lock state is applied after the fields are filled and depends only on whether the
        ' document has started.
        Call RefreshLockState()
    End Sub

    ''' <summary>
    ''' A division of 0 or none stored means nothing is chosen. Otherwise the division is loaded,
    ''' then its warehouse, and the link shows "warehouse / division".
    ''' </summary>
    Private Sub RefreshDevision()
        If c_doc.GetEx("devision", 0) > 0 Then
            Dim ad_dev_obj As New soldaro.pos.Devision(c_doc.GetEx("devision", 0), Nothing)
            Dim ad_wh_obj As New soldaro.pos.Warehouse(ad_dev_obj.Warehouse, Nothing)
            lnkDevision.Text = ad_wh_obj.Name & " / " & ad_dev_obj.Name
        Else
            lnkDevision.Text = "не выбрано"
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' On failure the session's last exception is shown and the form stays open with the inputs
        ' intact.
        If c_doc.Save(Nothing) Then Me.DialogResult = Windows.Forms.DialogResult.OK : Me.Close() Else UI.Error(program.Session.LastException, Nothing)
    End Sub

    ''' <summary>
    ''' Derived values are built from trimmed names. For Ivanov, Petr, Sergeevich, fio is "Ivanov
    ''' Petr Sergeevich" and initials are "Ivanov P.S.". An empty first name gives "Ivanov .S."
    ''' because Mid returns an empty string. The division is not written here; lnkDevision_Click
    ''' stores it directly.
    ''' </summary>
    Private Sub c_doc_ObjectPreSave(sender As ext.Documents, ByRef cancel As Boolean) Handles c_doc.ObjectPreSave
        With c_doc
            .SetEx("lastname", txtLast.Text.Trim())
            .SetEx("secondname", txtSecond.Text.Trim())
            .SetEx("firstname", txtFirst.Text.Trim())
            .SetEx("fio", txtLast.Text.Trim() & " " & txtFirst.Text.Trim() & " " & txtSecond.Text.Trim())
            .SetEx("initials", txtLast.Text.Trim() & " " & Mid(txtFirst.Text.Trim(), 1, 1) & "." & Mid(txtSecond.Text.Trim(), 1, 1) & ".")
            .SetEx("birth", calBirth.Value.ToShortDateString())
            .SetEx("paspserial", txtPaspSerial.Text)
            .SetEx("paspnumber", txtPaspNumber.Text)
            .SetEx("paspdate", calPaspGet.Value.ToShortDateString())
            .SetEx("paspgetter", txtPaspGetter.Text.Trim)
            .SetEx("address", txtAddress.Text)
            .SetEx("phone", txtPhone.Text)
            .SetEx("dolgn", txtDolgn.Text)
            .SetEx("worker", chkAnsw.Checked)
            .SetEx("begin", calBegin.Value.ToShortDateString())
            .SetEx("isp", chkIsp.Checked)
            .SetEx("isptill", calTill.Value.ToShortDateString())
            .SetEx("inn", txtINN.Text.Trim())
            ' The comment reads back the initials value stored a few lines above.
            .Comment = .GetEx("initials", "") & " на должность " & txtDolgn.Text & ""
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The prompt appears only when the document reports changes. Declining closes without
        ' saving, and a failed save keeps the form open.
        If c_doc.Changed Then
            If UI.Question("Сохранить изменения в документе?", Nothing) Then
                If Not c_doc.Save(Nothing) Then UI.Error(program.Session.LastException, Nothing) : Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub lnkDevision_Click(sender As Object, e As EventArgs) Handles lnkDevision.Click
        Dim ffds As New soldaro.shop.frmDevisionSelect
        ' The filter strings limit the picker to active divisions and warehouses. Cancelling
        ' leaves the stored division unchanged.
        Dim dev As soldaro.shop.Devision = ffds.SelectDevision({"otdActive = 1", "whActive = 1"})
        If dev Is Nothing Then Exit Sub Else c_doc.SetEx("devision", dev.ID) : Call RefreshDevision()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The report is loaded by document ID, so the document is saved first to make it print the
        ' current inputs.
        If Not c_doc.Save(Nothing) Then UI.Error(program.Session.LastException, Nothing) : Exit Sub
        Dim rf As New soldaro.services.Reporting.ReportForm
        Dim ReportParams As New Collection
        ReportParams.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", c_doc.ID))
        With rf
            .LoadReport(".\reports\repDocuments_Doc0.rpt", program.Session, ReportParams)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Handles btnStart. The order is save, then the attachment check on the container keyed by the
    ''' GUID, then field checks. Every failing field is flagged at once instead of stopping at the
    ''' first.
    ''' </summary>
    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        If Not c_doc.Save(Nothing) Then UI.Error(program.Session.LastException, Nothing) : Exit Sub
        Dim ffc As New soldaro.store.FileContainer(c_doc.GUID, 9)
        If ffc.Files.Count = 0 Then
            UI.Warning("Распечатайте, подпишите, отсканируйте документы и приложите их как вложение к настоящему документу", Nothing)
            Exit Sub
        End If
        Dim erd As Boolean = False
        errprov.Clear()

        If txtFirst.Text = "" Then
            errprov.SetError(txtFirst, "Не указано имя нового сотрудника")
            erd = True
        End If
        If txtSecond.Text = "" Then
            errprov.SetError(txtSecond, "Не указано отчество нового сотрудника")
            erd = True
        End If
        If txtLast.Text = "" Then
            errprov.SetError(txtLast, "Не указана фамилия нового сотрудника")
            erd = True
        End If

        If txtINN.Text = "" Then
            errprov.SetError(txtINN, "Не указан ИНН")
            erd = True
        End If

        ' The 18th birthday must be today or earlier: born 31.12.2000 and checked on 01.01.2018
        ' is still under 18.
        If calBirth.Value.Date.AddYears(18) > Today Then
            errprov.SetError(calBirth, "Не верная дата рождения")
            erd = True
        End If

        If txtPaspSerial.Text = "" Then
            errprov.SetError(txtPaspSerial, "Не указана серия паспорта")
            erd = True
        End If

        If txtPaspNumber.Text = "" Then
            errprov.SetError(txtPaspNumber, "Не указан номер паспорта")
            erd = True
        End If

        ' A passport date equal to today counts as not entered, since loading uses today as the
        ' default.
        If calPaspGet.Value.ToShortDateString = Today.ToShortDateString Then
            errprov.SetError(calPaspGet, "Не указана дата выдачи паспорта")
            erd = True
        End If

        If txtPaspGetter.Text = "" Then
            errprov.SetError(txtPaspGetter, "Не указан орган выдачи паспорта")
            erd = True
        End If

        If txtAddress.Text = "" Then
            errprov.SetError(txtAddress, "Не указан адрес регистрации")
            erd = True
        End If

        ' The phone must be exactly 10 characters and start with 9. For example, "9161234567"
        ' passes, while "89161234567" fails on length.
        If Not txtPhone.TextLength = 10 Or Not txtPhone.Text.StartsWith("9") Then
            errprov.SetError(txtPhone, "Не верный номер телефона")
            erd = True
        End If

        ' The division is read as a string here. An empty result means it was never set.
        If c_doc.GetEx("devision", "") = "" Then
            errprov.SetError(lnkDevision, "Не указано подразделение работы")
            erd = True
        End If

        If txtDolgn.Text = "" Then
            errprov.SetError(txtDolgn, "Не указана должность")
            erd = True
        End If

        If erd Then Exit Sub

        ' After starting, the DocumentStarted handler reapplies the lock state.
        c_doc.StartDocument(True)
    End Sub

    ''' <summary>
    ''' Everything is hidden or disabled first and then re-enabled only for a document that has not
    ''' started. A started document therefore keeps only the close button and the signing and
    ''' attachment controls outside the two panels.
    ''' </summary>
    Private Sub RefreshLockState()
        btnStart.Visible = False
        btnPrint.Visible = False
        btnSave.Visible = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        sep1.Visible = False

        If Not c_doc.IsStarted Then
            btnSave.Visible = True
            sep1.Visible = True
            btnStart.Visible = True
            Panel2.Enabled = True
            Panel3.Enabled = True
            btnPrint.Visible = True
        End If
    End Sub

    Private Sub c_doc_DocumentStarted(sender As ext.Documents) Handles c_doc.DocumentStarted
        RefreshLockState()
    End Sub
End Class
