''' <summary>
''' Modal editor for an order line: Edit stores the entry, fills the controls from its reportid and
''' reportdate values and its pay price, and returns whether OK was pressed. OK writes the sum to
''' both sale and discounted price, then passes the entry to its parent's ChangeItem.
''' </summary>
Public Class frmGoodOcencaReportEntryEdit
    Dim c_oe As OrderEntry

    Public Function Edit(ByVal oe As OrderEntry) As Boolean

        c_oe = oe

        LoadInfo()

        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = DialogResult.OK

    End Function

    Private Sub LoadInfo()
        Me.txtCode.Text = c_oe.GetEx("reportid", 0)
        Me.calDate.Value = CDate(c_oe.GetEx("reportdate", ""))

        Me.numSumm.Value = c_oe.PayPrice
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        c_oe.SalePrice = numSumm.Value
        c_oe.DiscountedPrice = numSumm.Value

        c_oe.Parent.ChangeItem(c_oe)

        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
