''' <summary>
''' Fills a grid with per-warehouse outgoing and incoming queue totals from a database view, and
''' reloads it when the form opens and when Refresh is clicked. Each load clears the grid and
''' refills it between BeginInit and EndInit.
''' </summary>
Public Class frmQueueState


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadItems()
        Dim dtr As soldaro.services.SessionReader
        Dim row As Xceed.Grid.DataRow
        ' Rows come back ordered by whName, so the grid lists warehouses in that order.
        dtr = Program.Session.ExecuteReader("select * from dbo.wms_QueueStatePerWharehouse order by whName", False, Nothing)
        Try
        grdItems.BeginInit()

        ' Clearing first makes a refresh replace the rows instead of appending to them.
        grdItems.DataRows.Clear()
        While dtr.Read
            row = grdItems.DataRows.AddNew
            row.Tag = dtr("whID")
            row.Cells("itmPoint").Value = CStr(dtr("whName"))
            ' Defaults are set before the null check, so a warehouse with no outgoing data keeps
            ' them.
            row.Cells("itmOutLarge").Value = False
            row.Cells("itmState").Value = "Нормально"
            ' A null srcCount skips all outgoing columns, leaving those cells unset.
            If IsDBNull(dtr("srcCount")) = False Then
                row.Cells("itmOutItems").Value = CDbl(dtr("srcCount"))
                row.Cells("itmOutWeights").Value = CDbl(dtr("srcWeight"))
                row.Cells("itmOutM3").Value = CDbl(dtr("srcVolume"))
                If dtr("srcLarge") > 0 Then row.Cells("itmOutLarge").Value = True
                ' The weight cell is tinted khaki only when srcWeights is zero.
                If dtr("srcWeights") = 0 Then row.Cells("itmOutWeights").BackColor = Color.Khaki
                If dtr("srcMust") > 0 Then row.Cells("itmState").Value = "Срочные отправления"
            End If
            ' Incoming totals are filled on their own, whether or not outgoing data exists.
            If IsDBNull(dtr("destCount")) = False Then
                row.Cells("itmInItems").Value = CDbl(dtr("destCount"))
                row.Cells("itmInWeight").Value = CDbl(dtr("destWeight"))
                row.Cells("itmInVolume").Value = CDbl(dtr("destVolume"))
            End If
            row.EndEdit()
        End While
        Finally
            ' Finally closes the reader and ends grid initialisation even if a read throws.
            dtr.Close()
            grdItems.EndInit()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub frmQueueState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub
End Class
