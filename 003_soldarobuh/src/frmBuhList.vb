''' <summary>
''' A read-only list window over one query (frmSafes, frmVendorBalances, frmBrowseReclamation):
''' the first column's value is the row's ID, a double-click opens the row.
''' </summary>
Public Class frmBuhList
    Protected Overridable Sub LoadItems()
    End Sub
    Protected Overridable Sub OpenItem(id As Integer)
    End Sub

    ''' <summary>cols: "column|header" pairs, the first one being the ID column.</summary>
    Protected Sub LoadGrid(sql As String, ParamArray cols As String())
        grdItems.Rows.Clear()
        If grdItems.Columns.Count = 0 Then
            For Each c In cols
                grdItems.Columns.Add(c.Split("|"c)(0), c.Split("|"c)(1))
            Next
        End If
        Dim r = Database.Session.ExecuteReader(sql)
        If r Is Nothing Then
            taa.ui.UI.Error(Database.Session.LastException)
            Return
        End If
        While r.Read
            grdItems.Rows.Add((From c In cols Select If(IsDBNull(r(c.Split("|"c)(0))), Nothing, r(c.Split("|"c)(0)))).ToArray)
        End While
        r.Close()
    End Sub

    Private Sub frmBuhList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
    Private Sub grdItems_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellDoubleClick
        If e.RowIndex >= 0 Then OpenItem(CInt(grdItems.Rows(e.RowIndex).Cells(0).Value))
    End Sub
End Class
