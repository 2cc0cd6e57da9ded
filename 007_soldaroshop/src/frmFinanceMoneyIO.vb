' Displays finance moves grouped by source in a dialog: moves are sorted into a private list, one
' root row is added per distinct source, and a source's moves fill its detail grid only when
' expanded. ShowMoneyIO loads the list before the dialog opens.
Imports FinanceModule
Imports Xceed.Grid
Imports lordetra.ui
Public Class frmFinanceMoneyIO
    Private ReadOnly c_data As List(Of FinanceMove) = New List(Of FinanceMove)
    Public Sub ShowMoneyIO(data As List(Of FinanceMove))
        ' Equal sources must be adjacent, since BuildRoots adds a root only when the source
        ' changes.
        For Each dti In data.OrderBy(Function(x) x.Source).ThenBy(Function(x) x.Description)
            c_data.Add(dti)
        Next
        BuildRoots()
        Me.ShowDialog(UI.PrimaryWindow)
    End Sub
    Private Sub BuildRoots()
        Dim lastSource As String = ""
        Dim hasRoot As Boolean = False
        For Each dti In c_data
            ' hasRoot ensures the first move starts a root even when its source is empty.
            If (Not hasRoot OrElse lastSource <> dti.Source) Then
                Dim dr = grdItems.DataRows.AddNew
                hasRoot = True
                lastSource = dti.Source
                dr.Cells("itmSource").Value = dti.Source
                dr.EndEdit()
            End If
        Next
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub ExpandData(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim dg As DetailGrid = sender
        If Not dg.Collapsed Then
            ' Clearing stops rows doubling when a detail is expanded again.
            dg.DataRows.Clear()
            Dim src As String = dg.ParentDataRow.Cells("itmSource").Value
            For Each dti In c_data.Where(Function(x) x.Source = src)
                Dim rt = dg.DataRows.AddNew
                rt.Cells("moveDescription").Value = dti.Description
                rt.Cells("moveContract").Value = dti.Contract
                ' Zero or negative sums go to Out as positives, e.g. -50 shows as 50.
                If dti.Sum > 0 Then
                    rt.Cells("moveIN").Value = dti.Sum
                Else
                    rt.Cells("moveOut").Value = -dti.Sum
                End If
                rt.EndEdit()
            Next
        End If
    End Sub
End Class
