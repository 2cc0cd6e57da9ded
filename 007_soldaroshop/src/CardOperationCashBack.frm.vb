' Books change from a sale onto a customer's bonus card through a modal dialog. CreateOperation
' checks that the current division has a sale contract and that a card was given, loads the card
' and contract into the labels, and shows the form. On OK, a cash movement and a type 3 card
' operation are saved under one shared GUID, and then the operation is completed. The caller gets
' True only when the dialog closes with OK.
Imports soldaro.pos
Imports lordetra.ui
Public Class frmCardOperationCashBack
    Private c_card As Cards
    Private c_cont As Contract
    ''' <summary>
    ''' Created once per form and written to both the MoneyIO Link and the card operation GUID, so
    ''' the cash row can be deleted by this key when a later step fails.
    ''' </summary>
    Private ReadOnly c_guid As Guid = Guid.NewGuid

    ''' <summary>
    ''' Returns False without showing the form when the division has no sale contract or when card
    ''' is 0.
    ''' </summary>
    Public Function CreateOperation(ByVal card As Integer) As Boolean
        If DevisionServices.CurrentDevision.SaleContract = 0 Then
            UI.Error("Нет кассового договора для текущего подразделения", Nothing)
            Return False
        End If
        If card = 0 Then
            UI.Error("Чтобы вернуть сдачу, неоходимо указать бонусную карту", Nothing)
            Return False
        End If
        c_card = New Cards(card, Nothing)
        c_cont = New Contract(DevisionServices.CurrentDevision.SaleContract, Nothing)
        ' Must run after c_card and c_cont are set, because it reads both.
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With New Client(c_card.Client, Nothing)
            ' This label text is reused as part of the MoneyIO description when OK is pressed.
            lblCard.Text = c_card.Number & " (рег. №" & c_card.ID & "), " & .FullName
        End With
        lblCash.Text = c_cont.GetDefinition.Name & " №" & c_cont.ID
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A zero sum only shows an error, and the dialog stays open for correction.
        If numSum.Value = 0 Then
            UI.Error("Не указана сумма сдачи", Nothing)
            Exit Sub
        End If
        With New MoneyIO(0, Nothing)
            .Contract = c_cont.ID
            .Description = "Сдача на бонусный счет - " & lblCard.Text
            .Devision = DevisionServices.CurrentDevision.ID
            .Link = c_guid
            .IsInput = True
            .State = MoneyIO.States.Executed
            ' The cash row stores the negative of the entered amount, while the card operation
            ' stores it as entered: entering 50 gives -50 here and 50 on the card operation.
            .Sum = -numSum.Value
            ' On a failed save nothing has been written yet, so the form just stays open.
            If Not .Save(Nothing) Then Exit Sub
        End With
        With New CardsOperations(0, Nothing)
            ' 3 matches CardOperationCashBack.ID, so that class's accept handler credits the card.
            .Type = 3
            .Card = c_card.ID
            .Description = ""
            .Devision = DevisionServices.CurrentDevision.ID
            .GUID = c_guid
            .Sum = numSum.Value
            ' On a failed save or Complete the cash movement saved above is removed, so no change
            ' stays booked without its bonus credit and OK again books it only once.
            If Not .Save(Nothing) Then Program.Session.QueryExecute("delete from [dbo].[MoneyIO] where [pioLink] = @p0", c_guid.ToString) : Exit Sub
            ' When Complete fails, the form closes with Cancel instead of staying open.
            If Not .Complete Then
                Program.Session.QueryExecute("delete from [dbo].[MoneyIO] where [pioLink] = @p0", c_guid.ToString)
                UI.Error("Не удалось провести операцию. Обратитесь к администратору!", Nothing)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
