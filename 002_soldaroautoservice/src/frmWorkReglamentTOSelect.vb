''' <summary>
''' Picks one TO step of a regulation.
''' </summary>
Public Class frmWorkReglamentTOSelect
    Public Function SelectTO(reglament As Integer) As WorkReglamentTOs
        ' Loads the regulation's TO steps ordered by run, then months. Each row becomes a
        ' WorkReglamentTOs shown by its Name.
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkReglamentTOs] where [wrtoReglament] = @p0 order by [wrtoRun], [wrtoMonths]", reglament)
        While r.Read
            lstTO.Items.Add(New WorkReglamentTOs(r))
        End While
        r.Close()
        lstTO.DisplayMember = "Name"
        ' The selected step is returned only on OK; cancelling or closing gives Nothing.
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then Return lstTO.SelectedItem
        Return Nothing
    End Function

    ''' <summary>
    ''' A double-click works like OK; both need a selected item.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lstTO.DoubleClick
        If lstTO.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub
End Class
