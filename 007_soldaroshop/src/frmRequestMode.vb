' Shows a modal dialog for choosing how an order is reserved, then runs a stored procedure to
' create the reservation. DoReserve must be called first, because it stores the order that
' btnOK_Click reads. It returns True only when the click handler set OK after a call that left no
' recorded exception.
Imports lordetra.ui

Public Class frmRequestMode
    Dim c_ord As Order
    Public Function DoReserve(ByVal ord As Order) As Boolean
        c_ord = ord

        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With neither mode chosen, only a warning is shown and the dialog stays open.
        If Not rbtGarantSell.Checked And Not rbtPre.Checked Then
            UI.Warning("Укажите режим резервирования товара.", Nothing)
        Else
            ' The mode is sent as 1 for rbtGarantSell and 0 otherwise, so order 42 gives "exec
            ' dbo.shop_OrderReserveCreate 42, 1".
            Program.Session.Execute("exec dbo.shop_OrderReserveCreate " & c_ord.ID & ", " & If(rbtGarantSell.Checked, "1", "0"), False, Nothing)

            ' Success is judged by Session.LastException, not by a thrown exception.
            If Program.Session.LastException Is Nothing Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Function MakeReserve(ByVal mode As Integer) As Object

    End Function
End Class
