''' <summary>
''' Shows a web catalog in a modal dialog and turns clicks on its /add/ links into a goods search
''' for the order passed to Browse.
''' </summary>
Public Class frmBrowseByCatalog


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Dim c_ord As Order

    Public Sub Browse(ByVal ord As Order)
        c_ord = ord

        ' The tick count makes each URL unique, so a cached page is not reused.
        webCat.Navigate("http://catalog.example/?nocache=" & Now.Ticks)

        ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub webCat_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles webCat.Navigating
        If Not e.Url.PathAndQuery.StartsWith("/add/") Then Return

        e.Cancel = True

        ' Mid is 1-based, so position 6 drops "/add/"; for example "/add/AB-12(x)" becomes "AB 12
        ' x " after the replacements.
        Dim query = Mid(e.Url.PathAndQuery, 6)
        query = Replace(query, "-", " ")
        query = Replace(query, "/", " ")
        query = Replace(query, "(", " ")
        query = Replace(query, ")", " ")
        query = Replace(query, "'", " ")

        Dim frmBrowseGoods As New soldaro.shop.frmGetGoodsByCondition
        frmBrowseGoods.ctrlGoods.txtSearch.Text = query
        frmBrowseGoods.ShowBrowser(c_ord, soldaro.services.mdlSQL.GetSearchConditionByMultyField(query, "tvArt,tvName"))
    End Sub
End Class
