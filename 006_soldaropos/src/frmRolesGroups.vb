' Lists the manager role groups in a grid, reloading them when Refresh is clicked. LoadGroups
' passes a sorted query and a callback to Session; the callback refills the grid on success or
' reports Session.LastException on failure.
Imports taa.ui

Public Class frmRolesGroups


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()
    End Sub

    Private Sub LoadGroups()
        Session.ExecuteReader("select * from [dbo].[ManagerRolesGroups] order by [mrgTitle]",
                         Sub(e As soldaro.services.Session.ReaderArgs)
                             If e.IsOk Then
                                 grdGroups.BeginInit()
                                 ' Clearing first makes each refresh replace the rows rather than
                                 ' append to them.
                                 grdGroups.DataRows.Clear()
                                 While e.Read()
                                     Dim row As Xceed.Grid.DataRow = grdGroups.DataRows.AddNew
                                     ' Tag keeps the raw mrgID value, while the grpID cell gets it
                                     ' through CInt, which throws on a non-numeric value or
                                     ' DBNull.
                                     row.Tag = e.Values("mrgID")
                                     row.Cells("grpID").Value = CInt(e.Values("mrgID"))
                                     row.Cells("grpTitle").Value = e.Values("mrgTitle")
                                     row.EndEdit()
                                 End While
                                 grdGroups.EndInit()
                             Else
                                 ' On failure the grid keeps its earlier rows.
                                 UI.Error(Session.LastException, Nothing)
                             End If
                         End Sub, 60)

    End Sub

End Class
