''' <summary>
''' Shows the bonus card attached to the current context and lets the user pick or drop one. SetCard
''' loads the card and its client, then writes either the card number padded to six digits (so 42
''' reads "000042") or, when the number is not positive, the client's phone, followed by the client
''' name. It also shows the card's free balance, or hides the balance label when the id is not
''' positive. A left click raises PhoneRequest so the host can supply a phone, prefills
''' frmCardAssign with it, and on a returned card calls SetCard before raising CardChanged; the drop
''' button does the same with id 0. A right click opens ctxCard just below the link, and the balance
''' label is kept 5 pixels to the right of the link whenever the link resizes.
''' </summary>
Public Class BonusCardControl

    Private c_card As Cards = Nothing
    Private c_client As Clients = Nothing

    Public Sub SetCard(ByVal id As Integer)

        If id > 0 Then
            c_card = New Cards(id, Nothing)
            c_client = New Clients(c_card.Client, Nothing)

            If c_card.Number > 0 Then
                lnkSwitch.Text = CStr(c_card.Number).PadLeft(6, "0"c)
            Else
                lnkSwitch.Text = c_client.Phone
            End If
            lnkSwitch.Text += ", " + c_client.Name

            Dim balances As Double = c_card.GetBalanceFree

            lblBalances.Show()

            If balances > 0 Then
                lblBalances.Text = String.Format("на счету <b>{0}</b>", Cards.Bals(balances))
            Else
                lblBalances.Text = "на счету пока нет баллов"
            End If
        Else
            lnkSwitch.Text = "без бонусной карты"
            lblBalances.Hide()
            lblBalances.Text = "Без бонусной карты"
        End If

    End Sub

    Private Sub lnkSwitch_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSwitch.SizeChanged
        lblBalances.Left = lnkSwitch.Left + lnkSwitch.Width + 5
    End Sub

    Public Event CardChanged(ByVal newid As Integer)

    Public Event PhoneRequest(ByVal phone As PhoneArgs)
    Private Sub lnkSwitch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkSwitch.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim phone As New BonusCardControl.PhoneArgs
            RaiseEvent PhoneRequest(phone)

            Dim form As New frmCardAssign
            If phone.Phone <> "" Then form.txtPhone.Text = phone.Phone

            Dim card As Cards = form.GetCard()

            If card IsNot Nothing Then
                SetCard(card.ID)
                RaiseEvent CardChanged(card.ID)
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim pt As Point = System.Windows.Forms.Cursor.Position
            pt.X -= e.X
            pt.Y -= e.Y - lnkSwitch.Height

            ctxCard.Show(pt)
        End If
    End Sub

    Private Sub btnDropCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDropCard.Click
        SetCard(0)
        RaiseEvent CardChanged(0)
    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Class PhoneArgs
        Public Phone As String = ""
    End Class
End Class
