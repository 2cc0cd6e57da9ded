' Shows organisation banks from the database in a grid dialog where the user can pick one, add a
' bank or edit one through frmBank. SelectBank stores an optional filter and shows the form
' modally. Loading the form fills the grid through LoadItems using that filter. Double-clicking a
' listed cell records that row's bank and closes the form with OK, which SelectBank then returns.
' Adding or editing reloads the grid only when frmBank.EditBank returns True.
Imports Xceed.Grid
Imports lordetra.ui

Public Class frmBanks
    ''' <summary>
    ''' Filter conditions for mdlSQL.GetFilter; replaced only when SelectBank receives a non-null
    ''' array.
    ''' </summary>
    Private c_filter() As String = {""}
    Private c_selected As OrganisationBank
    Public Function SelectBank(ByVal cond() As String) As OrganisationBank
        If cond IsNot Nothing Then c_filter = cond
        If Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        End If
        ' Reached whenever the dialog closes without OK, for example through btnClose.
        Return Nothing
    End Function
    Private Sub LoadItems()
        Dim i As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[OrganisationBanks]" & mdlSQL.GetFilter(c_filter) & "order by [bnkName]", False, Nothing)
        grdItems.BeginInit()
        ' Rows are cleared and rebuilt on every call, so a refresh, add or edit shows the current
        ' query result.
        grdItems.DataRows.Clear()
        Do While (i.Read)
            Dim li As New OrganisationBank(i)
            Dim g As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The Tag keeps the whole bank object; DoSelect and btnEdit read it back from here
            ' rather than from the cells.
            g.Tag = li
            g.Cells("itmID").Value = li.ID
            g.Cells("itmShot").Value = li.Shot
            g.Cells("itmName").Value = li.Name
            g.Cells("itmTown").Value = li.Town
            g.Cells("itmPhone").Value = li.Telephone
            g.Cells("itmAddress").Value = li.Address
            g.EndEdit()
            g = Nothing
        Loop
        i.Close()
        grdItems.EndInit()
    End Sub

    Private Sub frmBanks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim f As New frmBank
        If f.EditBank(New OrganisationBank("", Nothing)) Then
            Call LoadItems()
        End If
    End Sub

    Private Sub DoSelect(sender As Object, e As EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick,
        celldataRowTemplate1Column11.DoubleClick,
        celldataRowTemplate1Column12.DoubleClick,
        celldataRowTemplate1Column13.DoubleClick,
        celldataRowTemplate1Column14.DoubleClick,
        celldataRowTemplate1Column15.DoubleClick
        ' sender is used late-bound; its ParentRow is a row whose Tag was set in LoadItems.
        c_selected = sender.ParentRow.Tag
        Me.DialogResult = vbOK
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim l As OrganisationBank = grdItems.SelectedRows(0).Tag
        Dim f As New frmBank
        If f.EditBank(l) Then
            Call LoadItems()
        End If
    End Sub
End Class
