' Runs the final step of placing an order held in a MemoryOrder. The user picks a contact and a
' prepayment amount, the form saves a DirectOrder, and then books the prepayment as cash or by
' card. RunOrder has to be the entry point: it stores the MemoryOrder that every handler reads,
' fills the controls through LoadInfo and shows the form modally. Both confirm buttons go through
' CheckData, then spread the prepayment over the order items and run the generated SQL, together
' with a status statement per entry, as one collection. The shared DoCardPay and DoCardReturn
' drive the card terminal and the fiscal register, and they skip any step whose AcquiringRecords
' or CashRecords row already exists.
Imports soldaro.shop
Imports soldaro.services
Imports taa.ui

Public Class frmRunOrderWizard

    ''' <summary>
    ''' Set only by RunOrder; LoadInfo, CheckData, the payment builders and both button handlers
    ''' dereference it, so the form must be opened through RunOrder.
    ''' </summary>
    Private c_memory As MemoryOrder

    ''' <summary>
    ''' Fills the summary labels and sets the prepayment spinner's range and starting value from the
    ''' order total and the contract type.
    ''' </summary>
    Private Sub LoadInfo()
        lblSumm.Text = FormatNumber(c_memory.Sum, 2)
        ' Maximum is assigned before Value because NumericUpDown rejects a Value above Maximum;
        ' setting the full sum on the next branch relies on this order.
        numPrePay.Maximum = c_memory.Sum

        Dim con As New Contract(c_memory.Contract)
        ' For contract types in AssignedToNalOrCard the prepayment defaults to the whole sum and
        ' stays editable. Otherwise it is fixed at 0, so the OK path's "Value > 0" test skips
        ' payment booking entirely.
        If publicdata.AssignedToNalOrCard.Contains(con.Type) Then
            lblPrepay.Visible = True
            numPrePay.Value = c_memory.Sum

        Else
            lblPrepay.Visible = False
            numPrePay.Value = 0
            numPrePay.Enabled = False
        End If

        Dim clt As New Client(con.Client)
        lblContract.Text = con.GetDefinition.Name & " №" & con.ID
        lblClient.Text = clt.Name
    End Sub

    ''' <summary>
    ''' Returns True only when a confirm handler sets DialogResult.OK after a successful save. A
    ''' failed card payment sets Abort, so the caller gets False even though the order row was
    ''' already saved.
    ''' </summary>
    Function RunOrder(ByVal m As MemoryOrder) As Boolean
        c_memory = m
        LoadInfo()
        Return (ShowDialog() = Windows.Forms.DialogResult.OK)
    End Function

    ''' <summary>
    ''' Both confirm buttons follow the acceptance checkbox, so neither can start a save until it is
    ''' ticked.
    ''' </summary>
    Private Sub chkAccept_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccept.CheckedChanged
        btnOK.Enabled = chkAccept.Checked
        btnCard.Enabled = chkAccept.Checked

    End Sub
    ''' <summary>
    ''' Accepts exactly what CheckNumber accepts, plus a leading "9": "9123456789" passes,
    ''' "8123456789" fails, and the nine-character "912345678" fails on length.
    ''' </summary>
    Public Shared Function IsMobile(ByVal txt As String) As Boolean
        Return (CheckNumber(txt) AndAlso txt.StartsWith("9"))
    End Function
    ''' <summary>
    ''' Only a length of exactly 10 can pass, and then the result is whatever Numbers.IsInteger
    ''' decides; any other length returns False. txt must not be Nothing, because .Length is read
    ''' first.
    ''' </summary>
    Public Shared Function CheckNumber(ByVal txt As String) As Boolean
        Dim check As Boolean = True
        Select Case txt.Length
            Case 10
                If Not Numbers.IsInteger(txt) Then Return False
            Case Else
                Return False
        End Select
        Return check
    End Function
    ''' <summary>
    ''' Clears earlier error markers, then runs the prepayment check and the contact check; each
    ''' failure marks its control through errProv.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim err As Boolean = False
        errProv.Clear()


        Dim con As New Contract(c_memory.Contract)
        ' The zero-prepayment question is asked only for contract types in AssignedToNalOrCard.
        ' Declining marks the spinner and returns at once, so the contact check is not reached in
        ' that case.
        If publicdata.AssignedToNalOrCard.Contains(con.Type) Then
            If numPrePay.Value = 0 Then
                If Not UI.Question("Вы действительно хотите оставить заказ без предоплаты? Без оплаты не может быть выполнена выдача заказа.") Then
                    errProv.SetError(numPrePay, "Нет данных о предоплате")
                    Return False
                End If
            End If

        End If


        ' The Tag is set only by lnkContact_LinkClicked, and only for a client that has a phone,
        ' so a non-null Tag is what proves a valid contact was chosen.
        If lnkContact.Tag Is Nothing Then
            errProv.SetError(lnkContact, "Не указано контактное лицо")
            err = True
        End If


        Return Not err
    End Function

    ''' <summary>
    ''' Spreads summ over the order items in shipment order and, within one shipment, from the
    ''' largest line total down. Example: A (shipment 1, 2×100), B (shipment 1, 1×500), C (shipment
    ''' 2, 300) with summ 600 gives B 500, then A 100, then the loop stops, so C gets nothing.
    ''' </summary>
    Private Function CreatePayments(ByVal summ As Double) As Specialized.StringCollection
        ' A zero amount yields Nothing rather than an empty collection. btnOK_Click calls this
        ' only when the spinner is above 0, so it can then add to the result without a null check.
        If summ = 0 Then Return Nothing

        Dim scoll As New Specialized.StringCollection
        Dim remaining As Double = summ


        For Each oei In c_memory.Items.OrderBy(Function(it) it.Shipment).ThenByDescending(Function(it) it.PayPrice * it.Count)
            ' Each item takes at most its own line total, so any part of summ beyond the sum of
            ' all line totals is never booked.
            Dim payed As Double = Math.Min(oei.Count * oei.PayPrice, remaining)
            ' The cast relies on CheckData having confirmed that lnkContact.Tag holds a Client.
            Dim clt As Client = CType(lnkContact.Tag, Client)
            Dim add_c As Specialized.StringCollection = AddPaymentSQL(oei.ID, payed, "Товары под заказ: оплата заказа (" & oei.ID & ")" & clt.FullName & " от " & Today.ToShortDateString, " наличкой ")

            ' AddPaymentSQL returns Nothing for a zero amount, for example an item whose PayPrice
            ' is 0, so those items add no statements.
            If Not add_c Is Nothing Then
                For Each str As String In add_c
                    scoll.Add(str)
                Next
            End If
            remaining -= payed
            ' On the item that takes the whole remainder, payed equals remaining, so the subtraction
            ' gives exactly 0 and the loop ends.
            If remaining = 0 Then Exit For

        Next


        Return scoll

    End Function

    ''' <summary>
    ''' Uses the same item order and capping as CreatePayments, but builds card statements and
    ''' passes comissionPerc through. The commission is therefore rounded per item portion: 333.33
    ''' and 666.67 at 1.5% give 5.00 and 10.00.
    ''' </summary>
    Private Function CreateCardPayments(ord As DirectOrder, ByVal summ As Double, ByVal comissionPerc As Double) As Specialized.StringCollection
        If summ = 0 Then Return Nothing

        Dim scoll As New Specialized.StringCollection
        Dim remaining As Double = summ

        For Each oei In c_memory.Items.OrderBy(Function(it) it.Shipment).ThenByDescending(Function(it) it.PayPrice * it.Count)
            Dim payed As Double = Math.Min(oei.Count * oei.PayPrice, remaining)
            Dim clt As Client = CType(lnkContact.Tag, Client)
            Dim add_c As Specialized.StringCollection = AddCardPaymentSQL(oei.ID, payed, "Товары под заказ: оплата заказа по карте (" & oei.ID & ")" & clt.FullName & " от " & Today.ToShortDateString, "", ord, comissionPerc)


            If Not add_c Is Nothing Then
                For Each str As String In add_c
                    scoll.Add(str)
                Next
            End If
            remaining -= payed
            ' On the item that absorbs the remainder, payed equals remaining, so this reaches
            ' exactly 0 and the loop stops.
            If remaining = 0 Then Exit For

        Next


        Return scoll

    End Function

    ''' <summary>
    ''' Returns two statements in order: the DirectMoney save, then a MoneyIO insert that points at
    ''' it through dc.GUID. A zero sum produces no statements at all.
    ''' </summary>
    Public Shared Function AddPaymentSQL(ByVal entryid As Integer, ByVal sum As Double, ByVal comment As String, ByVal historycomment As String) As Specialized.StringCollection
        If sum = 0 Then Return Nothing
        Dim scoll As New Specialized.StringCollection


        Dim dc As New DirectMoney
        With dc
            .Manual = True
            .Entry = entryid
            .Summ = sum
            ' historycomment is appended after a comma only when it is non-empty, so ("X", "")
            ' stays "X" and ("X", "Y") becomes "X, Y".
            .Comment = comment & If(historycomment <> "", ", " & historycomment, "")

        End With
        scoll.Add(dc.SaveSQL)

        Dim cr As New MoneyIO
        With cr
            .Link = dc.GUID
            ' The sign of sum only chooses the description text; both branches store the negation
            ' of sum, so 250 becomes Sum -250 and -250 becomes 250.
            If sum < 0 Then
                .Sum = -sum
                .Description = "Возврат (товары под заказ) №" & entryid & If(historycomment = "", "", ", " & historycomment)
            ElseIf sum > 0 Then
                .Sum = -sum
                .Description = "Оплата заказа (товары под заказ) №" & entryid & If(historycomment = "", "", ", " & historycomment)
            End If
            ' Division and contract come from the current division and its sale contract, not from
            ' the order. The card version uses ord.Contract instead.
            .Devision = shop.DevisionServices.CurrentDevision.ID
            .Contract = shop.DevisionServices.CurrentDevision.SaleContract
            .State = MoneyIO.States.Executed
            .IsInput = True
            .Date = Now
            .PayDate = Now
        End With
        scoll.Add(cr.ScriptInsert)

        Return scoll

    End Function

    ''' <summary>
    ''' Returns three statements, all linked through dc.GUID: the DirectMoney save, a MoneyIO row
    ''' for the amount minus the acquiring commission, and a separate MoneyIO row for the commission
    ''' itself.
    ''' </summary>
    Public Shared Function AddCardPaymentSQL(ByVal entryid As Integer, ByVal sum As Double, ByVal comment As String, ByVal historycomment As String, ByVal ord As DirectOrder, ByVal comissionPerc As Double) As Specialized.StringCollection
        If sum = 0 Then Return Nothing
        Dim scoll As New Specialized.StringCollection


        Dim dc As New DirectMoney
        With dc
            .Manual = True
            .Entry = entryid
            .Summ = sum
            .Comment = comment & If(historycomment <> "", ", " & historycomment, "")

        End With
        scoll.Add(dc.SaveSQL)

        ' The commission is a percentage of sum, rounded to cents away from zero. 1000 at 1.75
        ' gives 17.50 and a main part of 982.50; 333.33 at 2.5 gives 8.33325, which rounds to
        ' 8.33, leaving 325.00.
        Dim comission As Double = Math.Round(sum * comissionPerc / 100, 2, MidpointRounding.AwayFromZero)
        Dim mainSum As Double = sum - comission

        Dim cr As New MoneyIO
        With cr
            .Link = dc.GUID
            ' As in the cash version, the main row stores the negated amount whatever the sign;
            ' only the description changes.
            If sum < 0 Then
                .Sum = -mainSum
                .Description = "Возврат по карте (товары под заказ) №" & entryid & If(historycomment = "", "", ", " & historycomment)
            ElseIf sum > 0 Then
                .Sum = -mainSum
                .Description = "Оплата заказа по карте (товары под заказ) №" & entryid & If(historycomment = "", "", ", " & historycomment)
            End If
            .Devision = shop.DevisionServices.CurrentDevision.ID
            .Contract = ord.Contract
            .State = MoneyIO.States.Executed
            .IsInput = True
            .Date = Now
            .PayDate = Now
        End With
        scoll.Add(cr.ScriptInsert)


        ' Перемещаем средства на комиссию
        Dim cr_com As New MoneyIO
        With cr_com
            .Date = Now
            .PayDate = Now
            ' The "cardnumber" extra is written onto the order by DoCardPay after a new terminal
            ' payment, so in the card flow the description carries that payment's card.
            .Description = "Комиссия банка по эквайрингу (" & ord.GetEx("cardnumber", "") & "), (товары под заказ) №" & entryid
            .Link = dc.GUID
            ' The commission row keeps the commission as a positive value with type Payment,
            ' unlike the negated main row.
            .Sum = comission
            .Type = MoneyIO.Types.Payment
            .State = 0 'Если провести, то в кассе в минус уйдет
            .IsInput = True
            .Devision = shop.DevisionServices.CurrentDevision.ID
            .Contract = ord.Contract
        End With

        scoll.Add(cr_com.SaveSQL)

        Return scoll

    End Function

    ''' <summary>
    ''' Validates, builds and saves the DirectOrder from the MemoryOrder, books any cash prepayment
    ''' together with a status statement per saved entry, optionally opens the order form report,
    ''' and closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Return



        Dim ord As New DirectOrder
        With ord
            .Contract = c_memory.Contract
            .Devision = shop.DevisionServices.CurrentDevision.ID
            Dim clt As Client = CType(lnkContact.Tag, Client)
            .ContactID = clt.ID

            Dim con As New Contract(c_memory.Contract)
            ' NotPayed is raised only for contract types that take a prepayment and only when the
            ' prepayment is below the order total: total 1500 with prepayment 1000 gives True,
            ' with 1500 it gives False.
            .CanPay = publicdata.AssignedToNalOrCard.Contains(con.Type)
            .NotPayed = False

            If .CanPay Then
                If c_memory.GetSumm > Convert.ToDouble(numPrePay.Value) Then
                    .NotPayed = True
                End If
            Else

            End If

            For Each dorder In c_memory.Items
                ' Lines with a zero count are left out. A failed AddItem only shows an alert, and
                ' the order is still saved without that line.
                If dorder.Count > 0 Then
                    If Not .AddItem(dorder) Then UI.Alert("Не удалось добавить позицию в заказ")
                End If
            Next
            ' Every payment and status statement depends on this save. On failure the dialog stays
            ' open and shows Session.LastException's message.
            If .Save Then
                If numPrePay.Value > 0 Then 'Создаем платежки
                    Dim ss As Specialized.StringCollection = CreatePayments(Convert.ToDouble(numPrePay.Value))
                    For Each oi As DirectOrderEntry In .Items 'Проводим оплату по всему заказу
                        ' Each entry of the saved order gets a status statement with value 1 and
                        ' the comment text, added to the same batch as the payments.
                        ss.Add(AddStatusSQL(oi.ID, 1, txtComment.Text))


                        If Not .CanPay And .CreateDate >= CDate("18.10.2016") Then
                            If con.GetDefinition.CanInternalBalance Then
                            End If
                        End If
                    Next

                    'Проводим время ожидания выдачи
                    If ss IsNot Nothing AndAlso ss.Count > 0 Then
                        ' The whole batch runs through one ExecuteCollection call. A failure is
                        ' only reported, and the code still goes on to close with OK because the
                        ' order itself is saved.
                        If Not Session.ExecuteCollection(ss, False) Then UI.Error(Session.LastException)
                    End If


                End If

                ' Report errors are caught here, so a missing or broken report cannot stop the
                ' dialog from closing with OK.
                Try 'Бланки заказа
                    If chkPrintblank.Checked Then
                        Dim ba As New reporting.frmReport
                        Dim params As New Collection
                        params.Add(New reporting.frmReport.ReportSettings.ReportParams("orderid", .ID))


                        ' The report path is relative, so it resolves against the process working
                        ' directory.
                        ba.LoadReport(".\reports\repDirectOrder.rpt", Session, params)
                        With ba
                            .MdiParent = pos.Program.PrimaryWindow
                            .Show()
                        End With

                    End If
                Catch ex As Exception
                    UI.Error("Не удалось сформировать печатный бланк. Обратитесь к администратору.")
                End Try

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения в новом заказе: " & Session.LastException.Message)
            End If
        End With
    End Sub
    ''' <summary>
    ''' ToString returns Name, so a list control holding these shows the name rather than the type
    ''' name.
    ''' </summary>
    Private Class ContactHistory
        Public Name As String
        Public Phone As String

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Private Class HistoryItem
        Public Name As String
        Public Phone As String

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>
    ''' Lets only control keys (backspace and the like) and digits through; every other key is
    ''' swallowed.
    ''' </summary>
    Private Sub txtPhone_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Char.IsControl(e.KeyChar) Or Char.IsDigit(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        pos.Help.ShowTopic(5)
    End Sub

    ''' <summary>
    ''' Lets the user pick a client under the given filter. A client without a phone is kept only if
    ''' the user agrees to edit it and the edit leaves a phone. Any refusal or cancel leaves the
    ''' previous contact unchanged.
    ''' </summary>
    Private Sub lnkContact_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkContact.LinkClicked
        Dim frm As New shop.frmClientSelect


        frm.SetCondition("clType in (1, 3)")
        Dim clt As Client = frm.SelectClient

        If clt IsNot Nothing Then
            If clt.Phone = "" Then
                If Not UI.Question("У выбранного клиента не указан контактный номер телефона, что не допустимо для индивидуальных заказов. Хотите его указать?") Then Return
                If clt.Edit Then
                    If clt.Phone = "" Then Return
                Else
                    Return

                End If
            End If

            ' The Client object itself sits in Tag; CheckData, the payment builders and both
            ' confirm handlers read it from there.
            lnkContact.Tag = clt
            lnkContact.Text = clt.FullName
        End If

    End Sub

    ''' <summary>
    ''' Same flow as btnOK_Click, but the order is placed under the acquiring contract, and the
    ''' prepayment is charged through the terminal before any money rows are written.
    ''' </summary>
    Private Sub btnCard_Click(sender As Object, e As EventArgs) Handles btnCard.Click

        Dim prevContract = c_memory.Contract
        ' The contract is switched before CheckData, so validation and the new order use the
        ' acquiring contract's type. It is restored only when validation fails; after that point
        ' c_memory keeps the acquiring contract.
        c_memory.Contract = shop.DevisionServices.GetEquaringContract()

        If Not CheckData() Then
            c_memory.Contract = prevContract
            Return
        End If


        Dim ord As New DirectOrder
        With ord
            .Contract = c_memory.Contract
            .Devision = shop.DevisionServices.CurrentDevision.ID
            Dim clt As Client = CType(lnkContact.Tag, Client)
            .ContactID = clt.ID

            Dim con As New Contract(c_memory.Contract)
            .CanPay = publicdata.AssignedToNalOrCard.Contains(con.Type)
            .NotPayed = False

            If .CanPay Then
                If c_memory.GetSumm > Convert.ToDouble(numPrePay.Value) Then
                    .NotPayed = True
                End If
            Else

            End If

            For Each dorder In c_memory.Items
                If dorder.Count > 0 Then
                    If Not .AddItem(dorder) Then UI.Alert("Не удалось добавить позицию в заказ")
                End If
            Next
            If .Save Then
                If numPrePay.Value > 0 Then 'Создаем платежки

                    Dim cardPaid As Boolean = False
                    Try
                        ' Exceptions from DoCardPay are shown and treated as an unpaid result.
                        cardPaid = DoCardPay(ord, Convert.ToDouble(numPrePay.Value))
                    Catch ex As Exception
                        UI.Error(ex.Message)
                    End Try
                    ' The order is already saved at this point. Setting DialogResult on a modal
                    ' form closes it, so RunOrder returns False and no money rows or statuses are
                    ' written.
                    If Not cardPaid Then
                        UI.Alert("Не удалось провести операцию с банковской картой!!!")
                        Me.DialogResult = Windows.Forms.DialogResult.Abort
                        Return
                    End If

                    ' GetAcqCommision prefers the percentage stored on this order's acquiring
                    ' record over the contract default, so the commission recorded during the
                    ' terminal step is the one booked here.
                    Dim comission As Double = GetAcqCommision(ord)

                    Dim ss As Specialized.StringCollection = CreateCardPayments(ord, Convert.ToDouble(numPrePay.Value), comission)
                    For Each oi As DirectOrderEntry In .Items 'Проводим оплату по всему заказу
                        ss.Add(AddStatusSQL(oi.ID, 1, txtComment.Text))


                        If Not .CanPay And .CreateDate >= CDate("18.10.2016") Then
                            If con.GetDefinition.CanInternalBalance Then
                            End If
                        End If
                    Next

                    'Проводим время ожидания выдачи
                    If ss IsNot Nothing AndAlso ss.Count > 0 Then
                        If (Not Session.ExecuteCollection(ss, False)) Then UI.Error(Session.LastException)
                    End If


                End If

                Try 'Бланки заказа
                    If chkPrintblank.Checked Then
                        Dim ba As New reporting.frmReport
                        Dim params As New Collection
                        params.Add(New reporting.frmReport.ReportSettings.ReportParams("orderid", .ID))


                        ba.LoadReport(".\reports\repDirectOrder.rpt", Session, params)
                        With ba
                            .MdiParent = pos.Program.PrimaryWindow
                            .Show()
                        End With

                    End If
                Catch ex As Exception
                    UI.Error("Не удалось сформировать печатный бланк. Обратитесь к администратору.")
                End Try

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения в новом заказе: " & Session.LastException.Message)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Example: a contract "comission" of 2 with a record value of 1.5 gives 1.5, and a record
    ''' value of 0 falls back to 2. A stored 0 therefore cannot override a non-zero default.
    ''' </summary>
    Shared Function GetAcqCommision(ord As DirectOrder) As Double

        Dim sc As New shop.Contract(ord.Contract)
        Dim comission As Double = sc.GetEx("comission", 0)

        'Ищем кастомизированную комиссию этой операции
        Dim acr As New AcquiringRecords(ord.GUID)
        comission = If(acr.Comission = 0, comission, acr.Comission)

        Return comission

    End Function
    ''' <summary>
    ''' Charges pay_sum to a card for the order, then, on a workstation with a fiscal register,
    ''' prints the slip and issues an advance receipt. Each stage first checks the database for its
    ''' own earlier result, so calling this again after a partial failure skips the finished stages.
    ''' </summary>
    Shared Function DoCardPay(ByVal ord As DirectOrder, ByVal pay_sum As Double) As Boolean
        Dim Success As Boolean = False


        Dim sc As New shop.Contract(ord.Contract)

        If Not Session.CheckConnection Then Throw New Exception("Подключение к серверу утеряно, повторите попытку позднее")
        'Дефаултное значения комиссии
        Dim comission As Double = sc.GetEx("comission", 0)

        Dim pay = pay_sum

        If Not Session.CheckConnection Then Throw New Exception("Соединение с сервером баз данных утеряно, операция отменена")

        ' Counts accepted acquiring records linked to the order GUID; a non-zero count means the
        ' card was already charged and the terminal step is skipped.
        Dim acqcount As Integer = CInt(Session.ExecuteScalar("select count(*) from [dbo].[AcquiringRecords] where [acqLink] = '" & ord.GUID.ToString & "' and [acqAccepted] = 1", False, Nothing))

        ' With Ctrl held and the "acq_canskip" right, a confirmed skip treats the card as charged
        ' without using the terminal, so the fiscal step below still runs.
        If My.Computer.Keyboard.CtrlKeyDown And pos.Rights.GetRight("acq_canskip") = "True" Then
            If UI.Question("Вы действительно хотите пропустить операцию оплаты по карте? Этот режим только для исправления сбоя по кассе") Then
                acqcount = 1
                Success = True

            End If
        End If

        If acqcount = 0 Then

            Dim terminal As String = shop.DevisionServices.GetEquaringTerminal
            If terminal = "" Then Throw New Exception("Эквайринговая система не настроена")


            'Пробиваем платеж
            Dim Sum As Integer = pay

            ' On success the returned Params are read below for the card, the transaction date and
            ' time, the terminal data and any printed slip.
            Dim pay_res = device.client.Equaring.DoPaymentGUI(terminal, pay, -1)

            If Not pay_res.IsOK Then Throw New Exception(pay_res.Description)

            acqcount = 1
            Dim a As New AcquiringRecords(0)
            ' For an own card, the contract's "comissions" XML children can override the
            ' percentage by matching the cardtype attribute to CardName; if several match, the
            ' last one wins.
            If CDbl(pay_res.Params("OwnCard")) = 1 Then
                If sc.Ex("data")("comissions") IsNot Nothing Then
                    Dim cardname As String = pay_res.Params("CardName")
                    For Each xe As Xml.XmlElement In sc.Ex("data")("comissions").ChildNodes
                        If xe.GetAttribute("cardtype") = cardname Then comission = CDbl(xe.GetAttribute("comission"))

                    Next
                End If
            End If
            With a
                .Link = ord.GUID
                .Owner = pay_res.Params("ClientName")
                .Own = CDbl(pay_res.Params("OwnCard")) = 1
                .Comission = comission
                .Processed = CDate(pay_res.Params("TrxDate") & " " & pay_res.Params("TrxTime"))

                .Amount = pay
                .Card = pay_res.Params("ClientCard")

                .Type = pay_res.Params("CardName")
                .Devision = shop.DevisionServices.CurrentDevision.ID

                .Merchant = pay_res.Params("MerchNum")
                .Terminal = pay_res.Params("TermNum")
                .AuthCode = pay_res.Params("AuthCode")
                .CardExpired = pay_res.Params("ClientExpiryDate")
                .RRN = pay_res.Params("RRN")
                .Hash = pay_res.Params("Hash")
                .PIN = (pay_res.Params("IsPIN") = "1")

                ' Every terminal parameter is copied into the record's extras; the "Cheque" text
                ' printed further down is read back from here.
                For Each pm As String In pay_res.Params.AllKeys
                    .SetEx(pm, pay_res.Params(pm))
                Next


                .Accepted = True

                If Not .Save() Then
                    Throw New Exception("Не удалось сохранить информацию о платеже")
                End If
            End With
            ' Storing the card on the order lets AddCardPaymentSQL put it into the commission
            ' row's description.
            ord.SetEx("cardnumber", a.Card)
            ord.Save()

            Success = True

        End If

        ' This stage runs whenever the device has a register, including when the card was charged
        ' on an earlier attempt.
        If shop.DevisionServices.CurrentDevice.KKM > 0 Then
            Dim cash As New shop.Cash(shop.DevisionServices.CurrentDevice.KKM)
            Dim ckkm As New device.client.OnlineKKM(cash.EntryPoint)
            Dim ar As New shop.AcquiringRecords(ord.GUID)
            ' The slip is printed on the register only when there is slip text and no separate
            ' printer is configured.
            If ar.GetEx("Cheque", "") <> "" Then
                If shop.DevisionServices.CurrentDevice.Printer = "" Then
                    Dim slipRes As device.client.OnlineKKM.OperationResult = ckkm.PrintSlip(ar.GetEx("Cheque", ""))
                    If Not slipRes.IsOk Then
                        UI.Alert("Ошибка печати слипа:" & vbNewLine & ar.GetEx("Cheque", ""))
                    End If
                End If
            End If
            ' An existing cash record of type 13 for the order GUID means the advance receipt was
            ' already issued, which blocks a second one.
            Dim cr_count As Integer = CInt(Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & ord.GUID.ToString & "' and cshType = 13 ", False, Nothing))

            If cr_count = 0 And acqcount > 0 Then

                If shop.DevisionServices.CurrentDevice.KKM > 0 Then

                    Dim ncash As New shop.Organisation(cash.Firm)
                    Dim cheque As New device.client.OnlineKKM.Cheque
                    With cheque
                        .DocumentNumber = "заказ №" & ord.ID
                        .DocumentInformation = "Плат. карта: " & ar.Card
                        .UserName = cash.Kassir.Name
                        .UserINN = cash.Kassir.INN
                        .NalogMode = ncash.NalogMode
                        ' With a separate printer configured, the register does not print the
                        ' receipt, and an e-mail is filled in only if none is set.
                        If shop.DevisionServices.CurrentDevice.Printer <> "" Then
                            If .Email = "" Then .Email = "noreply@taxcom.ru"
                            .PrintIt = False
                        End If


                    End With

                    ' A single advance line is used, with the price rounded to cents away from
                    ' zero (999.999 becomes 1000.00). The payment line repeats that rounded price,
                    ' so the two always match.
                    Dim chitem As New device.client.OnlineKKM.Cheque.Item With {.Name = "АВАНС", .Count = 1, .Price = Math.Round(pay_sum, 2, System.MidpointRounding.AwayFromZero), .NalogTax = 6}
                    chitem.ItemType = 1
                    chitem.PaymentMode = device.client.OnlineKKM.Cheque.Item.PaymentModes.Avans
                    cheque.Items.Add(chitem)
                    cheque.Payments.Add(New device.client.OnlineKKM.Cheque.Payment With {.Sum = Math.Round(chitem.Price, 2, System.MidpointRounding.AwayFromZero), .Type = 1})

                    Dim res As device.client.OnlineKKM.OperationResult = ckkm.Sale(cheque)


                    If res.IsOk Then

                        ' The register's reported serial number is written back to the cash record
                        ' whenever it differs.
                        If res.Results("SerialNumber") <> cash.Serial Then
                            cash.Serial = res.Results("SerialNumber")
                            cash.Save()
                        End If

                        'Дополняем информацией о кассовом чеке

                        Dim sqlfields As New SQL.classSQLCollection
                        With sqlfields
                            .Add("cshLink", ord.GUID)
                            If res.Results("CheckDate") <> "" Then .Add("[cshDate]", CDate(res.Results("CheckDate")))
                            .Add("[cshType]", 13)
                            .Add("[cshCash]", cash.ID)
                            .Add("[cshSumm]", pay_sum)
                            .Add("[cshComment]", "Авансовая оплата (эквайринг) по заказу №" & ord.ID & " от " & ord.CreateDate.ToShortDateString)
                            If res.Results("Session") <> "" Then .Add("[cshSession]", CInt(res.Results("Session")))
                            If res.Results("DocNumber") <> "" Then .Add("[cshDocNumberAll]", CInt(res.Results("DocNumber")))
                            If res.Results("CheckInSession") <> "" Then .Add("[cshDocNumber]", CInt(res.Results("CheckInSession")))
                            If res.Results("RNKKT") <> "" Then .Add("[cshKKT]", res.Results("RNKKT"))
                            If res.Results("FN") <> "" Then .Add("[cshFP]", res.Results("FN"))
                            If res.Results("FiscalSign") <> "" Then .Add("[cshSign]", res.Results("FiscalSign"))
                        End With
                        ' Result fields that came back empty are left out of the insert, so those
                        ' columns are not given values.
                        Session.Execute("insert into [dbo].[CashRecords] " & sqlfields.InsertData)
                        If Session.LastException IsNot Nothing Then Throw Session.LastException
                        ' With a separate printer, the cash record is read back; if none exists,
                        ' False is returned, and btnCard_Click then treats the card payment as
                        ' failed.
                        If shop.DevisionServices.CurrentDevice.Printer <> "" Then
                            If New shop.CashRecords(ord.GUID).IsNew Then
                                UI.Warning("По текущему заказу не формировался авансовый кассовый чек!")
                                Return False
                            End If
                        End If
                    Else  'Операция не удалась
                        ' All register error messages are joined with line breaks; a generic
                        ' message is used when there are none.
                        Dim msgText = ""
                        For Each msg In res.Exceptions
                            msgText &= If(msgText = "", "", vbNewLine) & msg
                        Next
                        If msgText = "" Then msgText = "Непредвиденная проблема при фискализации аванса! Обратитесь к администратору!"
                        Throw New Exception(msgText)
                    End If
                End If

            End If ' если аванса не пробивали, пробиваем

        End If

        Return Success
    End Function
    ''' <summary>
    ''' Refunds return_sum for a single order entry. Both the acquiring record and the cash record
    ''' are keyed by the entry GUID rather than the order GUID, so each entry is refunded and
    ''' fiscalised on its own.
    ''' </summary>
    Shared Function DoCardReturn(ByVal ord As DirectOrder, ByVal doe As DirectOrderEntry, ByVal return_sum As Double) As Boolean
        Dim Success As Boolean = False
        ' Requires a workstation with a register, because the refund slip and the return receipt
        ' are both produced on it.
        If shop.DevisionServices.CurrentDevice.KKM = 0 Then
            Throw New Exception("Возврат без банковского чека не допустим. Перейдите на рабочее место с ККМ.")
        End If
        Dim cash As New shop.Cash(shop.DevisionServices.CurrentDevice.KKM)
        Dim ckkm As New device.client.OnlineKKM(cash.EntryPoint)

        Dim return_pay = return_sum




        If Not Session.CheckConnection Then Throw New Exception("Соединение с сервером баз данных утеряно, операция отменена")

        ' Counts accepted acquiring records for the entry GUID; a non-zero count skips the
        ' terminal refund and goes straight to fiscalisation.
        Dim acqcount As Integer = CInt(Session.ExecuteScalar(String.Format("select count(*) from [dbo].[AcquiringRecords] where [acqLink] = '{0}' and [acqAccepted] = 1", doe.GUID.ToString), False, Nothing))

        If acqcount = 0 Then
            Dim terminal As String = shop.DevisionServices.GetEquaringTerminal
            If terminal = "" Then Throw New Exception("Эквайринговая система не настроена")
            'Пробиваем платеж
            Dim Pay_card As String = ""
            Dim owner As String = ""

            Dim ar As New shop.AcquiringRecords(doe.GUID)
            If ar.ID > 0 Then
                ' Unless Ctrl is held and the "acq_allowany" right is granted, the refund is
                ' restricted to the card and owner of the entry's existing acquiring record.
                ' Otherwise, or when no record exists, empty strings are passed.
                If Not (My.Computer.Keyboard.CtrlKeyDown And pos.Rights.GetRight("acq_allowany") = "True") Then
                    Pay_card = ar.Card
                    owner = ar.Owner
                End If

            End If

            Dim pay_res = device.client.Equaring.DoReturnGUI(terminal, return_pay, -1, Pay_card, owner)
            If pay_res.IsOK Then
                acqcount = 1
                ' The refund slip is printed on the register right away, without the printer test
                ' DoCardPay uses.
                ckkm.PrintSlip(pay_res.Params("Cheque"))

                Dim a As New AcquiringRecords(0)
                With a
                    .Link = doe.GUID
                    .Owner = pay_res.Params("ClientName")
                    .Own = CDbl(pay_res.Params("OwnCard")) = 1

                    .Processed = CDate(pay_res.Params("TrxDate") & " " & pay_res.Params("TrxTime"))

                    ' The refund is recorded as a negative amount, the opposite sign of the
                    ' payment records.
                    .Amount = -return_pay
                    .Card = pay_res.Params("ClientCard")

                    .Type = pay_res.Params("CardName")
                    ' Unlike DoCardPay, the division comes from pos.Program.CurrentDevision.
                    .Devision = pos.Program.CurrentDevision

                    .Merchant = pay_res.Params("MerchNum")
                    .Terminal = pay_res.Params("TermNum")
                    .AuthCode = pay_res.Params("AuthCode")
                    .CardExpired = pay_res.Params("ClientExpiryDate")
                    .RRN = pay_res.Params("RRN")
                    .Hash = pay_res.Params("Hash")
                    .PIN = (pay_res.Params("IsPIN") = "1")

                    For Each pm As String In pay_res.Params.AllKeys
                        .SetEx(pm, pay_res.Params(pm))
                    Next


                    If Not .Save Then
                        Throw New Exception("При записи эквайринговой операции произошла ошибка! Обратитесь к администратору!")
                    End If
                End With
            Else
                Throw New Exception(pay_res.Description)
            End If

        End If


        ' Cash records of type 13 for the entry GUID guard against issuing a second return
        ' receipt.
        Dim cr_count As Integer = CInt(Session.ExecuteScalar("select count(*) from [dbo].[CashRecords] where [cshLink] = '" & doe.GUID.ToString & "' and cshType = 13 ", False, Nothing))

        If cr_count = 0 And acqcount > 0 Then
            If shop.DevisionServices.CurrentDevice.KKM > 0 Then

                Dim ncash As New shop.Organisation(cash.Firm)
                Dim cheque As New device.client.OnlineKKM.Cheque
                With cheque
                    .DocumentNumber = "Возврат по заказу №" & ord.ID
                    .UserName = cash.Kassir.Name
                    .UserINN = cash.Kassir.INN
                    .NalogMode = ncash.NalogMode
                    .EnableCheckSumm = False
                    If shop.DevisionServices.CurrentDevice.Printer <> "" Then
                        If .Email = "" Then .Email = "noreply@taxcom.ru"
                        .PrintIt = False
                    End If
                End With

                ' Same single advance line as the sale, rounded the same way, but it is sent
                ' through Returns instead of Sale.
                Dim chitem As New device.client.OnlineKKM.Cheque.Item With {.Name = "АВАНС", .Count = 1, .Price = Math.Round(return_sum, 2, System.MidpointRounding.AwayFromZero), .NalogTax = 6}
                chitem.ItemType = 1
                chitem.PaymentMode = device.client.OnlineKKM.Cheque.Item.PaymentModes.Avans
                cheque.Items.Add(chitem)
                cheque.Payments.Add(New device.client.OnlineKKM.Cheque.Payment With {.Sum = Math.Round(chitem.Price, 2, System.MidpointRounding.AwayFromZero), .Type = 1})

                Dim res As device.client.OnlineKKM.OperationResult = ckkm.Returns(cheque)


                If res.IsOk Then

                    If res.Results("SerialNumber") <> cash.Serial Then
                        cash.Serial = res.Results("SerialNumber")
                        cash.Save()
                    End If

                    'Дополняем информацией о кассовом чеке

                    Dim sqlfields As New SQL.classSQLCollection
                    With sqlfields
                        .Add("cshLink", doe.GUID)
                        If res.Results("CheckDate") <> "" Then .Add("[cshDate]", CDate(res.Results("CheckDate")))
                        .Add("[cshType]", 13)
                        .Add("[cshCash]", cash.ID)
                        ' The cash record stores the refund as a negative sum and names the entry
                        ' ID in its comment.
                        .Add("[cshSumm]", -return_sum)
                        .Add("[cshComment]", "Возврат аванса (эквайринг) по заказу №" & ord.ID & " от " & ord.CreateDate.ToShortDateString & " поз. " & doe.ID)
                        If res.Results("Session") <> "" Then .Add("[cshSession]", CInt(res.Results("Session")))
                        If res.Results("DocNumber") <> "" Then .Add("[cshDocNumberAll]", CInt(res.Results("DocNumber")))
                        If res.Results("CheckInSession") <> "" Then .Add("[cshDocNumber]", CInt(res.Results("CheckInSession")))
                        If res.Results("RNKKT") <> "" Then .Add("[cshKKT]", res.Results("RNKKT"))
                        If res.Results("FN") <> "" Then .Add("[cshFP]", res.Results("FN"))
                        If res.Results("FiscalSign") <> "" Then .Add("[cshSign]", res.Results("FiscalSign"))
                    End With
                    Session.Execute("insert into [dbo].[CashRecords] " & sqlfields.InsertData)
                    If Session.LastException IsNot Nothing Then Throw Session.LastException
                    ' Without a separate printer the register already printed the receipt, so the
                    ' call succeeds here. With a printer, the cash record is read back and False
                    ' is returned if it is missing.
                    If shop.DevisionServices.CurrentDevice.Printer = "" Then Return True

                    If New shop.CashRecords(doe.GUID).IsNew Then
                        UI.Warning("По текущему возврату аванса не сформировался кассовый чек! Обратитесь к администратору!")
                        Return False
                    End If

                Else  'Операция не удалась
                    Dim msgText = ""
                    For Each msg In res.Exceptions
                        msgText &= If(msgText = "", "", vbNewLine) & msg
                    Next
                    If msgText = "" Then msgText = "Непредвиденная проблема при фискализации возврата аванса по заказу! Обратитесь к администратору!"
                    Throw New Exception(msgText)
                End If
            End If
        End If

        ' Reached when the entry already had both records, or when the register step was skipped
        ' because no receipt was needed.
        Success = True
        Return Success
    End Function

End Class
