' Shows a modal dialog for picking an AKB discount and saves the chosen one as a discount on a
' given order. CreateDiscount stores the order, fills the combo box, shows the form and builds the
' discount from the selected item, while btnOK closes with OK only once an item is selected.
Imports soldaro.pos
Imports lordetra.ui

Public Class frmGoodAKB

    Private Sub LoadDiscounts()
        Dim ob As List(Of GoodAKB.AKBDiscount) = GoodAKB.GetDiscounts()
        cmbType.Items.Clear()
        For Each d As GoodAKB.AKBDiscount In ob
            cmbType.Items.Add(d)
        Next
        ' Clear leaves no selection, so a non-empty list always starts on its first entry.
        If cmbType.SelectedIndex = -1 AndAlso cmbType.Items.Count > 0 Then
            cmbType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Set by CreateDiscount before the dialog opens; only its ID is used.
    ''' </summary>
    Dim c_order As Order
    Public Function CreateDiscount(order As Order) As OrderDiscounts
        c_order = order
        LoadInfo()
        If ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Dim dt As GoodAKB.AKBDiscount = cmbType.SelectedItem
            Dim od As New OrderDiscounts() With {.Type = OrderDiscounts.Types.AKB, .Order = c_order.ID}
            With od
                .Description = "Скидка при приеме старой АКБ (" & dt.Title & ")"
                .Sum = dt.Discount
                ' The title, price and discount are copied into extra fields as chosen at this
                ' moment.
                .SetEx("akbtitle", dt.Title)
                .SetEx("akbprice", dt.Price)
                .SetEx("akbdiscount", dt.Discount)
            End With
            If od.Save() Then
                Return od
            Else
                ' A failed save shows the session's last exception, then falls through to return
                ' Nothing.
                UI.Error(Program.Session.LastException)
                od = Nothing
            End If
        Else
            Return Nothing
        End If
        Return Nothing
    End Function

    Private Sub LoadInfo()
        Call LoadDiscounts()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If cmbType.SelectedItem Is Nothing Then
            UI.Warning("Укажите модель принимаемого АКБ")
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
