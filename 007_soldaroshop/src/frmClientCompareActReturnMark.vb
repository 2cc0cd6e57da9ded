' Shows one account reconciliation act (firm, client, period and per-contract balances) in a modal
' dialog and lets the user record that the act came back. Open checks a user right, stores the act
' in c_act, fills the header, issue state, signer text and grid rows, and then shows the dialog.
' The OK button calls MarkReturn and closes the dialog only if the act then reports a completion
' value.
Imports lordetra.ui
Imports soldaro.pos

Public Class frmClientCompareActReturnMark
    Dim WithEvents c_act As ClientCompareActs

    Public Sub Open(ByVal a As ClientCompareActs)
        ' Only a right value of exactly "True" passes; otherwise nothing is loaded and the dialog
        ' never opens.
        If Rights.GetRight("compare_signmark") <> "True" Then UI.Warning("Нет доступа") : Exit Sub

        c_act = a
        LoadInfo()
        RefreshLockState()
        RefreshSigner()
        LoadItems()

        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)

    End Sub

    Private Sub RefreshSigner()
        If c_act.GetEx("signfio", "") = "" Then
            lnkSigner.Text = "не указан"
        Else
            lnkSigner.Text = CStr(c_act.GetEx("signfio", ""))

            Dim ustav As String = CStr(c_act.GetEx("signustav", "True"))
            ' A missing signustav counts as "True", so charter wording is the default; a missing
            ' document date falls back to today.
            If ustav = "True" Then lnkSigner.Text &= ", действующий на основании Устава" Else _
            lnkSigner.Text &= ", действующий на основании доверенности №" & CStr(c_act.GetEx("signdoc", "")) & " от " & CDate(c_act.GetEx("signdocdate", Today)).ToShortDateString
        End If
    End Sub

    Private Sub RefreshLockState()
        lnkSigner.Enabled = False
        ' An act with an Outed value is shown as issued, with that value and the full name of the
        ' manager in Outer, and its signer link stays disabled.
        If c_act.Outed <> Nothing Then
            Label5.Text = c_act.Outed.ToString & ", " & ManagersService.Managers(c_act.Outer).FullName
        Else
            Label5.Text = "Нет"
            lnkSigner.Enabled = True
        End If

    End Sub

    Private Sub LoadInfo()
        Me.Text = "Акт сверки №" & CStr(c_act.ID) & If(c_act.InNumber = "", "", " (" & c_act.InNumber & ")")

        Dim firm As New Organisation(c_act.Firm) : lblOrg.Text = firm.Name
        Dim cl As New Client(c_act.Client) : lblClient.Text = cl.Name

        Label8.Text = c_act.Begin.ToShortDateString & " - " & c_act.Ends.ToShortDateString
    End Sub

    Private Sub LoadItems()
        Dim er As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec contract_actentry " & c_act.ID)

        Me.grdItems.DataRows.Clear()
        While er.Read
            Dim row As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            row.Cells("itmContract").Value = CInt(er("contID"))
            row.Cells("itmInNumber").Value = CStr(er("contInNumber"))
            row.Cells("itmSaldoBegin").Value = CDbl(er("bsaldoSumm"))
            row.Cells("itmIn").Value = CDbl(er("inSumm"))
            row.Cells("itmOut").Value = CDbl(er("outSumm"))
            ' Closing balance is opening plus in minus out, e.g. 100 + 50 − 30 = 120.
            row.Cells("itmSaldoEnd").Value = CDbl(er("bsaldoSumm") + er("inSumm") - er("outSumm"))
            row.EndEdit()

        End While
        er.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        c_act.MarkReturn()
        ' Success is judged by Completed being set after MarkReturn; on failure the dialog stays
        ' open.
        If c_act.Completed <> Nothing Then Me.DialogResult = DialogResult.OK : Me.Close() Else UI.Error("Не удалось установить отметку о получении.")
    End Sub
End Class
