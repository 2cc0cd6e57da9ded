Imports soldaro.services

Public Class frmWorkNormedCatalogs
    ''' <summary>
    ''' Filled only by a double-click on a grid cell; SelectCatalog returns it when the dialog
    ''' closes with OK.
    ''' </summary>
    Private c_selected As WorkCatalog
    ''' <summary>
    ''' Slot 0 restricts the list to active catalogs; slot 1 holds the search condition, which stays
    ''' empty until text is typed.
    ''' </summary>
    Private c_filter() As String = {"[wctActive] = 1", ""}
    ''' <summary>
    ''' Rows are loaded before the modal dialog opens, so the grid is filled on first display.
    ''' </summary>
    Public Function SelectCatalog() As WorkCatalog
        LoadItems()
        If ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function
    Private Sub LoadItems()
        Dim rdr As SessionReader = PublicData.Session.ExecuteReader($"select * from [dbo].[WorkCatalog] {GetFilter(c_filter)} order by [wctTitle]", False, Nothing)
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()

        While rdr.Read
            Dim row As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            ' The catalog ID in the row Tag is what SelectIt reads back.
            row.Tag = rdr("wctID")
            row.Cells("itmTitle").Value = CStr(rdr("wctTitle"))
            row.Cells("itmModel").Value = CStr(rdr("wctExternalID"))
            row.Cells("itmID").Value = CInt(rdr("wctID"))
            row.EndEdit()
        End While
        rdr.Close()
        Me.grdItems.EndInit()
    End Sub
    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        ' The clicked cell's parent row supplies the ID, and the WorkCatalog is built from that ID
        ' only.
        c_selected = New WorkCatalog(CInt(sender.ParentRow.Tag), Nothing)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Each keystroke rebuilds the condition over title and external ID and reloads the grid.
        c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text, "[wctTitle],[wctExternalID]")
        LoadItems()
    End Sub
End Class
