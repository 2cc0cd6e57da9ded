' Shows a modal dialog for editing an order entry that holds a duplicate of a valuation report. It
' loads the entry's stored report number, date and price into the controls, and on OK writes them
' back into the entry's name, extended fields and prices. It then hands the entry to its parent's
' ChangeItem. Edit sets the entry before showing and returns True only on OK.
Imports System.Windows.Forms
Imports lordetra.ui

Public Class frmGoodOcencaReportDublicateEntryEdit
    Private c_oe As OrderEntry

    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_oe = oe
        loadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub loadInfo()
        ' Any failing step is skipped, so a missing or unconvertible stored value leaves that
        ' control at its default.
        On Error Resume Next
        ' A non-empty "dubentry" locks the report number and date so only the sum stays editable.
        If c_oe.GetEx("dubentry") <> "" Then
            txtCode.ReadOnly = True
            calDate.Enabled = False
            calDate.MaxDate = CDate("01.01." & Year(Today) + 100)
        End If

        txtCode.Text = c_oe.GetEx("dubreportid", 0)
        calDate.Value = CDate(c_oe.GetEx("dubdate", Date.Today))
        numSumm.Value = CDec(c_oe.PayPrice)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim info As String = c_oe.GetEx("dubdata", "")
        ' Extra "dubdata" text is appended after a comma only when present, so the name has no
        ' trailing separator.
        If info <> "" Then info = ", " & info
        With c_oe
            .Name = "Дубликат отчета оценки №" & txtCode.Text & " от " & calDate.Value.ToShortDateString & info
            .SetEx("dubreportid", txtCode.Text)
            .SetEx("dubdate", calDate.Value.ToShortDateString)
            .SalePrice = CDbl(numSumm.Value)
            ' Keeping the discounted price equal to the sale price means no discount is applied.
            .DiscountedPrice = .SalePrice
        End With
        c_oe.Parent.ChangeItem(c_oe)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
