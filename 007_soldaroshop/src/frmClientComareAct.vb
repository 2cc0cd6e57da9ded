' Shows one client reconciliation act (header, signer, per-contract balances) and lets the user
' post or unpost it, set its signer, print it and revert its acceptance by accounting. Open must
' run first: it stores the act in c_act, fills the header, control states, signer and grid, then
' docks the form in the primary MDI window. Each handler that changes or prints the act reloads it
' first, so checks of Outed and Completed see current data rather than the state shown when the
' form opened. DoOut, UnOut and UnMarkReturn are not followed by a repaint; the OutStateChanged
' and ReturnStateChanged handlers redraw the controls instead.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmClientComareAct
    ''' <summary>
    ''' Declared WithEvents so the act's state-change events reach the handlers below.
    ''' </summary>
    Private WithEvents c_act As ClientCompareActs
    ''' <summary>
    ''' c_act must be set before the loaders run, since each of them reads it.
    ''' </summary>
    Public Sub Open(ByVal a As ClientCompareActs)
        c_act = a
        Call LoadInfo()
        Call RefreshLockState()
        Call RefreshSigner()
        Call LoadItems()
        Me.MdiParent = soldaro.pos.Program.PrimaryWindow
        Me.Show()
    End Sub
    ''' <summary>
    ''' An empty signfio shows "не указан"; otherwise the name is followed by its basis: the charter
    ''' when signustav is "True" (also the default), else the power of attorney number and date,
    ''' with today's date used when signdocdate is missing.
    ''' </summary>
    Private Sub RefreshSigner()
        If c_act.GetEx("signfio", "") = "" Then
            lnkSigner.Text = "не указан"
        Else
            lnkSigner.Text = CStr(c_act.GetEx("signfio", ""))
            If c_act.GetEx("signustav", "True") = "True" Then
                lnkSigner.Text &= ", действующий на основании Устава"
            Else
                lnkSigner.Text &= ", действующий на основании доверенности №" & c_act.GetEx("signdoc", "") & " от " & CDate(c_act.GetEx("signdocdate", CStr(Today))).ToShortDateString
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts from everything hidden or disabled and then turns controls on by state. A posted act
    ''' gets the unpost button, enabled only while not completed, and printing; an unposted act gets
    ''' the post button and an editable signer. The return button depends only on Completed.
    ''' </summary>
    Private Sub RefreshLockState()
        btnToOut.Visible = False
        btnUnOut.Visible = False
        btnPrint.Enabled = False
        lnkSigner.Enabled = False
        btnReturn.Visible = False
        If c_act.Outed <> Nothing Then
            ' Outer is used as the key into ManagersService.Managers to show who posted the act.
            Label5.Text = c_act.Outed.ToString & ", " & ManagersService.Managers(c_act.Outer).FullName
            If c_act.Completed <> Nothing Then
                btnUnOut.Enabled = False
            Else
                btnUnOut.Enabled = True
            End If
            btnUnOut.Visible = True
            btnPrint.Enabled = True
        Else
            Label5.Text = "Нет"
            btnToOut.Visible = True
            lnkSigner.Enabled = True
        End If
        If c_act.Completed <> Nothing Then
            Label6.Text = c_act.Completed.ToString & ", " & ManagersService.Managers(c_act.Completer).FullName
            btnReturn.Visible = True
        Else
            Label6.Text = "Нет"
        End If
    End Sub
    ''' <summary>
    ''' The title carries the ID and, if present, the incoming number, e.g. ID 15 and InNumber "A-3"
    ''' give "Акт сверки №15 (A-3)".
    ''' </summary>
    Private Sub LoadInfo()
        Me.Text = "Акт сверки №" & c_act.ID & If(c_act.InNumber = "", "", " (" & c_act.InNumber & ")")
        Dim org As New Organisation(c_act.Firm, Nothing)
        lblOrg.Text = org.Name
        Dim cli As New Client(c_act.Client, Nothing)
        lblClient.Text = cli.Name
        Label8.Text = c_act.Begin.ToShortDateString & " - " & c_act.Ends.ToShortDateString
    End Sub
    Private Sub LoadItems()
        ' The act ID is appended to the procedure call text; each row read becomes one grid row.
        Dim sr As SessionReader = Program.Session.ExecuteReader("exec contract_actentry " & c_act.ID, False, Nothing)
        ' Finally closes the reader even if a cast fails partway, which leaves the grid partly
        ' filled.
        Try
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While sr.Read
            row = grdItems.DataRows.AddNew
            row.Cells("itmContract").Value = CInt(sr("contID"))
            row.Cells("itmName").Value = CStr(sr("contTitle"))
            row.Cells("itmInNumber").Value = CStr(sr("contInNumber"))
            row.Cells("itmClient").Value = CStr(sr("clName"))
            row.Cells("itmSaldoBegin").Value = CDbl(sr("bsaldoSumm"))
            row.Cells("itmIn").Value = CDbl(sr("inSumm"))
            row.Cells("itmOut").Value = CDbl(sr("outSumm"))
            ' Closing balance is opening plus incoming minus outgoing, e.g. 1000 + 250 - 400 =
            ' 850.
            row.Cells("itmSaldoEnd").Value = CDbl(sr("bsaldoSumm") + sr("inSumm") - sr("outSumm"))
            row.EndEdit()
        End While
        Finally
            sr.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub

    Private Sub btnToOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToOut.Click
        ' Reload catches a post made elsewhere since the form was drawn, so the act is not posted
        ' twice.
        c_act.Reload()
        If c_act.Outed <> Nothing Then
            Call RefreshLockState()
            UI.Warning("Акт сверки уже проведен", Nothing)
        ElseIf c_act.GetEx("signfio", "") = "" AndAlso Not UI.QuestionImportant("Вы действительно хотите провести акт без указания ответственного лица за подпись акта сверки со стороны контрагента?", Nothing) Then
            Exit Sub
        Else
            c_act.DoOut()
        End If
    End Sub

    Private Sub btnUnOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnOut.Click
        c_act.Reload()
        ' Acceptance by accounting is checked first, so an accepted act reports that error rather
        ' than the not-posted warning.
        If c_act.Completed <> Nothing Then
            Call RefreshLockState()
            UI.Error("Акт сверки принят бухгалтерией, отмена проведения не возможна", Nothing)
        ElseIf c_act.Outed = Nothing Then
            Call RefreshLockState()
            UI.Warning("Акт сверки еще не проведен", Nothing)
        ElseIf UI.Question("Вы действительно хотите снять с проведения акт сверки? Это приведет к аннулированию ранее сформированного акта.", Nothing) Then
            c_act.UnOut()
        End If
    End Sub

    Private Sub c_act_OutStateChanged() Handles c_act.OutStateChanged
        Call RefreshLockState()
    End Sub

    ''' <summary>
    ''' Printing is refused until the act is posted; the report gets a fixed receiver list built
    ''' from the grid's contracts.
    ''' </summary>
    Private Sub btnPrintFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFull.Click
        c_act.Reload()
        If c_act.Outed = Nothing Then
            Call RefreshLockState()
            UI.Warning("Акт сверки еще не проведен", Nothing)
            Exit Sub
        End If
        Dim r As New Reporting.frmReport
        Dim list As New List(Of soldaro.services.MailSettings.MailReceiver)
        ' Contacts of every contract in the grid are merged, skipping ones already collected, so a
        ' contact shared by several contracts appears once.
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            Dim id As Integer = CInt(row.Cells("itmContract").Value)
            Dim l As List(Of soldaro.services.MailSettings.MailReceiver) = Contract.GetContacts(id, New Integer() {3})
            For Each ms As soldaro.services.MailSettings.MailReceiver In l
                If CheckExistsContact(list, ms) = False Then
                    list.Add(ms)
                End If
            Next
        Next
        r.Receivers.AddRange(list)
        r.ReceiversFixed = True

        Dim cr As New Collection
        ' The same report file serves both prints; the "full" parameter is True here and False for
        ' the simple print.
        cr.Add(New Reporting.frmReport.ReportSettings.ReportParams("actid", c_act.ID))
        cr.Add(New Reporting.frmReport.ReportSettings.ReportParams("full", True))
        With r
            .LoadReport(".\reports\repClientCompareActPro.rpt", Program.Session, cr)
            .Text = "Акт сверки №" & c_act.ID & " от " & c_act.Date.ToShortDateString & " (" & Me.lblOrg.Text & ")"
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' A contact counts as already present only when both Address and Name match an existing entry.
    ''' </summary>
    Private Function CheckExistsContact(ByVal items As List(Of soldaro.services.MailSettings.MailReceiver), ByVal ms As soldaro.services.MailSettings.MailReceiver)
        For Each m As soldaro.services.MailSettings.MailReceiver In items
            If m.Address = ms.Address And m.Name = ms.Name Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same steps as the full print, with "full" set to False and no custom window title.
    ''' </summary>
    Private Sub btnSimplePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimplePrint.Click
        c_act.Reload()
        If c_act.Outed = Nothing Then
            Call RefreshLockState()
            UI.Warning("Акт сверки еще не проведен", Nothing)
            Exit Sub
        End If
        Dim r As New Reporting.frmReport
        Dim list As New List(Of soldaro.services.MailSettings.MailReceiver)
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            Dim id As Integer = CInt(row.Cells("itmContract").Value)
            Dim l As List(Of soldaro.services.MailSettings.MailReceiver) = Contract.GetContacts(id, New Integer() {3})
            For Each ms As soldaro.services.MailSettings.MailReceiver In l
                If CheckExistsContact(list, ms) = False Then
                    list.Add(ms)
                End If
            Next
        Next
        r.Receivers.AddRange(list)
        r.ReceiversFixed = True
        Dim cr As New Collection
        cr.Add(New Reporting.frmReport.ReportSettings.ReportParams("actid", c_act.ID))
        cr.Add(New Reporting.frmReport.ReportSettings.ReportParams("full", False))
        With r
            .LoadReport(".\reports\repClientCompareActPro.rpt", Program.Session, cr)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

    End Sub

    Private Sub lnkSigner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSigner.Click
        ' The signer can only change before posting; the label is redrawn only when the editor
        ' reports a save.
        c_act.Reload()
        If c_act.Outed <> Nothing Then
            Call RefreshLockState()
            UI.Warning("Акт сверки уже проведен.", Nothing)
            Exit Sub
        End If
        Dim f As New frmClientCompareActSigner()
        If f.Edit(c_act) Then Call RefreshSigner()
    End Sub

    Private Sub frmClientComareAct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The rights check sets only whether the return button is enabled; RefreshLockState
        ' controls its visibility.
        btnReturn.Enabled = Rights.GetRight("compare_ret") = "True"
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' Reverting acceptance is allowed only for an act that is still completed after reloading;
        ' ReturnStateChanged then redraws the controls.
        c_act.Reload()
        If c_act.Completed <> Nothing Then
            c_act.UnMarkReturn()
        Else
            UI.Error("Акт сверки еще не был принят бухгалтерией", Nothing)
            Call RefreshLockState()
        End If
    End Sub

    Private Sub c_act_ReturnStateChanged() Handles c_act.ReturnStateChanged
        RefreshLockState()
    End Sub
End Class
