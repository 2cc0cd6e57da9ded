''' <summary>
''' Shows a modal dialog with a revision's progress, loaded from the revision_progress procedure as
''' three result sets: an overall percentage, one grid row per manager, and record counts in
''' ten-minute steps for the chart. ShowMonitor must set the revision before the first load. The
''' timer and the refresh button reload the same data, and closing the form stops the timer.
''' </summary>
Public Class frmRevisionMonitor
    Private c_rev As Revision

    Public Sub ShowMonitor(ByVal rev As Revision)
        c_rev = rev
        RefreshData()
        Me.ShowDialog(lordetra.ui.UI.PrimaryWindow)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RefreshData()
        Dim r As soldaro.services.SessionReader

        ' The timer is paused here and restarted after the load, so the next tick counts from the
        ' end of this refresh.
        Timer1.Stop()

        r = Program.Session.ExecuteReader("exec revision_progress " & CStr(c_rev.ID), False, Nothing)
        r.Read()
        ' When progress is null, both later result sets are skipped and the grid and chart keep
        ' their previous contents.
        If Not IsDBNull(r("progress")) Then
            Label2.Text = FormatNumber(r("progress"), 2) & "%"

            r.NextResult()

            grdItems.DataRows.Clear()
            Do While r.Read()
                Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                row.Cells("itmMan").Value = CStr(r("mngName"))
                row.Cells("itmSections").Value = CInt(r("placeCount"))
                ' Stored as a fraction: 3 of 12 places gives 0.25.
                row.Cells("itmPerc").Value = CDbl(r("placeCount") / r("placeTotal"))
                row.Cells("itmRecords").Value = CInt(r("recordsCount"))
                row.Cells("itmCounted").Value = CDbl(Math.Round(r("countCount"), 2, MidpointRounding.AwayFromZero))
                row.Cells("itmCntPerc").Value = CDbl(r("countCount") / r("countTotla"))
                If Not IsDBNull(r("errorCount")) Then
                    row.Cells("itmMistakes").Value = CInt(r("errorCount"))
                End If
                row.EndEdit()
            Loop

            r.NextResult()
            Chart1.Series(0).Points.Clear()
            Dim dt, pdt As Date
            dt = Nothing
            pdt = Nothing
            Do While r.Read()
                ' A Date compared with Nothing is its default value, so the first row sets the
                ' base time.
                If dt = Nothing Then
                    dt = CDate(r("first"))
                End If
                Dim ddt As Date
                ' The minute field counts ten-minute steps: a value of 3 with a base of 08:00
                ' plots at 08:30.
                ddt = dt.AddMinutes(CDbl(r("minute") * 10))
                If pdt <> Nothing Then
                    ' Missing steps are filled with zero points: previous 08:10 and current 08:40
                    ' add zeros at 08:20 and 08:30.
                    For i As Integer = 1 To (DateDiff(DateInterval.Minute, pdt, ddt) / 10) - 1
                        Chart1.Series(0).Points.AddXY(pdt.AddMinutes(i * 10), 0)
                    Next
                End If
                pdt = ddt
                Chart1.Series(0).Points.AddXY(ddt, CInt(r("recCount")))
            Loop
            Chart1.Update()
        End If
        r.Close()

        Timer1.Start()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshData()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        RefreshData()
    End Sub

    Private Sub frmRevisionMonitor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Stop()
    End Sub
End Class
