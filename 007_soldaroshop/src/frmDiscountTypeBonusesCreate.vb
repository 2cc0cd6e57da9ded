' Lets the cashier write off bonus points from the order's card as a discount, gated by phone
' confirmation. CreateDiscount stores the order, and LoadInfo reads the card, client and free
' balance, then caps the amount. After that the wizard dialog is shown modally. Moving forward
' from the amount page starts PhoneCheck1 on the client's phone. Its PhoneChecked event saves the
' discount and closes the dialog with OK, which is the only way CreateDiscount returns a
' non-Nothing result.
Option Strict On

Public Class frmDiscountTypeBonusesCreate

    Private c_result As OrderDiscounts
    Private c_order As Order
    Private c_card As soldaro.pos.Cards
    Private c_client As Client

#Region " Constructors "
    Public Sub New()

        ' Этот вызов требуется конструктору форм Windows Forms.
        InitializeComponent()

    End Sub
#End Region

#Region " Methods "
    '*******************************************************************
    '* Создание скидки
    '*******************************************************************
    Public Function CreateDiscount(ByVal order As Order) As OrderDiscounts
        c_order = order

        ' With no free points LoadInfo shows an error and the dialog is never opened.
        If Not LoadInfo() Then
            Return Nothing
        End If

        ' Both outcomes reset the customer monitor to the order view before returning.
        If Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then
            If pos.PosMonitor.HaveMonitor Then pos.PosMonitor.SetView("order", "id=" & c_order.ID)

            Return c_result
        Else
            If pos.PosMonitor.HaveMonitor Then pos.PosMonitor.SetView("order", "id=" & c_order.ID)

            Return Nothing
        End If
    End Function

    '*******************************************************************
    '* Загрузка данных
    '*******************************************************************
    Private Function LoadInfo() As Boolean
        Dim summ As Double = c_order.GetSumm

        lblSum.Text = FormatCurrency(summ, 2)
        c_card = New soldaro.pos.Cards(c_order.Card)
        c_client = New Client(c_card.Client)

        Dim balance As Double = c_card.GetBalanceFree()

        ' A zero or negative free balance is rejected, so the amount control never gets a maximum
        ' of zero or less.
        If balance <= 0 Then
            taa.ui.UI.Error("На бонусном счете клиента нет доступных для списания баллов.")

            Return False
        End If

        lblBalance.Text = FormatNumber(balance, 2)

        ' The maximum is the smaller of balance and order sum; balance 500 against sum 320 allows
        ' at most 320.
        If balance > summ Then
            numDrop.Maximum = CType(summ, Decimal)
        Else
            numDrop.Maximum = CType(balance, Decimal)
        End If

        ' The amount starts at the full allowed write-off.
        numDrop.Value = numDrop.Maximum

        Return True
    End Function
#End Region

#Region " EventHandlers "
    Private Sub wipCount_PageValidating(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipCount.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' A zero amount blocks moving forward, so no confirmation is requested for nothing.
            If numDrop.Value = 0 Then
                e.Valid = False
                e.ErrorText = "Укажите сумму баллов для списания с бонусного счета"
                e.ErrorIconType = System.Windows.Forms.MessageBoxIcon.Exclamation
            Else
                With PhoneCheck1
                    ' All three texts show the amount rounded to two decimals; the template keeps
                    ' a {0} placeholder for PhoneCheck1 to fill.
                    .MonitorCallIntro = "Для подтверждения списания " & pos.Cards.BalsRod(Math.Round(numDrop.Value, 2)) & " с Вашей бонусной карты, позвоните по номеру ниже (бесплатно)"
                    .MonitorSMSIntro = "Для списания " & pos.Cards.BalsRod(Math.Round(numDrop.Value, 2)) & " сообщите полученный PIN"
                    .MessageTemplate = " Код подтверждения списания " & pos.Cards.BalsRod(Math.Round(numDrop.Value, 2)) & ": {0}"
                    .CheckPhone(c_client.Phone)
                End With
            End If
        End If
    End Sub

    '*******************************************************************
    '* Если изменилось значение CanCancel у объекта проверки номера, то отображаем это в мастере
    '*******************************************************************
    Private Sub PhoneCheck1_CancelChanged(ByVal sender As soldaro.pos.PhoneCheck) Handles PhoneCheck1.CancelChanged
        ' The check page's cancel button follows whatever PhoneCheck1 currently allows.
        wipCheck.AllowCancel = PhoneCheck1.CanCancel
    End Sub

    '*******************************************************************
    '* Телефон подтвержден
    '*******************************************************************
    Private Sub PhoneCheck1_PhoneChecked(ByVal sender As soldaro.pos.PhoneCheck) Handles PhoneCheck1.PhoneChecked
        ' The discount is created only after confirmation, linked to the card GUID and locked,
        ' with the description recording whether PIN or call was used.
        c_result = New OrderDiscounts(0)

        With c_result
            .Order = c_order.ID
            .Link = c_card.GUID
            .Description = "Списание бонусных баллов (подтверждено " & If(PhoneCheck1.CanSMS, "PIN", "звоноком") & ")"
            .Devision = DevisionServices.CurrentDevision.ID
            .Locked = True
            .Sum = Convert.ToDouble(numDrop.Value)
            .Type = OrderDiscounts.Types.Bonuses

            ' On save failure the error is shown and the dialog stays open; DialogResult OK is
            ' what makes CreateDiscount return c_result.
            If Not .Save() Then
                taa.ui.UI.Error(Program.Session.LastException)
            Else
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End With
    End Sub

#End Region
End Class
