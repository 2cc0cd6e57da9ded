' A dialog listing all roles in a grid, ordered by title. SelectRole fills the grid and shows it
' modally. Double-clicking a cell stores that row's role and closes with OK.
Imports Xceed.Grid
Public Class frmDevisionRolesSelect
    Private c_result As DevisionManagersRoles = Nothing
    Public Function SelectRole() As DevisionManagersRoles
        LoadRoles()
        ' Gives Nothing unless the dialog closed with OK.
        Return If(ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK, c_result, Nothing)
    End Function

    Private Sub LoadRoles()
        Dim rdr As services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[DevisionManagersRoles] order by [dmrTitle]")
        While rdr.Read
            Dim r As DataRow = grdItems.DataRows.AddNew()
            Dim item As New DevisionManagersRoles(rdr)
            With r
                ' The row's Tag keeps the role object so SelectIt can return it directly.
                .Tag = item
                .Cells("itmName").Value = item.Title
                .EndEdit()
            End With
        End While
        rdr.Close()
    End Sub

    Private Sub SelectIt(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        ' The clicked cell is the sender; its ParentRow Tag holds the role stored in LoadRoles.
        c_result = sender.ParentRow.Tag
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
