' Tops up a card's account either with cash or through a payment on a bank terminal, as a wizard
' dialog. Create loads the card, enables only the payment modes the current division's settings
' allow, and shows the dialog modally. Leaving the sum page either books the cash money movement
' and the card operation at once, or starts a background worker that runs the terminal payment and
' saves an acquiring record. The completion handler then books the movement net of commission and
' the card operation. The money movement and card operation always carry c_guid, as does the
' acquiring record on the card path, and a completed operation lands on the wipKKM page.
Imports System.Xml
Imports soldaro.device
Imports soldaro.pos
Imports lordetra.ui

Public Class frmCardOperationMoney

    Private Class PaymentArgs


        Enum Modes
            Cash
            Card
        End Enum


    End Class


    Private c_cardid As Integer
    Private c_card As Cards
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Raised only while the code itself switches to wipKKM, so that any wipSum validation fired
    ''' during that switch returns at once instead of booking the cash payment a second time.
    ''' </summary>
    Private c_skip As Boolean = False
    ''' <summary>
    ''' One value per dialog instance, shared by every record this dialog creates so they can be
    ''' matched to one another.
    ''' </summary>
    Private ReadOnly c_guid As Guid = Guid.NewGuid
    ''' <summary>
    ''' Kept across worker runs, so that a retry after the terminal approved the payment only
    ''' re-saves the record instead of charging the card again.
    ''' </summary>
    Private c_acq As AcquiringRecords
    Private c_operation As CardsOperations
    ''' <summary>
    ''' c_card must be set before the dialog is shown, because GetDescription reads it; the result
    ''' is True only when the dialog closes with OK.
    ''' </summary>
    Public Function Create(ByVal card As Integer) As Boolean
        c_cardid = card
        c_card = New Cards(c_cardid)
        LoadInfo()
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function
    Private Sub LoadInfo()
        ' The terminal option needs both a non-empty terminal and a positive acquiring contract,
        ' and cash needs a positive sale contract; with both disabled the mode page can never be
        ' passed forward.
        rbtAcq.Enabled = (DevisionServices.GetEquaringTerminal <> "" And DevisionServices.GetEquaringContract > 0)
        rbtNal.Enabled = DevisionServices.CurrentDevision.SaleContract > 0
        c_loading = False
    End Sub

    Private Sub wipMode_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipMode.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If Not rbtAcq.Checked And Not rbtNal.Checked Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Необходимо выбрать способ пополнения бонусного счета"
            End If
        End If

    End Sub

    Private Sub wipSum_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipSum.PageValidating
        ' Validation is skipped entirely during the programmatic jump below.
        If c_skip Then Return

        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' A zero sum is rejected here, so neither payment path runs without an amount.
            If numSum.Value = 0 Then
                e.Valid = False
                e.ErrorText = "Укажите сумму пополнения"
                e.ErrorIconType = MessageBoxIcon.Exclamation
            Else
                ' The mode page guarantees one option is checked, so this branch is the cash path.
                If Not rbtAcq.Checked Then

                    Dim mio As MoneyIO = New MoneyIO
                    With mio
                        .Contract = DevisionServices.CurrentDevision.SaleContract
                        .Description = GetDescription()
                        .Devision = DevisionServices.CurrentDevision.ID
                        .Link = c_guid
                        .IsInput = True
                        .State = MoneyIO.States.Executed
                        ' The movement is stored with the sign flipped while the card operation
                        ' gets the positive value: entering 500 gives Sum -500 here and Sum 500
                        ' below.
                        .Sum = -numSum.Value
                        ' Each failed step shows the same error and closes the dialog as
                        ' cancelled, so a failed card operation can leave the saved movement
                        ' behind.
                        If .Save Then
                            c_operation = New CardsOperations
                            With c_operation
                                .Type = CardsOperations.CardsOperationsTypes.Money
                                .Card = c_cardid
                                .Description = "Наличными"
                                .Devision = DevisionServices.CurrentDevision.ID
                                .GUID = c_guid
                                .Sum = numSum.Value
                                .SetEx("paymode", "cash")
                                If .Save Then
                                    If Not .Complete() Then
                                        UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                                        DialogResult = DialogResult.Cancel
                                        Close()
                                    End If
                                Else
                                    UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                                    DialogResult = DialogResult.Cancel
                                    Close()
                                End If
                            End With
                        Else
                            UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                            DialogResult = DialogResult.Cancel
                            Close()
                        End If
                    End With
                    c_skip = True
                    ' Refusing the forward move and setting the page directly sends the cash path
                    ' straight to wipKKM, past any pages in between.
                    e.Valid = False
                    wizPrimary.SelectedPage = wipKKM
                    c_skip = False
                Else
                    ' The page change itself is not refused here; the booking waits for the
                    ' worker's completion handler.
                    wrkDo.RunWorkerAsync()
                End If
            End If


        End If
    End Sub
    ''' <summary>
    ''' Runs on a background thread; any exception thrown here reaches wrkDo_RunWorkerCompleted as
    ''' e.Error rather than the UI.
    ''' </summary>
    Private Sub wrkDo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
        ' The terminal already approved this payment; only the record is saved again.
        If c_acq IsNot Nothing AndAlso c_acq.Accepted Then
            If Not c_acq.Save() Then Throw New Exception("Не удалось сохранить информацию о платеже")
            Return
        End If
        Dim r As soldaro.device.client.Equaring.Result = soldaro.device.client.Equaring.DoPayment(DevisionServices.GetEquaringTerminal, numSum.Value)
        ' A declined or failed terminal result becomes an exception whose message is the code, a
        ' colon and the description.
        If Not r.IsOK Then Throw New Exception(r.Code & ": " & r.Description)
        c_acq = New AcquiringRecords
        Dim cntr As Contract = New Contract(DevisionServices.GetEquaringContract)

        Dim comission As Double = 0
        ' A commission is looked up only when the terminal reports OwnCard as 1; it comes from the
        ' contract's comissions XML, the last child whose cardtype equals the reported CardName
        ' winning, and stays 0 when nothing matches.
        If r.Params("OwnCard") = 1 Then
            If Not cntr.Ex("data")("comissions") Is Nothing Then
                Dim c_cardtype As String = r.Params("CardName")
                For Each c As XmlElement In cntr.Ex("data")("comissions").ChildNodes
                    If c.GetAttribute("cardtype") = c_cardtype Then
                        comission = c.GetAttribute("comission")
                    End If
                Next
            End If
        End If

        With c_acq
            .Link = c_guid
            .Owner = r.Params("ClientName")
            .Own = r.Params("OwnCard") = 1
            .Comission = comission
            ' The transaction date and time arrive as separate strings and are joined with a space
            ' before CDate parses them.
            .Processed = CDate(r.Params("TrxDate") & " " & r.Params("TrxTime"))
            .Amount = numSum.Value
            .Card = r.Params("ClientCard")
            .Type = r.Params("CardName")
            .Devision = DevisionServices.CurrentDevision.ID
            .Merchant = r.Params("MerchNum")
            .Terminal = r.Params("TermNum")
            .AuthCode = r.Params("AuthCode")
            .CardExpired = r.Params("ClientExpiryDate")
            .RRN = r.Params("RRN")
            .Hash = r.Params("Hash")
            .PIN = r.Params("IsPIN") = "1"
            ' Every parameter the terminal returned is also kept as an extended value, including
            ' those already mapped to fields above.
            For Each k As String In r.Params.AllKeys
                .SetEx(k, r.Params(k))
            Next
            ' Accepted is set before saving, so if the save fails the retry reaches the early
            ' branch and saves again without charging.
            .Accepted = True
            If Not .Save() Then
                Throw New Exception("Не удалось сохранить информацию о платеже")
            End If
        End With
    End Sub
    Private Function GetDescription() As String
        ' Uses the card number when it is positive, otherwise the client's phone; both forms
        ' append the card's ID.
        Dim cl As Client = New Client(c_card.Client)
        Dim c_desc As String = ""
        If c_card.Number > 0 Then
            c_desc = "Пополнение бонусной карты №" & c_card.Number & " (рег. №" & c_card.ID & ")"
        Else
            c_desc = "Пополнение бонусной карты №" & cl.Phone & " (рег. №" & c_card.ID & ")"
        End If
        Return c_desc
    End Function
    Private Sub wrkDo_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            ' Answering no cancels the dialog; answering yes reruns the worker, whose early branch
            ' decides between re-saving and a new charge.
            If UI.QuestionImportant("Операция с банковской картой прошла с ошибкой: " & e.Error.Message & vbCrLf & "Повторить попытку?") Then
                ' A retry starts a new payment on the terminal unless one was already approved.
                wrkDo.RunWorkerAsync()
            Else
                DialogResult = DialogResult.Cancel
                Close()
            End If
        Else

            Dim mio As MoneyIO = New MoneyIO
            ' Commission is a percentage of the amount rounded to two places away from zero:
            ' Amount 1000 and Comission 2.5 give 25.00, so the movement below is -975 while the
            ' card is credited the full 1000.
            Dim _comiss As Double = Math.Round(c_acq.Amount * c_acq.Comission / 100, 2, MidpointRounding.AwayFromZero)
            With mio
                .Contract = DevisionServices.GetEquaringContract
                .Description = GetDescription()
                .Devision = DevisionServices.CurrentDevision.ID
                .Link = c_guid
                .IsInput = True
                .State = MoneyIO.States.Executed
                .Sum = -(c_acq.Amount - _comiss)
                If .Save Then
                    c_operation = New CardsOperations
                    With c_operation
                        .Type = CardsOperations.CardsOperationsTypes.Money
                        .Card = c_cardid
                        .Description = "Картой №" & c_acq.Card & ", " & c_acq.Owner
                        .Devision = DevisionServices.CurrentDevision.ID
                        .GUID = c_guid
                        .Sum = c_acq.Amount
                        .SetEx("paymode", "card")
                        If .Save Then
                            If Not .Complete() Then
                                UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                                DialogResult = DialogResult.Cancel
                                Close()
                            Else
                                ' On full success the card path ends on the same wipKKM page as
                                ' the cash path.
                                wizPrimary.SelectedPage = wipKKM
                            End If
                        Else
                            UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                            DialogResult = DialogResult.Cancel
                            Close()
                        End If
                    End With
                Else
                    UI.Error("Не удалось провести операцию. Обратитесь к администратору!")
                    DialogResult = DialogResult.Cancel
                    Close()
                End If
            End With
        End If
    End Sub
End Class
