' Shows warehouses from shop_Warehouses in a grid, sorted by town order and then by name. Each
' row's Tag holds its Warehouse, which DrawRow and EditShop read. By default a double-click opens
' the warehouse in frmShop. When the form is opened through SelectWarehouse, a double-click
' instead returns that warehouse. Loading, refreshing and a successful add all rebuild the grid
' through ReadWarehouses.
Imports lordetra.ui

Public Class frmShops
    ''' <summary>
    ''' Set only by SelectWarehouse and never reset, so it switches double-click from editing to
    ''' picking for the life of the form.
    ''' </summary>
    Private c_selection As Boolean = False
    Private c_selected As Warehouse
    Public Function SelectWarehouse() As Warehouse
        c_selection = True
        btnAdd.Enabled = False
        ' The result is non-null only when EditShop has stored a row and closed the form with OK;
        ' closing with Cancel returns Nothing.
        If ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        End If
        Return Nothing
    End Function
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
    ''' <summary>
    ''' Fills only the cells that come from the Warehouse; the division and town cells are written
    ''' by ReadWarehouses, so a redraw after an edit leaves them as they were.
    ''' </summary>
    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        Dim itm As Warehouse = r.Tag
        With r
            .Cells("itmName").Value = itm.Name
            .Cells("itmShot").Value = itm.ShotName
            .Cells("itmAddress").Value = itm.Address
            .Cells("itmActive").Value = If(itm.Active, "Да", "Нет")
        End With
    End Sub
    Private Sub LoadItems()
        Program.Session.ExecuteReader("select * from [dbo].[shop_Warehouses] order by townOrder, whName", AddressOf ReadWarehouses, 60)
    End Sub
    Private Sub frmShops_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub EditShop(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick
        If c_selection Then
            c_selected = sender.ParentRow.Tag
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
            Return
        End If
        Dim shopw As New frmShop()
        ' The row is redrawn only when EditWarehouse returns True.
        If shopw.EditWarehouse(sender.ParentRow.Tag) Then
            DrawRow(sender.ParentRow)
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Instead of adding one row, a saved new warehouse triggers a full reload, so it appears
        ' in sorted order along with its town and division cells.
        Dim wh As New Warehouse(0, Nothing)
        Dim shopw As New frmShop
        If shopw.EditWarehouse(wh) Then
            LoadItems()
        End If
    End Sub

    Private Sub ReadWarehouses(sqlRead As Session.ReaderArgs)
        ' Clearing first makes a refresh replace the rows rather than append to them.
        grdItems.DataRows.Clear()
        While sqlRead.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            With row
                .Tag = New Warehouse(sqlRead)
                DrawRow(row)
                ' A zero whDev leaves the cell empty, as does a null townTitle below.
                If sqlRead.Values("whDev") > 0 Then
                    .Cells("itmDevisions").Value = CInt(sqlRead.Values("whDev"))
                End If
                If Not IsDBNull(sqlRead.Values("townTitle")) Then
                    .Cells("itmTown").Value = CStr(sqlRead.Values("townTitle"))
                End If
                .EndEdit()
            End With
        End While
    End Sub
End Class
