''' <summary>
''' Lists, in name order, the vendor plugins whose CanConfig is True, with one grid row per vendor
''' and the vendor object kept in the row's Tag. Double-clicking a name cell fetches that vendor's
''' settings item and saves it only when the vendor's Config returns True.
''' </summary>
Public Class frmVendorSettings

    Private c_setting As New soldaro.shop.DatabaseServices.DynamicDatabaseCollection(5)

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub LoadItems()
        For Each gv As GoodVendor In (From vgi As GoodVendor In GoodVendors.Cast(Of Object)() Where vgi.CanConfig Order By vgi.Name)
            Dim newRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            newRow.Tag = gv

            newRow.Cells("itmName").Value = gv.Name
            newRow.EndEdit()
        Next
    End Sub

    Private Sub frmVendorSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub ConfigIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        Dim gv As GoodVendor = sender.ParentRow.Tag

        ' Settings are keyed by the vendor ID as a string, so ID 7 uses key "7".
        Dim itm As soldaro.shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem = c_setting.Item(CStr(gv.ID))
        If gv.Config(itm) Then
            itm.Save(Nothing)
        End If

    End Sub
End Class
