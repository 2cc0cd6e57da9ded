' A dialog edits a document that calls an employee in on their days off. It loads the employee,
' reason, pay mode and cost from the document's extended fields and lists that employee's weekend
' dates from a stored procedure. It writes the edits back just before each save. The selected
' employee is held in _man and is shared by the date list, the rate options and the pre-save
' handler. Once btnSigned validates and starts the document, RefreshLockState and RefreshStavka
' lock the fields.
Imports soldaro.pos, soldaro.services, taa.ui
Public Class frmDocumentTypeCallback

    ''' <summary>
    ''' Declared WithEvents so the ObjectPreSave and DocumentStarted handlers below are wired to
    ''' whichever document Edit binds.
    ''' </summary>
    Private WithEvents c_doc As documents.ext.Documents

    Private _man As Manager

    ''' <summary>
    ''' Returns True only for an OK dialog result; the Finally disposes the form, so each instance
    ''' serves one Edit call.
    ''' </summary>
    Public Function Edit(ByVal doc As documents.ext.Documents) As Boolean
        c_doc = doc
        LoadInfo()

        Try
            Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function

    Private Sub LoadInfo()

        ' Сотрудник
        If c_doc.GetEx("manager", "") <> "" Then
            ' The stored ID is text, so CInt throws if it is not numeric; _man must be set before
            ' loaddates, which returns nothing without it.
            _man = New Manager(CInt(c_doc.GetEx("manager", "")), Nothing)
            lnkManager.Text = _man.FullName
            Me.loaddates()
        Else
            lnkManager.Text = "Не указан"
        End If

        ' Цепочка согласования
        c_doc.FillChain()
        ' The approval tab is hidden when FillChain leaves no chain entries.
        If c_doc.Chains.Count > 0 Then
            SignFlowControl1.SetDocument(c_doc)
        Else
            tapChain.PageVisible = False
        End If

        ' Загружаем другие поля
        txtReason.Text = c_doc.GetEx("reason", "")

        ' Mode "1" is the fixed rate and "2" is a custom cost; any other value leaves both radio
        ' buttons as designed.
        If c_doc.GetEx("mode", "") = "1" Then
            rbtFixed.Checked = True
        ElseIf c_doc.GetEx("mode", "") = "2" Then
            rbtOther.Checked = True
            numCost.Value = CDec(c_doc.GetEx("cost", "0"))
        End If

        ' Runs after the mode is loaded so a checked fixed option can be cleared when no rate is
        ' stored.
        RefreshStavka()

        Me.Text = Me.Text + " №" & c_doc.ID
        Me.RefreshLockState()

    End Sub


    ''' <summary>
    ''' Locks everything first and unlocks only for a document not yet started; a started one shows
    ''' the saved dates text instead of the checklist.
    ''' </summary>
    Private Sub RefreshLockState()
        lstDates.Hide()
        lblDates.Hide()
        lnkManager.Enabled = False
        txtReason.ReadOnly = True

        btnSigned.Visible = False

        If c_doc.IsStarted Then
            lblDates.Show()
            lblDates.Text = c_doc.GetEx("dates", "")
        Else
            btnSigned.Visible = True
            lstDates.Show()
            lnkManager.Enabled = True
            txtReason.ReadOnly = False
        End If
    End Sub

    Private Sub loaddates()
        lstDates.Items.Clear()
        If _man IsNot Nothing Then
            ' Rows arrive in ReadWeekends, keyed by the manager ID and the document date.
            Program.Session.ExecuteReader(String.Format("exec dbo.worktime_GetWeekendsForCall {0}, '{1}'", _man.ID, c_doc.Date.ToShortDateString()), _
                                          AddressOf Me.ReadWeekends, 60)
            lstDates.Enabled = True
        Else
            lstDates.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The fixed option is enabled only for a positive stored rate; with rate 250 the label reads
    ''' 250 x 2 = 500, shown only with the right or for the current user's own record.
    ''' </summary>
    Private Sub RefreshStavka()

        rbtFixed.Enabled = False
        rbtOther.Enabled = False

        If _man IsNot Nothing Then
            Dim stavka As Double = CDbl(c_doc.GetEx("stavka", "0"))

            If stavka > 0 Then
                rbtFixed.Enabled = Not c_doc.IsStarted

                If Rights.GetRight("docf25_showstavka") = "True" OrElse _man.ID = ManagersService.CurrentManager.ID Then
                    rbtFixed.Text = String.Format("Стандартная рабочая ставка ({0:n} x 2 = {1:n} руб/час)", stavka, stavka * 2)
                End If
            Else
                If rbtFixed.Checked Then
                    ' Unchecking here keeps pre-save from writing mode 1 when there is no rate.
                    rbtFixed.Checked = False
                End If
            End If

            rbtOther.Enabled = Not c_doc.IsStarted
        End If

    End Sub

    Private Sub lnkManager_Click(sender As System.Object, e As System.EventArgs) Handles lnkManager.Click

        Dim sel As New frmManagerSelect
        ' Limits the selection to departments the SQL access check allows for the current user.
        sel.SetConditions("mngOtdel in (select otdID from Devision where [dbo].[mgroup_haveaccesscurrent](otdID, 8, getdate()) = 1)")
        Dim man = sel.SelectManager()

        If man IsNot Nothing Then
            _man = man
            ' Clears the saved dates so ReadWeekends does not pre-check the previous employee's
            ' days.
            c_doc.SetEx("dates", "")


            Dim stavka As Double = 0

            ' The lambda writes into stavka; it stays 0 when the query fails or returns no row.
            Program.Session.ExecuteReader(String.Format("exec dbo.corp_worktimehourcost {0}", _man.ID), _
                                          Sub(args As Services.Session.ReaderArgs)
                                              If args.IsOk Then
                                                  If args.Read() Then
                                                      stavka = args.Values("cost")
                                                  End If
                                              End If
                                          End Sub, 60)


            c_doc.SetEx("stavka", stavka)

            lnkManager.Text = _man.FullName
            Me.RefreshStavka()
            Me.loaddates()
        End If
    End Sub

    ''' <summary>
    ''' Runs before each Save and copies the controls into the fields only while the document is not
    ''' started.
    ''' </summary>
    Private Sub c_doc_ObjectPreSave(sender As soldaro.documents.ext.Documents, ByRef cancel As Boolean) Handles c_doc.ObjectPreSave
        If Not c_doc.IsStarted Then
            If _man IsNot Nothing Then
                c_doc.SetEx("manager", _man.ID)
                c_doc.SetEx("managername", _man.FullName)
            Else
                c_doc.SetEx("manager", "")
                c_doc.SetEx("managername", "")
            End If

            c_doc.SetEx("reason", txtReason.Text)

            If rbtFixed.Checked Then
                c_doc.SetEx("mode", 1)
                c_doc.SetEx("cost", "0")
            End If

            If rbtOther.Checked Then
                c_doc.SetEx("mode", 2)
                ' Convert.ToInt32 rounds a decimal to the nearest even integer, so 150.5 becomes
                ' 150 and 151.5 becomes 152.
                c_doc.SetEx("cost", Convert.ToInt32(numCost.Value))
            End If

            Dim sel As String = ""
            Dim sel2 As String = ""
            ' Checked items A and B give dates "A,B" and datess "'A','B'".
            For Each s As String In lstDates.CheckedItems
                sel = sel & If(sel = "", "", ",") & s
                sel2 = sel2 & If(sel2 = "", "", ",") & "'" & s & "'"
            Next
            c_doc.SetEx("dates", sel)
            c_doc.SetEx("datess", sel2)

            If _man IsNot Nothing Then
                ' The comment becomes the employee name, "на", and the dates, with the reason
                ' appended after a comma when present.
                c_doc.Comment = _man.Name & " на " & c_doc.GetEx("dates", "")
            Else
                c_doc.Comment = ""
            End If

            If txtReason.Text <> "" Then
                c_doc.Comment &= ", " & txtReason.Text
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' The Save result is ignored; the form closes either way.
        c_doc.Save(Nothing)
        Me.Close()
    End Sub

    Private Sub btnSigned_Click(sender As System.Object, e As System.EventArgs) Handles btnSigned.Click
        ' Saving first runs the pre-save handler, so the checks below read the values just
        ' entered.
        If c_doc.Save(Nothing) Then
            If c_doc.GetEx("manager", "") = "" Then
                UI.Warning("Не указан сотрудник вызываемый с выходного", Nothing)
                Exit Sub
            End If

            If c_doc.GetEx("dates", "") = "" Then
                UI.Warning("Не выбраны выходные дни для вызова сотрудника", Nothing)
                Exit Sub
            End If

            If c_doc.GetEx("reason", "") = "" Then
                UI.Warning("Не указана причина вызова с выходного дня", Nothing)
                Exit Sub
            End If

            ' The procedure returns true when the chosen dates overlap an existing call for the
            ' employee.
            If CBool(Program.Session.ExecuteScalar(String.Format("exec dbo.doc_25_checkdates {0}", c_doc.ID), False, Nothing)) Then
                UI.Warning("На выбранные даты уже имеются вызовы для данного сотрудника", Nothing)
                Exit Sub
            End If

            ' Добавляем в цепочку согласования сотрудника Если это не он сам
            Dim mngOwner As Manager = ManagersService.Managers(c_doc.Owner)
            If mngOwner.ID <> CInt(c_doc.GetEx("manager", "")) Then
                ' The employee is appended at the end of the chain, at position Count + 1; the
                ' document starts only if that succeeds.
                If c_doc.AddChain(CInt(c_doc.GetEx("manager", "")), c_doc.Chains.Count + 1) Then
                    c_doc.StartDocument(True)
                Else
                    UI.Error("Ошибка добавления цепочки", Nothing)
                End If
            Else
                c_doc.StartDocument(True)
            End If

        End If
    End Sub


    Private Sub rbtOther_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtOther.CheckedChanged
        ' The cost box is editable only for the custom mode on an unstarted document.
        numCost.Enabled = rbtOther.Checked And Not c_doc.IsStarted
    End Sub

    Private Sub c_doc_DocumentStarted(sender As soldaro.documents.ext.Documents) Handles c_doc.DocumentStarted
        ' Re-applies the locks after starting, because every editable control depends on
        ' IsStarted.
        RefreshLockState()
        RefreshStavka()
        numCost.Enabled = rbtOther.Checked And Not c_doc.IsStarted
    End Sub

    Private Sub ReadWeekends(ByVal e As soldaro.services.Session.ReaderArgs)
        If e.IsOk Then
            ' The saved dates are split so matching rows come back pre-checked; matching is by
            ' exact string, so CStr of wrtDate must equal the saved text.
            Dim dts As String() = c_doc.GetEx("dates", "").Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)

            lstDates.BeginUpdate()
            While e.Read
                lstDates.Items.Add(e.Values("wrtDate"))
                If dts.Contains(CStr(e.Values("wrtDate"))) Then
                    ' Count - 1 is the index of the item just added.
                    lstDates.SetItemChecked(lstDates.Items.Count - 1, True)
                End If
            End While
            lstDates.EndUpdate()
        End If
    End Sub

End Class
