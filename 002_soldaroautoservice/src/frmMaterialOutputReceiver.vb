' A dialog for choosing which worker receives the materials behind a comma-separated list of
' material IDs. SelectReceiver stores the IDs, fills the grid through LoadManagers and shows the
' form modally. A double-click in SelectIt returns that row's manager UID. If no worker qualifies
' or the dialog is cancelled, the result is an empty string.
Imports System.Data.SqlClient
Imports soldaro.services
Imports Xceed.Grid
Imports taa.ui
Public Class frmMaterialOutputReceiver
    Private c_selected As String = ""
    Private c_ids As String = ""
    Public Function SelectReceiver(ids As String) As String
        c_ids = ids
        LoadManagers()
        If grdItems.DataRows.Count = 0 Then
            UI.Warning("Не определено ни одного сотрудника, который может получать материалы по заказ-наряду", Nothing)
            Return ""
        Else
            If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
                Return c_selected
            Else
                Return ""
            End If
        End If
    End Function

    Private Sub LoadManagers()
        Dim safeIds As New List(Of String)
        ' A Nothing list counts as empty. A part is kept only if it parses as a Long and is
        ' re-emitted as digits, so "3, x,7" becomes "3,7".
        For Each part In If(c_ids, "").Split(","c)
            Dim num As Long
            If Long.TryParse(part.Trim(), num) Then safeIds.Add(num.ToString())
        Next
        ' A worker qualifies as the order's manager (matched on mngUID) or as a worker on the
        ' entry owning a listed material (matched on mngID). Results are sorted by name.
        Dim r = Session.ExecuteReader(String.Format("select mngUID, mngName, mngEx.value('(data/dolgn)[1]', 'varchar(250)') [dolgn] from Managers
where mngIsWorker = 1 and (mngUID in (select wknManager from WorkNaryad
										inner join WorkNaryadEntry on wneNaryad = wknID
										inner join WorkNaryadMaterials on wnmWork = wneID
										where wnmID in ({0}))
							or
							mngID in (select wnwWorker from  WorkNaryadEntry
										inner join WorkNaryadWorkers on wnwEntry = wneID
										inner join WorkNaryadMaterials on wnmWork = wneID
										where wnmID in ({0}))
							   )
order by mngName", String.Join(",", safeIds)), False, Nothing)
        Try
            While r.Read
                Dim row = grdItems.DataRows.AddNew
                ' SelectIt returns this mngUID.
                row.Tag = r("mngUID")
                row.Cells("itmName").Value = CStr(r("mngName"))
                row.Cells("itmDolgn").Value = If(IsDBNull(r("dolgn")), "", CStr(r("dolgn")))
                row.EndEdit()
            End While
        Finally
            ' The reader is closed even if filling a row throws.
            r.Close()
        End Try
    End Sub

    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        c_selected = sender.ParentRow.Tag
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
