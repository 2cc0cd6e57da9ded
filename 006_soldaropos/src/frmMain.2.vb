''' <summary>The barcode status menu: "Настройка" picks the scanner, "Подключить" connects to it.</summary>
Partial Class frmMain
    Private Sub btnBarSettings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBarSettings.ItemClick
        GlobalBarcode.ReselectScanner()
    End Sub

    Private Sub btnBarConnect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBarConnect.ItemClick
        GlobalBarcode.ServerChanged()
    End Sub
End Class
