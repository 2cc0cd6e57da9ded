' A modal dialog edits a leave request document. Edit loads the document's chain and its stored
' "mode", "begin", "end" and "reason" values into the controls, shows the form, and disposes it
' afterwards. Each later control change writes its value back to the document and saves it. After
' a successful save, the comment is refreshed from the definition's task description, and date
' changes also requery the remaining days. Controls stay editable only until the document is
' started, and btnSigned starts it only after its date checks pass.
Imports soldaro.core
Imports lordetra.ui
Imports System.Data.SqlClient

Public Class frmDocumentPersonalRest
    Private WithEvents c_doc As ext.Documents
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Remaining leave days returned by the stored procedure for the year of the stored begin date.
    ''' </summary>
    Private c_left As Integer = 0
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True only for an OK dialog result; the Finally disposes the form, so each instance
    ''' serves a single call.
    ''' </summary>
    Friend Function Edit(ByVal doc As ext.Documents) As Boolean
        c_doc = doc
        c_doc.FillChain()
        If c_doc.Chains.Count > 0 Then
            SignFlowControl1.SetDocument(c_doc)
        Else
            ' With no chain entries the sign-flow tab is hidden instead of being given the
            ' document.
            tapChain.PageVisible = False
        End If
        LoadInfo()
        RefreshLockState()
        ' Cleared only after LoadInfo, so the date and mode handlers don't save the values
        ' being loaded.
        c_loading = False
        Try
            Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        Finally
            Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Everything is locked first and unlocked only for an unstarted document; this runs after
    ''' loading and again on the started and accepted events.
    ''' </summary>
    Private Sub RefreshLockState()
        cmbMode.Enabled = False
        btnSigned.Visible = False
        calBegin.Enabled = False
        calEnd.Enabled = False
        txtReason.ReadOnly = True
        If Not c_doc.IsStarted Then
            cmbMode.Enabled = True
            btnSigned.Visible = True
            calBegin.Enabled = True
            calEnd.Enabled = True
            txtReason.ReadOnly = False
        End If
    End Sub
    Private Sub LoadInfo()
        lblManager.Text = pos.ManagersService.Managers(c_doc.Owner).Name
        ' Missing values get defaults written to the document but not saved here: mode 0, and
        ' begin and end both tomorrow (end is set only when begin is empty).
        If c_doc.GetEx("mode", "") = "" Then c_doc.SetEx("mode", 0)
        cmbMode.SelectedIndex = c_doc.GetEx("mode", "")
        If c_doc.GetEx("begin", "") = "" Then
            c_doc.SetEx("begin", Today.AddDays(1))
            c_doc.SetEx("end", Today.AddDays(1))
        End If
        calBegin.Value = c_doc.GetEx("begin", "")
        calEnd.Value = c_doc.GetEx("end", "")
        txtReason.Text = c_doc.GetEx("reason", "")
        RefreshRest()
    End Sub
    Private Sub RefreshTitle()
        ' The comment is rewritten and saved only when the description differs, avoiding a second
        ' save for edits that leave the title unchanged.
        Dim c_title As String = c_doc.GetDefintion.GetTaskDescription(c_doc)
        If c_title <> c_doc.Comment Then
            With c_doc
                .Comment = c_title
                If Not .Save Then UI.Error(program.Session.LastException)
            End With
        End If
    End Sub
    Private Sub RefreshRest()
        ' Apostrophes in the owner are doubled before being placed inside the quoted SQL literal;
        ' the year argument comes from the stored begin date, not the picker.
        c_left = program.Session.ExecuteScalar(String.Format("exec [dbo].[worktime_GetFreeOtpusk] '{0}', {1}", Replace(c_doc.Owner, "'", "''"), CDate(c_doc.GetEx("begin", "")).Year))
        lblLeft.Text = c_left
    End Sub
    Private Sub btnSigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSigned.Click
        ' Begin must be strictly later than the document date, so equal dates fall to the
        ' backdating error.
        If c_doc.Date < calBegin.Value Then
            Dim c_man As pos.Manager = pos.ManagersService.Managers(c_doc.Owner)
            ' Six whole months must have passed since the start of work. A missing "workfrom"
            ' falls back to 1900, which passes.
            ' Only mode "0", the first list item, is checked.
            If calBegin.Value < CDate(c_man.GetEx("workfrom", "01.01.1900")).AddMonths(6) And c_doc.GetEx("mode", "0") = "0" Then
                UI.Error("Вы не можете согласовать отпуск не отработав полных 6 месяцев")
            Else
                c_doc.StartDocument(True)
            End If
        Else
            UI.Error("Нельзя оформить отпуск/отгул задним числом")
        End If
    End Sub
    Private Sub calBegin_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calBegin.ValueChanged, calEnd.ValueChanged
        ' MinDate is reset first so that the new MaxDate (end of begin's year) and MinDate (begin)
        ' can be applied without clashing with the previous bounds.
        calEnd.MinDate = Windows.Forms.DateTimePicker.MinimumDateTime
        calEnd.MaxDate = "31.12." & calBegin.Value.Year
        calEnd.MinDate = calBegin.Value
        ' The count is inclusive: begin and end on the same day give 1; end before begin gives
        ' zero or less.
        Dim c_days As Integer = DateDiff(DateInterval.Day, calBegin.Value, calEnd.Value) + 1
        If c_days > 0 Then
            lblDays.Text = c_days & " дн."
        Else
            lblDays.Text = "Не верный интервал"
        End If
        If Not c_loading Then
            With c_doc
                ' Dates are stored as short date strings and read back through CDate in LoadInfo
                ' and RefreshRest.
                .SetEx("begin", calBegin.Value.ToShortDateString)
                .SetEx("end", calEnd.Value.ToShortDateString)
                If Not .Save Then
                    UI.Error(program.Session.LastException)
                Else
                    RefreshRest()
                    RefreshTitle()
                End If
            End With
        End If
    End Sub
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        If Not c_loading Then
            With c_doc
                ' Mode is stored as the list index, so list order decides which item the six-month
                ' check treats as "0".
                .SetEx("mode", cmbMode.SelectedIndex)
                If .Save Then
                    RefreshTitle()
                Else
                    UI.Error(program.Session.LastException)
                End If
            End With
        End If
    End Sub
    Private Sub c_doc_DocumentStarted(sender As ext.Documents) Handles c_doc.DocumentStarted
        RefreshLockState()
    End Sub
    Private Sub c_doc_DocumentStartError(e As ext.Documents.DocumentArgs) Handles c_doc.DocumentStartError
        ' A failed start only reports the errors; the lock state is left as it was.
        pos.frmCompleteErrors.ShowErrors(e.exceptions)
    End Sub

    Private Sub txtReason_TextChanged(sender As Object, e As EventArgs) Handles txtReason.TextChanged
        If Not c_loading Then
            With c_doc
                .SetEx("reason", txtReason.Text)
                If Not .Save Then
                    UI.Error(program.Session.LastException)
                Else
                    RefreshTitle()
                End If
            End With
        End If
    End Sub
    Private Sub c_doc_DocumentAccepted(e As ext.Documents.DocumentAcceptArgs) Handles c_doc.DocumentAccepted
        RefreshLockState()
    End Sub
End Class
