' A modal form that pays cash out of a contract's balance. The contract link and the division link
' fill the form's fields, and btnOK reads those fields. On OK the form validates the input and, if
' the fiscal box is checked, prints a return receipt on the current device's online cash register.
' It then builds SQL scripts for linked money movements and runs them together in one collection.
' Callers must use CreateRKO, which fills the labels before showing the form.
Imports soldaro.pos
Imports soldaro.device.client
Imports lordetra.ui

Public Class frmCashExRKO
    ''' <summary>
    ''' Selected contract ID, where 0 means none. Only the contract link handler sets it, after
    ''' rights and lock checks.
    ''' </summary>
    Private c_contract As Integer = 0
    ''' <summary>
    ''' Sale contract of the chosen division, which receives the matching positive movement. 0 means
    ''' the cash is issued without a cash desk.
    ''' </summary>
    Private c_devision_contract As Integer = 0
    ''' <summary>
    ''' Division ID written on every movement record. It is set together with c_devision_contract.
    ''' </summary>
    Private c_devision As Integer = 0
    Private c_beforeedit As Double = 0

    ''' <summary>
    ''' Returns True only when DialogResult is OK. btnOK sets OK only after the scripts run
    ''' successfully.
    ''' </summary>
    Public Function CreateRKO() As Boolean
        LoadInfo()
        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshClientContract()
        If c_contract > 0 Then
            Dim cont As New Contract(c_contract)
            Dim cli As New Client(cont.Client)
            lnkContract.Text = "Договор №" & cont.ID & " от " & cont.Date.ToShortDateString & ", " & cli.Name
            ' Shows the contract balance with two decimals, the same value btnOK later checks the
            ' sum against.
            Label5.Text = FormatNumber(cont.GetBalance(), 2)
        Else
            lnkContract.Text = "Не указан"
            Label5.Text = "0,00"
        End If
    End Sub

    Private Sub LoadInfo()
        RefreshDev()
        RefreshClientContract()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If c_contract = 0 Then
            UI.Error("Укажите договор")
            Return
        End If
        ' Without a division, the form goes on only if the right cash_rko_nodev is exactly the
        ' string "True" and the user confirms. Otherwise it stops.
        If c_devision_contract = 0 Then
            If Rights.GetRight("cash_rko_nodev") = "True" Then
                If UI.Question("Вы действительно хотите оформить выдачу наличных без кассы?") = False Then
                    Return
                End If

            Else
                UI.Error("Укажите подразделение в котором производится выдача")
                Return
            End If
        End If

        If numSumm.Value = 0 Then
            UI.Error("Укажите сумму")
            Return
        End If

        'проверяем есть ли просрочки, если есть, то блокируем с бонусного счета
        Dim drops As String = ContractTypeBonus.HaveParentDrops(c_contract)
        ' Any non-empty result blocks the payout and is shown to the user as returned.
        If drops <> "" Then
            UI.Error("Выдача с выбранного бонусного счета не возможна из-за наличия просрочек по основным договорам: " & vbNewLine & drops)
            Return
        End If
        'проверяем всю ли сумму можно вернуть
        Dim c As New Contract(c_contract)
        Dim bal As Double = c.GetBalance
        ' The balance must cover the sum. For example, a balance of 500 and a sum of 600 gives
        ' -100 and a warning, while a sum of exactly 500 passes.
        If bal - numSumm.Value < 0 Then
            UI.Warning("На балансе договора не достаточно средств, для проведения расходного кассового ордера")
            Return
        End If
        'Проведение 
        Dim IsFiscal As Boolean = chkFiscal.Checked
        Dim IsCorrect As Boolean = False
        ' In the fiscal path, IsCorrect comes only from the register's result, so a failed receipt
        ' leaves the database untouched.
        If IsFiscal Then
            'пробиваем чек
            Dim kassa As New Cash(DevisionServices.CurrentDevice.KKM)
            Dim org As New Organisation(kassa.Firm)
            Dim ch As New OnlineKKM.Cheque With {
                .DocumentNumber = "",
                .UserName = kassa.Kassir.Name,
                .UserINN = kassa.Kassir.INN,
                .NalogMode = org.NalogMode
            }

            'Приход -> Возврат
            With ch
                ' A single item of count 1 priced at the full sum makes the receipt total equal
                ' the cash payment. The rate passed is 18 when NalogMode is 1 and 0 otherwise.
                .Items.Add(New OnlineKKM.Cheque.Item() With {
                    .Name = If(txtComment.Text = "", "Возврат оплаты по договору", txtComment.Text),
                    .Count = 1,
                    .Price = numSumm.Value,
                    .NalogTax = OnlineKKM.GetNalogByRate(If(org.NalogMode = 1, 18, 0), OnlineKKM.Cheque.Item.NalogTaxes.БезНДС),
                    .Devision = numSection.Value
                })
            End With
            ch.Payments.Add(New OnlineKKM.Cheque.Payment With {
                .Type = OnlineKKM.Cheque.Payment.PaymentTypes.Наличные,
                .Sum = numSumm.Value
            })

            Dim KKM As New OnlineKKM(kassa.EntryPoint)
            ' Sends the cheque as a return operation rather than a sale.
            Dim Res = KKM.Returns(ch)
            IsCorrect = Res.IsOk
            If Not IsCorrect Then
                UI.Error("Ошибка при печати чека возврата. Выдача не проведена.")
            End If

        Else
            'Ручная операция
            IsCorrect = True
        End If


        If IsCorrect Then
            'Все проверки пройдены, продолжаем проведение
            'создаем обновляем у договора баланс - создаем 2 денежных движения, право списания на договор с расходами, денежное на счет который выдаем наличный расчет.

            Dim g As Guid = Guid.NewGuid
            Dim g2 As Guid = Guid.NewGuid
            Dim cl As New Specialized.StringCollection

            Dim mn As New MoneyIO
            mn.GUID = g
            mn.Link = g2
            ' The negative sum debits the client contract.
            mn.Sum = -numSumm.Value
            mn.Description = "РКО: Возврат оплаты от " & Today.ToShortDateString
            mn.Contract = c_contract
            mn.Devision = c_devision
            mn.IsInput = True
            mn.State = MoneyIO.States.Executed
            mn.IsManual = False
            mn.Date = DateAndTime.Today
            mn.PayDate = DateAndTime.Today
            mn.Type = MoneyIO.Types.Cash
            ' Scripts are collected instead of executed so that all records go through one
            ' ExecuteCollection call.
            cl.Add(mn.ScriptInsert())
            mn = Nothing
            ' An internal balance record, linked to g, is added only when the contract's
            ' definition allows internal balance.
            If c.GetDefinition.CanInternalBalance = True Then
                Dim rq As New MoneyIOInternal
                With rq
                    .Link = g
                    .Contract = c_contract
                    .Date = DateAndTime.Today
                    .Description = "РКО: Возврат оплаты"
                    .Devision = c_devision
                    .Summ = -numSumm.Value
                    .Manual = False
                    cl.Add(.SaveSQL())
                End With
            End If
            ' Counterpart credit on the division's sale contract. For a sum of 1000, the client
            ' contract gets -1000 and the division contract gets +1000.
            If c_devision_contract > 0 Then
                Dim mn2 As New MoneyIO
                mn2.GUID = g2
                mn2.Link = g
                mn2.Sum = numSumm.Value
                mn2.Description = "РКО: Возврат оплаты по договору №" & c_contract
                mn2.Contract = c_devision_contract
                mn2.Devision = c_devision
                mn2.IsInput = True
                mn2.State = MoneyIO.States.Executed
                mn2.IsManual = False
                mn2.Date = DateAndTime.Today
                mn2.PayDate = DateAndTime.Today
                mn2.Type = MoneyIO.Types.Cash
                cl.Add(mn2.ScriptInsert())
                mn2 = Nothing
            End If

            ' On success the form sets OK, closes, and processes pending messages before the alert
            ' is shown.
            If Program.Session.ExecuteCollection(cl, False) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
                Application.DoEvents()
                UI.Alert("Выдача успешно проведена.")
            Else
                ' On failure the message comes from Session.LastException and the form stays open
                ' for another try.
                UI.Error("Ошибка: " & Program.Session.LastException.Message)
            End If
        End If



    End Sub

    Private Sub lnkContract_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim frm As New frmSelectContract
        Dim s As String = ""
        ' Builds a comma list of contract type IDs whose right rko_cont_<ID> is "True". For
        ' example, allowed types 3 and 7 give the condition "contType in (3,7)".
        For Each t As ContractType In Program.ContractTypes
            If Rights.GetRight("rko_cont_" & t.ID) = "True" Then
                s &= If(s = "", "", ",") & t.ID
            End If
        Next
        ' An empty list means no permitted type, so selection stops before an empty "in ()"
        ' condition is built.
        If s = "" Then
            UI.Error("Нет доступа ни одного типа договора для формирования РКО")
            Return
        End If
        frm.SetCondition("contType in (" & s & ")")
        frm.ByAssign = True
        Dim cont As Contract = frm.SelectContract
        If cont Is Nothing = False Then
            ' A contract with the extra value lockmoney set to "True" is rejected, and the
            ' previous selection is kept.
            If cont.GetEx("lockmoney", "") = "True" Then
                UI.Warning("Выдача наличных по выбранному счету запрещена")
                Return
            End If
            c_contract = cont.ID
            RefreshClientContract()
        End If
    End Sub

    Private Sub RefreshDev()
        If c_devision_contract > 0 Then
            Dim cont As New Contract(c_devision_contract)
            lnkDevision.Text = cont.Title
        Else
            lnkDevision.Text = "Не выбран"
        End If
    End Sub

    Private Sub lnkDevision_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim d As New frmDevisionSelect
        ' The first slot holds an optional warehouse filter. The others keep only active divisions
        ' that have a sale contract.
        Dim filters As String() = {"", "otdSaleContract > 0", "otdActive = 1"}
        ' Scope "self" blocks division selection entirely. Scope "shop" limits it to the current
        ' division's warehouse, and any other value leaves the first filter empty.
        If Rights.GetRight("cash_scope") = "self" Then
            UI.Error("Вы можете формировать операции только по своему отделу")
            Return
        End If
        If Rights.GetRight("cash_scope") = "shop" Then
            filters(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        End If
        Dim dv As Devision = d.SelectDevision(filters)
        If dv Is Nothing = False Then
            c_devision_contract = dv.SaleContract
            c_devision = dv.ID
            RefreshDev()
        End If
    End Sub

    Private Sub btnKKM_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub frmCashExRKO_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
