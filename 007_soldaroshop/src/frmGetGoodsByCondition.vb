''' <summary>
''' Modal dialog listing goods that match a condition string, under a contract built from the
''' order's contract.
''' </summary>
Public Class frmGetGoodsByCondition
    Dim c_order As Order
    Dim c_cont As Contract

    Public Sub ShowBrowser(ByVal o As Order, ByVal item As String)
        c_order = o
        c_cont = New Contract(o.Contract, Nothing)
        ctrlGoods.Contract = c_cont
        ctrlGoods.ShowByCondition(item)
        ShowDialog(lordetra.ui.UI.PrimaryWindow)
    End Sub

End Class
