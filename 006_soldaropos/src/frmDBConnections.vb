' Fills the grid once on form load, one grid row per connection returned by the sys_dbconnections
' procedure.
Imports soldaro.services
Public Class frmDBConnections

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadItems()
        Dim rs As SessionReader = Program.Session.ExecuteReader("exec sys_dbconnections", False, Nothing)
        ' Clearing first makes a reload replace the grid's rows instead of appending duplicates.
        grdItems.DataRows.Clear()

        Do While rs.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            row.Cells("itmHost").Value = CStr(rs("hostname"))
            row.Cells("itmMAC").Value = CStr(rs("net_address"))
            ' A null mngName falls back to the loginame column.
            If Not IsDBNull(rs("mngName")) Then
                row.Cells("itmUser").Value = CStr(rs("mngName"))
            Else
                row.Cells("itmUser").Value = CStr(rs("loginame"))
            End If

            row.Cells("itmApp").Value = CStr(rs("program_name"))
            row.Cells("itmCount").Value = CInt(rs("concnt"))

            ' Commits the new row to the grid.
            row.EndEdit()
        Loop

        rs.Close()
    End Sub

    Private Sub frmDBConnections_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
    End Sub
End Class
