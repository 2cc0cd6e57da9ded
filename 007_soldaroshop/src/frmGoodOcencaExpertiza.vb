''' <summary>
''' Modal editor for an expert-opinion entry. Edit keeps the entry, fills the controls from its
''' extended fields and pay price, and returns True only when the dialog closes with OK.
''' </summary>
Public Class frmGoodOcencaExpertiza
    Dim c_oe As OrderEntry
	Public Function Edit(oe As OrderEntry) As Boolean
        c_oe = oe
        LoadInfo()
        Return ShowDialog(taa.ui.UI.PrimaryWindow) = DialogResult.OK
    End Function
    Private Sub LoadInfo()
        txtCode.Text = c_oe.GetEx("expertid", 0)
        Dim sExpertDate As String = CStr(c_oe.GetEx("expertdate", ""))
        ' Without a stored date, the date control keeps its own default value.
        If sExpertDate <> "" Then calDate.Value = CDate(sExpertDate)
        numSumm.Value = c_oe.PayPrice
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' The edited amount becomes both the sale and discounted price before the parent is told
        ' of the change.
        c_oe.SalePrice = numSumm.Value
        c_oe.DiscountedPrice = numSumm.Value
        c_oe.Parent.ChangeItem(c_oe)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
