''' <summary>Finds the bonus card of a client by phone, issuing one (without a number) when the client has none.</summary>
Public Class frmCardAssign
    ''' <summary>What the customer monitor shows while the form is open.</summary>
    Public Property MonitorAction As String = ""
    Public Property MonitorParams As String = ""
    Private c_card As Cards

    Public Function GetCard() As Cards
        If PosMonitor.HaveMonitor AndAlso MonitorAction <> "" Then PosMonitor.SetView(MonitorAction, MonitorParams)
        ShowDialog(Program.PrimaryWindow)
        Return c_card
    End Function

    ''' <summary>An address a card's owner gives must be a full one: it throws when it is empty.</summary>
    Public Shared Sub CheckAddress(addr As Object)
        If addr Is Nothing OrElse addr.ToString.Trim = "" Then Throw New ArgumentException("Адрес клиента не указан")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim phone = SMS.ClearNumber(txtPhone.Text)
        If phone.Length <> 11 Then UI.Warning("Укажите номер телефона клиента", Nothing) : Return
        Dim client = Program.Session.QueryValue("select top 1 clID from [dbo].[Clients] where [clPhone] = @p0 order by clID", Mid(phone, 2))
        If client Is Nothing OrElse IsDBNull(client) Then UI.Warning("Клиент с телефоном " & phone & " не найден", Nothing) : Return
        Dim id = Program.Session.QueryValue("select top 1 cardID from [dbo].[Cards] where [cardClient] = @p0 order by cardActive desc, cardID", CInt(client))
        If id IsNot Nothing AndAlso Not IsDBNull(id) Then
            c_card = New Cards(CInt(id))
        Else
            c_card = New Cards(0) With {.Client = CInt(client)}
            If Not c_card.Save() Then UI.Error(Program.Session.LastException, Nothing) : c_card = Nothing : Return
        End If
        DialogResult = DialogResult.OK
    End Sub
End Class
