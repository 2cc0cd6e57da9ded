Imports taa.ui

''' <summary>
''' Issues a payroll advance: a pre-payout correction (negative, as pre-payouts are) on the employee's
''' accrual for the period, made if missing, and unless paid outside the cash desk the cash-out (type 52)
''' linked to it. Whom (zp_getavans), for which periods (zp_avanslen) and with or without the cash desk
''' (zp_avanskarman) follow the user's rights.
''' </summary>
Public Class frmExCashAvance
    Public Function CreateNew() As Boolean
        ' zp_getavans: "no" refuses, "self" lists only the current user, "devision" only that
        ' user's division, "wh" divisions on the current warehouse; any other value lists every
        ' worker.
        Dim who = Rights.GetRight("zp_getavans"), cur = ManagersService.CurrentManager
        If who = "no" Then
            UI.Warning("Нет права на выдачу авансов", Nothing)
            Return False
        End If
        Dim wh = shop.DevisionServices.CurrentDevision.Warehouse
        For Each m As Manager In ManagersService.Managers
            If Not m.IsWorker Then Continue For
            ' And binds tighter than OrElse, so this reads (self and another ID) or (devision and
            ' another division).
            If who = "self" AndAlso m.ID <> cur.ID OrElse who = "devision" AndAlso m.Otdel <> cur.Otdel Then Continue For
            ' A worker with no division (Otdel 0) is dropped under "wh" before any Devision is
            ' loaded for it.
            If who = "wh" AndAlso (m.Otdel = 0 OrElse New shop.Devision(m.Otdel).Warehouse <> wh) Then Continue For
            cmbManager.Items.Add(m)
        Next
        cmbManager.DisplayMember = "FullName"
        ' The current user is preselected when listed; otherwise nothing is, and OK asks for a
        ' worker.
        cmbManager.SelectedItem = cmbManager.Items.Cast(Of Manager).FirstOrDefault(Function(m) m.ID = cur.ID)
        ' Months are counted as Year * 12 + Month, so March 2024 is 24291; months gives how many
        ' months past the current one each right allows.
        Dim n = Today.Year * 12 + Today.Month, months = New Dictionary(Of String, Integer) From {{"current", 0}, {"2months", 1}, {"3months", 2}}
        ' A zp_avanslen value not in the dictionary, such as "any", adds 100000 months, which in
        ' effect lifts the upper limit.
        Dim depth = Rights.GetRight("zp_avanslen"), last = n + If(months.ContainsKey(depth), months(depth), 100000)
        ' Only open periods, earliest first; the range starts at the current month, or at 0 for
        ' "any" to include past open periods. Example: "2months" in March 2024 gives 24291 to
        ' 24292, March and April.
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[FinancePeriod] where perClosed = 0 and perYear * 12 + perMonth between @p0 and @p1 order by perBegin", If(depth = "any", 0, n), last)
        While r.Read
            cmbPeriod.Items.Add(New FinancePeriod(r))
        End While
        r.Close()
        If cmbPeriod.Items.Count = 0 Then
            UI.Warning("Нет открытых периодов для выдачи аванса", Nothing)
            Return False
        End If
        ' The earliest open period is preselected.
        cmbPeriod.SelectedIndex = 0
        ' "True" lets the user choose; "NoCash" checks the box without enabling it here; other
        ' values keep the designer's state.
        Select Case Rights.GetRight("zp_avanskarman")
            Case "True" : chkNoCash.Enabled = True
            Case "NoCash" : chkNoCash.Checked = True
        End Select
        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub cmbPeriod_Format(sender As Object, e As ListControlConvertEventArgs) Handles cmbPeriod.Format
        e.Value = MonthName(e.ListItem.Month) & " " & e.ListItem.Year
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim m As Manager = cmbManager.SelectedItem, per As FinancePeriod = cmbPeriod.SelectedItem
        If m Is Nothing OrElse numSumm.Value <= 0 Then
            UI.Warning("Укажите сотрудника и сумму аванса", Nothing)
            Return
        End If
        ' The employee's accrual for the period is loaded, and made and saved first when missing,
        ' because the correction needs its ID.
        Dim fix As New shop.FinanceZPFixed(per.ID, m.ID)
        If fix.IsNew Then
            fix.Manager = m.ID : fix.Devision = m.Otdel : fix.Period = per.ID
            If Not fix.Save() Then
                UI.Error(PublicData.Session.LastException, Nothing)
                Return
            End If
        End If
        ' The advance is a negative, locked pre-payout correction; an empty comment becomes
        ' "Аванс".
        Dim c As New FinanceZPCorrect(0) With {.Fix = fix.ID, .Sum = -numSumm.Value, .IsPreout = True, .Locked = True, .Comment = If(txtComment.Text = "", "Аванс", txtComment.Text)}
        Dim q As New Specialized.StringCollection From {c.SaveSQL}
        If Not chkNoCash.Checked Then
            ' The cash-out (type 52) carries the same negative sum and links to the correction by
            ' its GUID; frmCashExAvanceEdit follows that link back.
            q.Add(New shop.CashOutputs(0) With {.Type = 52, .Summ = c.Sum, .Link = c.GUID, .Comment = m.FullName & ", аванс за " & MonthName(per.Month) & " " & per.Year}.SaveSQL)
        End If
        ' The correction and the optional cash-out are sent together; the accrual saved above
        ' stays even when this call fails.
        If PublicData.Session.ExecuteCollection(q, False) Then DialogResult = DialogResult.OK Else UI.Error(PublicData.Session.LastException, Nothing)
    End Sub
End Class
