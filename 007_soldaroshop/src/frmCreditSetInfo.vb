' Collects and stores the credit-sale details of an Order (credit program, down payment, term,
' overpayment, contract number, client name and birth date) and can print a fiscal receipt for the
' down payment. SetData keeps the order, fills the controls through LoadInfo and shows the form
' modally. btnOK_Click validates through CheckData and then writes the values back to the order
' and saves it. btnPrintKKM_Click is usable only for a completed order that has no CashRecords row
' yet. It sends a sale for the down payment to the workstation's KKM and then inserts that row.
Imports lordetra.ui

Public Class frmCreditSetInfo
    ' Кассовая информация при проведении реализации по кредиту
    Public Sub New()

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        ' Добавляет какой-либо инициализирующий код после вызова функции InitializeComponent().

    End Sub
    ''' <summary>
    ''' The order passed to SetData. Every handler reads and writes its extra values through
    ''' GetEx/SetEx, so SetData must run before the form is shown.
    ''' </summary>
    Private c_order As Order
    ''' <summary>
    ''' The balance loaded by LoadMaxPV. CheckData compares the down payment against it only when
    ''' rbtCredit is selected.
    ''' </summary>
    Private c_maxincredit As Double = 0
    ''' <summary>
    ''' Shows the selected program as "client name / program title" and bounds numPV by the order
    ''' sum. For example, with a sum of 50000 and MinPercent 20, numPV ranges from 10000 to 50000.
    ''' With no program stored, the bounds stay unchanged.
    ''' </summary>
    Private Sub RefreshCP()
        Dim cp As Integer = c_order.GetEx("creditprogram", 0)
        If (cp > 0) Then
            Dim ccp As New CreditPrograms(cp, Nothing)
            Dim ccon As New Contract(ccp.Contract, Nothing)
            Dim cClient As New Client(ccon.Client, Nothing)
            lnkCreditProgram.Text = cClient.Name & " / " & ccp.Title
            numPV.Maximum = c_order.GetSumm
            numPV.Minimum = numPV.Maximum * ccp.MinPercent / 100
        Else
            lnkCreditProgram.Text = "не указана"
        End If
    End Sub
    ''' <summary>
    ''' A zero or negative balance disables the rbtCredit option and hides the balance label.
    ''' Otherwise the label shows the balance with two decimals.
    ''' </summary>
    Private Sub LoadMaxPV()
        c_maxincredit = DatabaseServices.IsNull(Program.Session.ExecuteScalar("select [pioBalance] from [dbo].[shop_ContractBalance] where [pioContract] = 602", False, Nothing), 0)
        If (c_maxincredit <= 0) Then
            rbtCredit.Enabled = False
            lblMaxBalanced.Hide()
        Else
            lblMaxBalanced.Text = ", доступно " & FormatNumber(c_maxincredit, 2)
        End If
    End Sub
    ''' <summary>
    ''' RefreshCP runs first so numPV already has its bounds before the stored down payment is
    ''' assigned.
    ''' </summary>
    Private Sub LoadInfo()
        RefreshCP()
        LoadMaxPV()
        With c_order
            txtClient.Text = .GetEx("creditFIO", "")
            Dim c_cli As New Client(c_order.Getter, Nothing)
            ' The stored credit name wins, and the name of the order's Getter client is used only
            ' when none was saved.
            If txtClient.Text = "" Then
                txtClient.Text = c_cli.Name
            End If
            ' Assigning a value outside numPV's Minimum..Maximum throws for a NumericUpDown. The
            ' empty Catch leaves the control at its current value in that case.
            Try
                numPV.Value = .GetEx("creditPV", numPV.Minimum)
            Catch ex As Exception
            End Try
            If .GetEx("creditPVinCredit", "") = "True" Then
                rbtCredit.Checked = True
            End If
            btnPrintKKM.Enabled = False
            ' A completed order is read-only here. Printing becomes possible only when no cash
            ' record is linked to the order's GUID yet.
            If .Completed Then
                pnlPrimary.Enabled = False
                btnOK.Enabled = False
                Dim cash As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & c_order.GUID.ToString & "'", False, Nothing)
                If cash = 0 Then btnPrintKKM.Enabled = True
            End If

            ' The date 01.01.1900 is the fallback for a missing birth date, and CheckData treats
            ' the year 1900 as not entered.
            calBirth.Value = .GetEx("creditBirth", "01.01.1900")
            numLen.Value = .GetEx("creditlen", 1)
            numOverPay.Value = .GetEx("creditoverpay", 0)
            txtKD.Text = .GetEx("creditKD", "")
        End With
    End Sub
    ''' <summary>
    ''' Returns True only if btnOK_Click or btnPrintKKM_Click closed the form with DialogResult.OK.
    ''' </summary>
    Public Function SetData(ByRef ord As Order) As Boolean
        c_order = ord
        LoadInfo()
        Return (Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK)
    End Function

    ''' <summary>
    ''' Stores the new program ID immediately, even if the form is later cancelled, and then
    ''' refreshes the label and the numPV bounds.
    ''' </summary>
    Private Sub lnkCreditProgram_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCreditProgram.LinkClicked
        Dim osd As New frmCreditSelectProgram
        Dim cp As CreditPrograms = osd.SelectProgram(c_order, "")
        If Not cp Is Nothing Then
            c_order.SetEx("creditprogram", cp.ID)
            RefreshCP()
        End If
    End Sub
    ''' <summary>
    ''' Collects all field errors into the error provider before returning. A missing program
    ''' returns at once, because the other checks need it.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim nee_error As Boolean = False
        Dim cp As Integer = c_order.GetEx("creditprogram", 0)
        If (cp = 0) Then
            errorprov.SetError(lnkCreditProgram, "Не указана кредитная программа")
            nee_error = True
            Return False
        End If
        Dim ccp As New CreditPrograms(cp, Nothing)

        Dim ordsum As Double = c_order.GetSumm()
        ' The credited amount is the order sum minus the down payment, and it must not exceed the
        ' program's MaxSumm.
        If ordsum - numPV.Value > ccp.MaxSumm Then
            errorprov.SetError(lnkCreditProgram, "Указанная кредитная программа не допускает такие суммы кредита")
            nee_error = True
        End If
        ' Exceeding the available balance is only a warning, and the user may continue by
        ' answering yes.
        If rbtCredit.Checked And numPV.Value > c_maxincredit Then
            If Not UI.Question("Вы указали сумму п/в больше, чем доступно. Продолжить?", Nothing) Then
                nee_error = True
            End If
        End If
        ' The ratio is rounded to two decimals before scaling, so the percent is whole. For
        ' example, 9800 of 50000 gives 0.196, which rounds to 0.20 and becomes 20.
        Dim minpv As Double = Math.Round(numPV.Value / ordsum, 2) * 100
        If minpv < ccp.MinPercent Then
            errorprov.SetError(numPV, "Недопустимый первоначальный взнос")
            nee_error = True
        End If

        ' The term must be greater than 1.
        If numLen.Value <= 1 Then
            errorprov.SetError(numLen, "Не указан срок на который оформлен кредит")
            nee_error = True
        End If

        If calBirth.Value.Year = 1900 Then
            errorprov.SetError(calBirth, "Не указана дата рождения клиента")
            nee_error = True
        End If

        ' The contract number needs at least 5 characters here. The print path needs only 3
        ' characters after trimming.
        If txtKD.TextLength < 5 Then
            errorprov.SetError(txtKD, "Не указан номер оформленного кредитного договора")
            nee_error = True
        End If

        Return Not nee_error
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If CheckData() Then
            Dim ccp As New CreditPrograms(c_order.GetEx("creditprogram", 0), Nothing)
            Dim con As New Contract(ccp.Contract, Nothing)
            With c_order
                ' The order's client and contract are replaced with those of the credit program's
                ' contract.
                .Client = con.Client
                .Contract = con.ID
                .SetEx("creditPVinCredit", rbtCredit.Checked)
                .SetEx("creditFIO", txtClient.Text)
                .SetEx("creditPV", numPV.Value)
                .SetEx("creditlen", numLen.Value)
                .SetEx("creditoverpay", numOverPay.Value)
                .SetEx("creditKD", txtKD.Text)
                .SetEx("creditBirth", calBirth.Value.ToShortDateString)
                ' The form closes only after a successful save. A failed save leaves all entered
                ' values on screen so the user can retry.
                If .Save(Nothing) Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    UI.Error("Данные указана верно, но не удалось сохранить изменения. Повторите попытку позднее.", Nothing)
                End If

            End With
        End If
    End Sub

    Private Sub btnPrintKKM_Click(sender As Object, e As EventArgs) Handles btnPrintKKM.Click
        If (numPV.Value = 0) Then
            UI.Warning("Не указана сумма первоначального взноса.", Nothing)
            Exit Sub
        End If
        ' A KKM value of 0 means the current workstation has no cash register configured.
        If (DevisionServices.CurrentDevice.KKM = 0) Then
            UI.Warning("На данном рабочем месте фискализация суммы первоначального взноса не возможна, т.к. не настроено подключение к ККМ. Перейдите на рабочее место с ККМ.", Nothing)
            Exit Sub
        End If
        ' Reloads the order so that Completed reflects the stored state rather than the copy
        ' loaded when the form opened.
        c_order.QuickReload()
        If Not c_order.Completed Then
            UI.Error("Для формирования чека на первоначальный взнос необходимо с начала провести реализацию.", Nothing)
            Exit Sub
        End If
        If txtKD.Text.Trim.Length < 3 Then
            UI.Error("Не указан номер кредитного договора", Nothing)
            Exit Sub
        End If
        If txtClient.Text.Length < 3 Then
            UI.Error("Не указан клиент, на которого оформлен кредит", Nothing)
            Exit Sub
        End If
        ' The check is repeated right before printing, so a receipt already recorded for this
        ' order blocks a second one.
        Dim cash As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & c_order.GUID.ToString & "'", False, Nothing)
        If cash > 0 Then
            UI.Error("Сумма первоначального взноса уже была фискализирована. Повторная фискализация не возможна.", Nothing)
            Exit Sub
        End If
        Dim currentkkm As Cash = New Cash(DevisionServices.CurrentDevice.KKM)
        Dim firm As New Organisation(currentkkm.Firm, Nothing)
        '--------------------------------------------------------------------------------Подготовка чека
        Dim c As device.client.OnlineKKM.Cheque = New device.client.OnlineKKM.Cheque
        ' The receipt carries a single item and a single cash payment, both equal to the down
        ' payment.
        c.DocumentNumber = "Реализация №" & c_order.ID
        c.UserName = currentkkm.Kassir.Name
        c.UserINN = currentkkm.Kassir.INN
        c.NalogMode = firm.NalogMode
        With c
            .Items.Add(New device.client.OnlineKKM.Cheque.Item() With {.Name = "Первоначальный взнос по кредитному договору №" & txtKD.Text, .Count = 1, .Price = numPV.Value})
            .Payments.Add(New device.client.OnlineKKM.Cheque.Payment() With {.Type = device.client.OnlineKKM.Cheque.Payment.PaymentTypes.Cash, .Sum = numPV.Value})
        End With
        Dim k As New device.client.OnlineKKM(currentkkm.EntryPoint)
        Dim rr As device.client.OnlineKKM.OperationResult
        rr = k.Sale(c)
        If rr.IsOk Then
            ' If the device reports a different serial number, it is saved onto the Cash record.
            If rr.Results("SerialNumber") <> currentkkm.Serial Then
                currentkkm.Serial = rr.Results("SerialNumber")
                currentkkm.Save(Nothing)
            End If
            Dim s As New soldaro.services.SQL.classSQLCollection
            With s
                .Add("cshLink", c_order.GUID, False)
                ' Optional columns are added only when the device returned a non-empty value. Date
                ' and numeric fields are converted with CDate and CInt.
                If Not rr.Results("CheckDate") = "" Then .Add("[cshDate]", CDate(rr.Results("CheckDate")), False)
                .Add("[cshType]", 0, False)
                .Add("[cshCash]", currentkkm.ID, False)
                .Add("[cshSumm]", numPV.Value, False)
                .Add("[cshComment]", "Первоначальный взнос по кредиту (" & txtKD.Text & "). Реализация №" & c_order.ID & " от " & c_order.Date.ToShortDateString, False)
                If Not rr.Results("Session") = "" Then .Add("[cshSession]", CInt(rr.Results("Session")), False)
                If Not rr.Results("DocNumber") = "" Then .Add("[cshDocNumberAll]", CInt(rr.Results("DocNumber")), False)
                If Not rr.Results("CheckInSession") = "" Then .Add("[cshDocNumber]", CInt(rr.Results("CheckInSession")), False)
                If Not rr.Results("RNKKT") = "" Then .Add("[cshKKT]", rr.Results("RNKKT"), False)
                If Not rr.Results("FN") = "" Then .Add("[cshFP]", rr.Results("FN"), False)
                If Not rr.Results("FiscalSign") = "" Then .Add("[cshSign]", rr.Results("FiscalSign"), False)
            End With
            Program.Session.Execute("insert into [dbo].[CashRecords] " & s.InsertData, False, Nothing)
            ' An exception left by the insert is rethrown, which leaves the form open with the
            ' print button still enabled.
            If Not (Program.Session.LastException Is Nothing) Then Throw Program.Session.LastException
            btnPrintKKM.Enabled = False
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось провести фискализацию суммы первоначального взноса на ККМ. Чек не сформирован.", Nothing)
        End If
    End Sub

    Private Sub frmCreditSetInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
