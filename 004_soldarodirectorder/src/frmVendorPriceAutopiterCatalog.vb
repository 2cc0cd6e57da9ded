''' <summary>
''' The catalogue choice the Autopiter search answers when a number is in more than one catalogue:
''' one line per catalogue, "id::number::name".
''' </summary>
Public Class frmVendorPriceAutopiterCatalog
    Public Class CatalogData
        Public id As String
        Public number As String
        Public name As String
    End Class

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The chosen catalogue, or Nothing when the choice is cancelled.</summary>
    Public Function SelectCatalog(data As String) As CatalogData
        For Each line In Split(data, Chr(10))
            Dim p = Split(line.TrimEnd(Chr(13)), "::")
            If p.Length < 3 Then Continue For
            lstCatalogs.Items.Add(New ListViewItem({p(2), p(1)}) With {.Tag = New CatalogData With {.id = p(0), .number = p(1), .name = p(2)}})
        Next
        If lstCatalogs.Items.Count > 0 Then lstCatalogs.Items(0).Selected = True
        If ShowDialog(pos.Program.PrimaryWindow) <> DialogResult.OK Then Return Nothing
        Return CType(lstCatalogs.SelectedItems(0).Tag, CatalogData)
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lstCatalogs.DoubleClick
        If lstCatalogs.SelectedItems.Count = 1 Then DialogResult = DialogResult.OK
    End Sub
End Class
