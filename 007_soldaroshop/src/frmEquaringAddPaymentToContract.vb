' Records a bank-card payment against a customer contract: the user picks a contract, a division
' that has an acquiring terminal, and a cash register, and then OK charges the card, prints the
' slip and fiscal receipt, and writes the money movements. The contract and division chosen
' through the link handlers are kept in fields that btnOK_Click reads later. c_guid links every
' record written for one payment. If OK is pressed again after a partial failure, rows that
' already exist for that guid are detected and their steps are skipped. CreatePayment is the entry
' point; it fills the register list, presets the amount and shows the form modally.
Imports System.Collections.Specialized
Imports soldaro.device.client

Public Class frmEquaringAddPaymentToContract
    Private c_cont As Contract
    Private c_dev As Devision

    ''' <summary>
    ''' Evaluated once per form instance. When the right is not "any", registers and divisions are
    ''' limited to the current division, contract selection is limited to assigned contracts of type
    ''' 4, and the commission-from-client checkbox is hidden.
    ''' </summary>
    Private have_rigth As Boolean = (soldaro.pos.Rights.GetRight("cont_defassign") = "any")

    ''' <summary>
    ''' One guid per form instance, shared by the acquiring record, the cash record and the money
    ''' records, so that the existence checks in btnOK_Click can resume an interrupted payment
    ''' without charging the card twice.
    ''' </summary>
    Private c_guid As Guid = Guid.NewGuid

    ''' <summary>
    ''' Fills the register combo with active registers and preselects the first one, if any. Without
    ''' the right, only registers referenced by a nonzero devKKM on the current division's devices
    ''' are listed.
    ''' </summary>
    Private Sub BuildKKMs()

        ' The list is rebuilt both from CreatePayment and from Load, so clearing it first keeps
        ' the entries from appearing twice.
        cmbKKM.Items.Clear()

        Dim sql As String = "select * from [dbo].[Cash] where [kkmIsActive] = 1 "
        If Not have_rigth Then
            sql += " AND kkmID in " & " (SELECT DISTINCT [devKKM] FROM [de].[dbo].[DevisionDevices] where [devKKM] <> 0 and devDevision = " & DevisionServices.CurrentDevision.ID & ") "
        End If
        Program.Session.ExecuteReader(sql,
            Sub(reader)

                Dim cash As soldaro.shop.Cash
                While reader.Read
                    cash = New soldaro.shop.Cash(reader)
                    ' Each row becomes a Cash object stored directly as a combo item; btnOK_Click
                    ' reads it back through SelectedItem.
                    cmbKKM.Items.Add(cash)
                End While

            End Sub, 60)
        If cmbKKM.Items.Count > 0 Then
            cmbKKM.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which btnOK_Click sets only after the
    ''' money statements have been committed.
    ''' </summary>
    Public Function CreatePayment(ByVal numsum As Double) As Boolean

        BuildKKMs()

        Me.numSum.Value = CDec(numsum)

        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Stores the chosen contract and shows its definition name, its in-number with the
    ''' registration ID (or just the ID when there is no in-number), and its date. The balance goes
    ''' into lnkBalance.Tag for lnkBalance_Click to use.
    ''' </summary>
    Private Sub lnkContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkContract.Click
        Dim selector As New frmSelectContract

        If Not have_rigth Then
            selector.ByAssign = True
            selector.SetCondition("contType in (4)")
        End If

        Dim c_cont2 As Contract = selector.SelectContract()
        If c_cont2 IsNot Nothing Then
            c_cont = c_cont2
            lnkContract.Text = c_cont2.GetDefinition.Name & " №"
            If c_cont2.InNumber <> "" Then
                lnkContract.Text += c_cont2.InNumber & " (рег. №" & c_cont2.ID & ")"
            Else
                lnkContract.Text &= c_cont2.ID
            End If
            lnkContract.Text += " от " & c_cont2.Date.ToShortDateString

            Dim balance As Double = c_cont2.GetBalance


            With lnkBalance
                .Text = FormatCurrency(balance)
                .Tag = balance
            End With


        End If
    End Sub

    Private Sub lnkBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkBalance.Click
        ' Only a debt is copied into the amount: a balance of -1500 sets the sum to 1500, while a
        ' zero or positive balance leaves the sum unchanged.
        If lnkBalance.Tag < 0 Then
            numSum.Value = -lnkBalance.Tag
        End If
    End Sub

    ''' <summary>
    ''' Offers only divisions whose extended XML names a terminal and that have an acquiring
    ''' contract; without the right, the division must also share the current division's warehouse.
    ''' </summary>
    Private Sub HyperlinkLabelControl1_Click(sender As System.Object, e As System.EventArgs) Handles lnkDevision.Click
        Dim devisSelect As New frmDevisionSelect
        Dim devs As Devision
        If Not have_rigth Then
            devs = devisSelect.SelectDevision(
            {
                "isnull(otdEx.value('(data/terminal)[1]', 'varchar(200)'), '') <> ''",
                "[otdEquaring] > 0",
                "otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse
            }
                                )
        Else
            devs = devisSelect.SelectDevision(
            {
                "isnull(otdEx.value('(data/terminal)[1]', 'varchar(200)'), '') <> ''",
                "[otdEquaring] > 0"
            }
                                )
        End If

        If devs IsNot Nothing Then
            c_dev = devs
            Dim w As New Warehouse(c_dev.Warehouse)
            lnkDevision.Text = w.Name & " / " & c_dev.Name
        End If
    End Sub

    ''' <summary>
    ''' Validates the input, charges the card unless an accepted acquiring record already exists for
    ''' c_guid, fiscalizes unless a cash record already exists, and then writes the money movements
    ''' in one batch.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Moving focus and pumping messages lets a value still being edited in a control be
        ' committed before numSum is read.
        btnOK.Focus()
        Application.DoEvents()

        ' Each check warns and returns before anything is charged or written.
        If numSum.Value = 0 Then
            lordetra.ui.UI.Warning("Не указана сумма платежа", Nothing)
            numSum.Focus()
            Exit Sub
        End If

        If cmbKKM.SelectedIndex < 0 Then
            lordetra.ui.UI.Warning("Не выбрана ККМ", Nothing)
            Exit Sub
        End If

        If c_cont Is Nothing Then
            lordetra.ui.UI.Warning("Не выбран договор на который будут зачислены средства", Nothing)
            Exit Sub
        End If

        If c_dev Is Nothing Then
            lordetra.ui.UI.Warning("Не выбрано подразделение где будет осуществляться эквайринговая операция", Nothing)
            Exit Sub
        End If

        If Not Program.Session.CheckConnection() Then
            lordetra.ui.UI.Error("Нет подключения к серверу баз данных.", Nothing)
            Exit Sub
        End If

        Dim countTrx As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & c_guid.ToString & "'")

        ' Rounds to kopecks away from zero, so 100.125 becomes 100.13.
        Dim sum As Double = Convert.ToDouble(Math.Round(numSum.Value, 2, MidpointRounding.AwayFromZero))
        Dim c_equ As Contract = New Contract(c_dev.Equaring)

        ' A nonzero count means the card was already charged for this guid, so the branch below
        ' reuses that record instead.
        Dim countEqrRecords As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[AcquiringRecords] where [acqLink] = '" & c_guid.ToString & "' and [acqAccepted] = 1")

        ' The commission percent defaults to the acquiring contract's "comission" setting; the
        ' default string uses a comma as the decimal mark.
        Dim comm As Double = c_equ.GetEx("comission", "0,0")

        Dim eqr As AcquiringRecords = Nothing

        If countEqrRecords = 0 Then
            'проведение эквайринговой транзакции
            Dim result As Equaring.Result = Equaring.DoPaymentGUI(c_dev.EquaringTerminal, sum)

            ' A failed terminal operation shows the description and code, and returns with nothing
            ' written.
            If Not result.IsOK Then
                lordetra.ui.UI.Error("Ошибка при проведении операции: " & result.Description & " (" & result.Code & ")", Nothing)
                Exit Sub
            End If

            eqr = New AcquiringRecords

            ' For an own card, the commission is overridden by the entry in the contract's
            ' comissions list whose cardtype equals the terminal's CardName; if several entries
            ' match, the last one wins.
            If result.Params.Item("OwnCard") = 1 Then

                If c_cont.Ex.Item("data").Item("comissions") IsNot Nothing Then
                    Dim mycard As String = result.Params.Item("CardName")
                    For Each card As Xml.XmlElement In c_cont.Ex.Item("data").Item("comissions").ChildNodes
                        If card.GetAttribute("cardtype") = mycard Then
                            comm = card.GetAttribute("comission")
                        End If
                    Next
                End If

            End If


            With eqr
                .Link = c_guid

                .Owner = result.Params.Item("ClientName")
                .Own = result.Params.Item("OwnCard") = 1
                .Comission = comm
                .Processed = result.Params.Item("TrxDate") & " " & result.Params.Item("TrxTime")
                .Amount = sum
                .Card = result.Params.Item("ClientCard")
                .Type = result.Params.Item("CardName")
                .Devision = c_dev.ID

                .Merchant = result.Params.Item("MerchNum")
                .Terminal = result.Params.Item("TermNum")

                .AuthCode = result.Params.Item("AuthCode")
                .CardExpired = result.Params.Item("ClientExpiryDate")
                .RRN = result.Params.Item("RRN")
                .Hash = result.Params.Item("Hash")

                .PIN = result.Params.Item("IsPIN") = "1"

                ' Every terminal parameter is also kept in the record's extended data; the
                ' "Cheque" value printed as a slip below is read from there.
                For Each key As String In result.Params.AllKeys
                    .SetEx(key, result.Params.Item(key))
                Next


                .Accepted = True

                If Not .Save() Then
                    Throw New Exception("Не удалось сохранить информацию о платеже")
                End If
            End With

        Else
            ' On a retry, the commission and amount come from the stored record, so later steps
            ' use what was actually charged rather than the current field value.
            eqr = New AcquiringRecords(c_guid)
            comm = eqr.Comission
            sum = eqr.Amount
        End If

        Dim mes As String = ""
        If c_cont.InNumber = "" Then
            mes = c_cont.ID & " от " & c_cont.Date.ToShortDateString
        Else
            mes = c_cont.InNumber & " (рег. №" & c_cont.ID & ") от " & c_cont.Date.ToShortDateString
        End If


        Dim kkm As Cash = cmbKKM.SelectedItem

        ' Rechecked here because only the absence of a cash record for this guid triggers slip
        ' printing and the sale. After a successful fiscalization, a retry goes straight to the
        ' money records.
        countTrx = Program.Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & c_guid.ToString & "'")
        If countTrx = 0 Then
            Dim purchaseFirm As New Organisation(kkm.Firm)
            Dim kktDriver As New soldaro.device.client.OnlineKKM(kkm.EntryPoint)

            Dim eqrec As AcquiringRecords = New AcquiringRecords(c_guid)
            If eqrec.GetEx("Cheque", "") <> "" Then
                Dim rc As OnlineKKM.OperationResult = kktDriver.PrintSlip(eqrec.GetEx("Cheque", ""))
                ' A slip printing failure only alerts; the fiscal receipt is still issued.
                If Not rc.IsOk Then
                    lordetra.ui.UI.Alert("Ошибка печати слипа:" & vbNewLine & eqrec.GetEx("Cheque", ""), Nothing)
                End If
            End If

            Dim description As String = "Оплата по договору " & mes & " банковоской картой (" & eqr.Card & " / " & eqr.Owner & ")"

            Dim cheque As New OnlineKKM.Cheque
            cheque.DocumentNumber = ""
            cheque.UserName = kkm.Kassir.Name
            cheque.UserINN = kkm.Kassir.INN
            cheque.NalogMode = purchaseFirm.NalogMode
            Dim cln As New Client(c_cont.Client)
            ' The receipt goes to the client's email, otherwise to the getter's, otherwise to no
            ' email.
            If cln.Email <> "" Then
                cheque.Email = cln.Email
            Else
                Dim getter As Client = New Client(c_cont.Getter)
                If getter.Email <> "" Then
                    cheque.Email = getter.Email
                End If
            End If

            Dim sumtrx As Double = sum

            ' A single item of quantity 1 priced at the whole sum. The rate is 18 when the firm's
            ' NalogMode is 1 and 0 otherwise, with Nds18 passed as the fallback tax.
            cheque.Items.Add(New OnlineKKM.Cheque.Item() With {.Name = description, .Devision = 0, .Count = 1, .Discount = 0, .NalogTax = OnlineKKM.GetNalogByRate(If(purchaseFirm.NalogMode = 1, 18, 0), device.client.OnlineKKM.Cheque.Item.NalogTaxes.Nds18), .Price = sumtrx})
            cheque.Payments.Add(New OnlineKKM.Cheque.Payment() With {.Sum = sumtrx, .Type = OnlineKKM.Cheque.Payment.PaymentTypes.Electronically})

            Dim rsOpr As OnlineKKM.OperationResult = kktDriver.Sale(cheque)
            If rsOpr.IsOk Then
                Dim serial As String = rsOpr.Results.Item("SerialNumber")
                ' Keeps the stored register serial in line with the one the device reports.
                If serial <> kkm.Serial Then
                    kkm.Serial = serial
                    kkm.Save
                End If

                Dim cshSQL As New soldaro.services.SQL.classSQLCollection
                With cshSQL
                    .Add("cshLink", c_guid)
                    ' Optional columns are added only when the driver returned a nonempty value,
                    ' so the CDate/CInt conversions never see an empty string.
                    If rsOpr.Results.Item("CheckDate") <> "" Then
                        .Add("[cshDate]", CDate(rsOpr.Results.Item("CheckDate")))
                    End If
                    .Add("[cshType]", 3)
                    .Add("[cshCash]", kkm.ID)
                    .Add("[cshSumm]", sumtrx)
                    .Add("[cshComment]", description)
                    If rsOpr.Results.Item("Session") <> "" Then
                        .Add("[cshSession]", CInt(rsOpr.Results.Item("Session")))
                    End If

                    If rsOpr.Results.Item("DocNumber") <> "" Then
                        .Add("[cshDocNumberAll]", CInt(rsOpr.Results.Item("DocNumber")))
                    End If

                    If rsOpr.Results.Item("CheckInSession") <> "" Then
                        .Add("[cshDocNumber]", CInt(rsOpr.Results.Item("CheckInSession")))
                    End If

                    If rsOpr.Results.Item("RNKKT") <> "" Then
                        .Add("[cshKKT]", rsOpr.Results.Item("RNKKT"))
                    End If

                    If rsOpr.Results.Item("FN") <> "" Then
                        .Add("[cshFP]", rsOpr.Results.Item("FN"))
                    End If

                    If rsOpr.Results.Item("FiscalSign") <> "" Then
                        .Add("[cshSign]", rsOpr.Results.Item("FiscalSign"))
                    End If
                End With

                Program.Session.Execute("insert into [dbo].[CashRecords] " & cshSQL.InsertData)
                ' Rethrown so that a failed insert stops the handler before the money records are
                ' written.
                If Program.Session.LastException IsNot Nothing Then
                    Throw Program.Session.LastException
                End If
            Else
                Dim excDescr As String = ""
                ' Joins the driver's messages with line breaks, or falls back to a generic message
                ' when there are none.
                For Each err As String In rsOpr.Exceptions
                    excDescr += If(excDescr = "", "", vbNewLine) & err
                Next
                If excDescr = "" Then
                    excDescr = "Непредвиденная проблема при фискализации. Обратитесь к администратору"
                End If
                Throw New Exception(excDescr)
            End If
        End If

        Dim sqls As New StringCollection

        ' Bank commission amount: a sum of 1000 at 1.5 percent gives 15.00.
        Dim proc As Double = Math.Round(sum * comm / 100, 2, MidpointRounding.AwayFromZero)

        'Ежедневный расход +
        Dim rashod As MoneyIO = New MoneyIO
        With rashod
            .Date = Today
            ' Outgoing record on the acquiring contract, due after that contract's PayDays working
            ' days. It subtracts the net amount (1000 - 15 = 985 in the example) from the new
            ' record's Sum.
            .PayDate = WorkDays.AddWorkDays(Today, c_equ.PayDays)
            .Description = "Оплата по договору " & mes & " банковоской картой (" & eqr.Card & " / " & eqr.Owner & "), комиссия " & comm & "% (" & FormatNumber(proc) & "), " & "касса " & kkm.Title & ", договор эквайринга " & c_dev.Equaring
            .Link = c_guid
            .Sum -= sum - proc
            .Type = MoneyIO.Types.Payment
            .State = MoneyIO.States.Executed
            .IsInput = False
            .Devision = c_dev.ID
            .Contract = c_equ.ID
        End With
        sqls.Add(rashod.SaveSQL)

        'Ежеквартальный приход,
        rashod = New MoneyIO
        With rashod
            .Date = Today
            .PayDate = Today
            .Description = "Оплата по договору " & mes & " банковоской картой (" & eqr.Card & " / " & eqr.Owner & "), комиссия банка " & comm & "% (" & FormatNumber(proc) & "), " & "касса " & kkm.Title & ", договор эквайринга " & c_dev.Equaring

            .Link = c_guid
            ' Incoming record on the customer contract for today: the net 985 when the commission
            ' is charged to the client, or the full 1000 otherwise. Without the right the checkbox
            ' is hidden, so its initial state applies.
            If chkComFromClient.Checked Then
                .Sum = sum - proc
            Else
                .Sum = sum
            End If
            .Type = MoneyIO.Types.Payment
            .State = MoneyIO.States.Executed
            .IsInput = True
            .Devision = c_dev.ID
            .Contract = c_cont.ID
        End With
        sqls.Add(rashod.SaveSQL)

        'Непосредственно зачисление на баланс ДС
        If c_cont.GetDefinition.CanInternalBalance Then
            Dim dcr As New MoneyIOInternal
            With dcr
                .Date = rashod.Date
                .Contract = c_cont.ID
                .Manual = False
                .Link = c_guid
                .Summ = rashod.Sum
                .Description = rashod.Description
                .Devision = c_dev.ID
            End With
            sqls.Add(dcr.SaveSQL)
        End If

        ' All collected statements are executed as one collection. On failure the form stays open
        ' with the same guid, so pressing OK again skips the card and fiscal steps.
        If Program.Session.ExecuteCollection(sqls) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Fills the register list again on load and hides the commission option from users without the
    ''' right.
    ''' </summary>
    Private Sub frmEquaringAddPaymentToContract_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BuildKKMs()
        If Not have_rigth Then
            chkComFromClient.Visible = False
        End If

    End Sub
End Class
