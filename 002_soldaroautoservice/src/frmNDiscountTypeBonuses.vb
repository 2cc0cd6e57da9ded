' Lets an operator spend a loyalty card's free bonus points as a discount on a work order, and
' writes the matching card ledger entries when the order is completed or reopened.
' NDiscountBonuses.Create refreshes the order's discounts and opens the wizard form. The form
' reads the free balance through a stored procedure, caps the amount, confirms it with a phone
' check, and saves one or two discount rows. Those rows carry Type 1, equal to
' NDiscountBonuses.ID, so the shared completion handlers can later find them and turn them into
' card debits or reversals.
Imports System.ComponentModel
Imports DevExpress.XtraWizard
Imports taa.ui

Public Class frmNDiscountTypeBonuses
    Dim c_n As WorkNaryad
    Dim c_card As pos.Cards
    Dim c_client As shop.Client
    ''' <summary>
    ''' Free bonuses returned by the stored procedure; zero means there is nothing to spend and the
    ''' form is never shown.
    ''' </summary>
    Dim c_balance As Double = 0

    ''' <summary>
    ''' Returns True only when the balance is nonzero and the dialog ends with OK.
    ''' PhoneCheck1_PhoneChecked sets OK after the discounts are saved. c_n must be assigned first
    ''' because LoadBalance reads c_n.Card.
    ''' </summary>
    Public Function CreateDiscounts(ByVal n As WorkNaryad) As Boolean
        c_n = n

        If (LoadBalance()) Then
            Return (Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
        End If
        UI.Warning("На бонусном счету нет свободных бонусных баллов, которые можно обменять на скидку", Nothing)
        Return (False)
    End Function

    Private Function LoadBalance() As Boolean
        ' Only an exact zero from the procedure stops the flow; the card and client are loaded
        ' only after this check passes.
        c_balance = PublicData.Session.ExecuteScalar(String.Format("exec [dbo].[card_GetFreeBonuses] {0}", c_n.Card), False, Nothing)
        If (c_balance = 0) Then
            Return (False)
        End If
        c_card = New pos.Cards(c_n.Card, Nothing)
        c_client = New shop.Client(c_card.Client, Nothing)

        lblBalance.Text = FormatNumber(c_balance, 2)
        Dim summ As Double = c_n.GetSumm()
        lblSum.Text = FormatNumber(summ, 2)
        lblWorks.Text = FormatNumber(c_n.GetWorksSum(), 2)
        lblMats.Text = FormatNumber(c_n.GetMaterialSum(), 2)

        ' The amount cannot exceed either the free balance or the order total. Example: a balance
        ' of 1500 and a sum of 1000 give a maximum of 1000, which is also preselected as the
        ' value.
        numSum.Maximum = Math.Min(c_balance, summ)
        numSum.Value = numSum.Maximum

        Return (True)
    End Function

    ''' <summary>
    ''' Only forward navigation is checked, so going back never triggers validation or the phone
    ''' confirmation.
    ''' </summary>
    Private Sub wipSum_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipSum.PageValidating
        If (e.Direction = Direction.Forward) Then

            If (numSum.Value = 0) Then
                e.ErrorText = "Укажите сумму скидки"
            End If
            ' When there is no error, the page starts the phone confirmation instead of saving.
            ' The discounts are written only in the PhoneChecked handler, after the client's phone
            ' is confirmed.
            If (e.ErrorText <> "") Then
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.Valid = False
            Else
                ' The {0} placeholder is left in the template for PhoneCheck1 to fill. The chosen
                ' amount is appended through pos.Cards.BalsRod.
                PhoneCheck1.MessageTemplate = "{0} - для подтверждения списания " & pos.Cards.BalsRod(numSum.Value)
                PhoneCheck1.CheckPhone(c_client.Phone)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an unsaved row with Sum 0 and Destination Works; callers set the sum and switch the
    ''' destination for materials. Type 1 must stay equal to NDiscountBonuses.ID, or the completion
    ''' handlers will not find the row. Link ties the row to the card's GUID.
    ''' </summary>
    Private Function CreateDiscount() As WorkNaryadDiscounts
        Dim d As New WorkNaryadDiscounts(0)
        With d
            .Type = 1
            .Sum = 0
            .Destination = NaryadDiscountType.Destinations.Works
            .Description = String.Format("Бонусные баллы с карты №{0} ({1})", c_card.Number, c_card.ID)
            .Link = c_card.GUID
            .Naryad = c_n.ID
        End With
        Return (d)
    End Function

    ''' <summary>
    ''' Spreads the amount over works first, then materials. Example: 1000 with works 600 and
    ''' materials 800 saves a works discount of 600, and the remaining 400 becomes a materials
    ''' discount of 400. With works at zero, the whole amount goes to materials.
    ''' </summary>
    Private Sub PhoneCheck1_PhoneChecked(sender As pos.PhoneCheck) Handles PhoneCheck1.PhoneChecked
        Dim minus As Double = numSum.Value
        Dim works As Double = c_n.GetWorksSum()
        Dim mats As Double = c_n.GetMaterialSum()
        If (works > 0) Then
            Dim d As WorkNaryadDiscounts = CreateDiscount()
            If (works >= minus) Then
                d.Sum = minus
                minus = 0
            Else
                d.Sum = works
                minus = minus - works
            End If
            d.Save()
        End If
        ' Runs only when works did not absorb the whole amount. Any part that exceeds works plus
        ' materials is left unsaved.
        If (minus > 0 And mats > 0) Then
            Dim d As WorkNaryadDiscounts = CreateDiscount()
            d.Destination = NaryadDiscountType.Destinations.Materials
            If (mats >= minus) Then
                d.Sum = minus
                minus = 0
            Else
                d.Sum = mats
                minus = minus - mats
            End If
            d.Save()
        End If
        ' The OK result is what makes CreateDiscounts return True.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class

''' <summary>
''' Discount type 1: spending a card's bonus points, allowed for both works and materials.
''' </summary>
Public Class NDiscountBonuses
    Inherits NaryadDiscountType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Потратить бонусные баллы"
        End Get
    End Property

    Public Overrides Function Applicable(n As WorkNaryad) As Boolean
        ' Offered only for orders that have a card number above zero.
        Return (n.Card > 0)
    End Function

    Public Overrides Function ApplyDiscount(n As WorkNaryad, d As WorkNaryadDiscounts, sqls As Specialized.StringCollection) As Boolean
        Return (MyBase.ApplyDiscount(n, d, sqls))
    End Function

    ''' <summary>
    ''' Subscribes to shared order events rather than instance ones, so each new instance adds one
    ''' more pair of handlers.
    ''' </summary>
    Public Sub New()
        AddHandler WorkNaryadType.NaryadComplete, Sub(e As WorkNaryadType.NaryadArgs)
                                                      If (e.Naryad.Discounts.Count > 0) Then
                                                          For Each d As WorkNaryadDiscounts In e.Naryad.Discounts
                                                              ' Picks only rows created by this discount type,
                                                              ' whose Type is set to 1 in CreateDiscount.
                                                              If (d.Type = ID) Then
                                                                  Dim cio As New pos.CardsIO(0, Nothing)
                                                                  With cio
                                                                      .Link = e.Naryad.GUID
                                                                      .Activate = Now
                                                                      .Active = True
                                                                      .Card = e.Naryad.Card
                                                                      .DirectLink = d.GUID
                                                                      ' The sum is negated so completing the order debits
                                                                      ' the card. Example: a 400 discount becomes -400.
                                                                      .Sum = d.Sum * (-1)
                                                                      If (d.Destination = Destinations.Works) Then
                                                                          .Description = String.Format("Скидка на работы по заказ-наряду №{0}", e.Naryad.ID)
                                                                      Else
                                                                          .Description = String.Format("Скидка на материалы по заказ-наряду №{0}", e.Naryad.ID)
                                                                      End If
                                                                      .Devision = e.Naryad.WorkAt
                                                                      ' The statement is appended to e.SQL instead of
                                                                      ' being executed here, so it runs with the rest of
                                                                      ' the caller's completion batch.
                                                                      e.SQL.Add(.SaveSQL())
                                                                  End With
                                                              End If
                                                          Next
                                                      End If
                                                  End Sub
        AddHandler WorkNaryadType.NaryadUnComplete, Sub(e As WorkNaryadType.NaryadArgs)
                                                        If (e.Naryad.Discounts.Count > 0) Then
                                                            For Each d As WorkNaryadDiscounts In e.Naryad.Discounts
                                                                If (d.Type = ID) Then
                                                                    ' Deactivates the debit rows written on completion,
                                                                    ' matched through the discount GUID stored in
                                                                    ' DirectLink.
                                                                    e.SQL.Add(String.Format("update [dbo].[CardsIO] set [cardioActive] = 0 where [cardioDeirectLink] = '{0}'", d.GUID.ToString))
                                                                    Dim cio As New pos.CardsIO(0, Nothing)
                                                                    With cio
                                                                        .Link = e.Naryad.GUID
                                                                        .Activate = Now
                                                                        .Active = False
                                                                        .Card = e.Naryad.Card
                                                                        .DirectLink = d.GUID
                                                                        ' A positive sum mirrors the earlier debit; this
                                                                        ' reversal record is itself saved as inactive.
                                                                        .Sum = d.Sum
                                                                        If (d.Destination = Destinations.Works) Then
                                                                            .Description = String.Format("Отмена скидки на работы по заказ-наряду №{0}", e.Naryad.ID)
                                                                        Else
                                                                            .Description = String.Format("Отмена скидки на материалы по заказ-наряду №{0}", e.Naryad.ID)
                                                                        End If
                                                                        .Devision = e.Naryad.WorkAt
                                                                        e.SQL.Add(.SaveSQL())
                                                                    End With
                                                                End If
                                                            Next
                                                        End If
                                                    End Sub
    End Sub
    Public Overrides ReadOnly Property Destination As NaryadDiscountType.Destinations
        Get
            Return (Destinations.Both)
        End Get
    End Property

    Public Overrides Function Create(n As WorkNaryad) As Boolean
        ' Refreshes the order's discounts before the form reads the order, works and materials
        ' sums.
        n.UpdateDiscounts()
        Using f As New frmNDiscountTypeBonuses
            Return (f.CreateDiscounts(n))
        End Using
    End Function

    ''' <summary>
    ''' Always refuses; the only way to change the amount is to delete the discount and create a new
    ''' one.
    ''' </summary>
    Public Overrides Function Edit(d As WorkNaryadDiscounts) As Boolean
        UI.Error("Редактирование согласованного использования бонусных баллов не может быть отредактировано. Для внесения изменений необходимо удалить и согласовать новую", Nothing)
        Return (False)
    End Function
End Class
