' Shows, for a chosen month, each manager's current and completed work time in a grid, and a
' running-total chart for the selected manager. The form fills a period combo with the last 24
' months, then loads the grid from dbo.works_Monitor for the selected month. Loading the grid then
' leads to LoadChart, which queries dbo.works_MonitorGraph for the current row's manager. The
' c_loading flag is shared by these steps: while it is set, the combo and chart handlers return
' without querying.
Imports soldaro.services

Public Class frmWorkMonitor

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' One calendar month shown as a combo entry; ToString gives the displayed text, the year
    ''' followed by the month name.
    ''' </summary>
    Private Class DatePeriod
        Public Overrides Function ToString() As String
            Return String.Format("{0} {1}", year, MonthName(month))
        End Function
        Sub New(d As Date)
            year = d.Year
            month = d.Month
        End Sub
        ''' <summary>
        ''' True only when both year and month match the system date, so the same month in another
        ''' year is not current.
        ''' </summary>
        ReadOnly Property iscurrent() As Boolean
            Get
                Return (Today.Year = year) And (Today.Month = month)
            End Get
        End Property
        Public year As Integer
        Public month As Integer
    End Class

    ''' <summary>
    ''' Adds the current month first and then steps back one month at a time, so index 0 is always
    ''' this month and the list holds 24 months in all.
    ''' </summary>
    Private Sub LoadPeriods()
        Const listCount As Integer = 24
        Dim dt As Date = Today
        For i As Integer = 1 To listCount
            cmbPeriod.Items.Add(New DatePeriod(dt))
            dt = dt.AddMonths(-1)
        Next i
        cmbPeriod.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Starts as True so that setting SelectedIndex inside LoadPeriods does not run LoadItems a
    ''' second time before the form has finished loading.
    ''' </summary>
    Private c_loading As Boolean = True

    Private Sub frmWorkMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadPeriods()
        LoadItems()
        ' Called after the first load, with the two time columns named as a comma-separated list.
        ExceedEx.SelectedSummaryRow.AddRow(grdManagers, "itmCurrent,itmCompleted")
        c_loading = False
    End Sub


    Private Sub LoadItems()
        Dim dt As DatePeriod = cmbPeriod.SelectedItem
        ' The current-time column is hidden for past months, so it only appears when the current
        ' month is selected.
        itmCurrent.Visible = dt.iscurrent
        ' Row changes raised while the grid is refilled call LoadChart, which returns early while
        ' this flag is set.
        c_loading = True
        PublicData.Session.ExecuteReader(String.Format("exec dbo.works_Monitor {0}, {1}", dt.year, dt.month), Sub(e)
                                                                                                                  If e.IsOk Then
                                                                                                                      grdManagers.BeginInit()
                                                                                                                      grdManagers.DataRows.Clear()
                                                                                                                      While e.Read()
                                                                                                                          Dim row As Xceed.Grid.DataRow = grdManagers.DataRows.AddNew()
                                                                                                                          ' The Tag keeps the manager ID, which LoadChart
                                                                                                                          ' reads back to query that manager's chart.
                                                                                                                          row.Tag = e.Values("mngID")
                                                                                                                          row.Cells("itmID").Value = CInt(e.Values("mngID"))
                                                                                                                          row.Cells("itmDev").Value = CStr(e.Values("whName"))
                                                                                                                          row.Cells("itmName").Value = CStr(e.Values("mngName"))
                                                                                                                          row.Cells("itmDolgn").Value = CStr(e.Values("mngDolgn"))
                                                                                                                          ' Null or zero times leave the cell empty rather
                                                                                                                          ' than showing 0. The same rule applies to completed
                                                                                                                          ' time on the next line.
                                                                                                                          If Not IsDBNull(e.Values("curTime")) AndAlso e.Values("curTime") > 0 Then row.Cells("itmCurrent").Value = CDbl(e.Values("curTime"))
                                                                                                                          If Not IsDBNull(e.Values("compTime")) AndAlso e.Values("compTime") > 0 Then row.Cells("itmCompleted").Value = CDbl(e.Values("compTime"))
                                                                                                                          row.EndEdit()
                                                                                                                      End While
                                                                                                                      grdManagers.EndInit()
                                                                                                                  Else
                                                                                                                      ' On failure the grid keeps its previous rows, and
                                                                                                                      ' the session's last exception is shown.
                                                                                                                      taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
                                                                                                                  End If
                                                                                                              End Sub, 60)
        c_loading = False
        ' Runs once after the flag is cleared, so the chart follows whichever row is current after
        ' the refill.
        LoadChart()
    End Sub

    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If c_loading Then Return
        LoadItems()
    End Sub

    Private Sub LoadChart()
        ' Also returns during the first load, because LoadItems sets the flag again before the
        ' form's own code clears it.
        If c_loading Then Return
        Dim dt As DatePeriod = cmbPeriod.SelectedItem
        Dim ser = Chart1.Series(0)
        Dim tmpTime As Double = 0
        ' Points are cleared before the row checks, so with no current row or a non-data row the
        ' chart stays empty.
        ser.Points.Clear()
        If grdManagers.CurrentRow Is Nothing Then Return
        Dim row = TryCast(grdManagers.CurrentRow, Xceed.Grid.DataRow)
        If row Is Nothing Then Return
        ' Reads the manager ID that LoadItems stored in the row's Tag.
        Dim mngId As Integer = row.Tag
        PublicData.Session.ExecuteReader(String.Format("exec dbo.works_MonitorGraph {0}, {1}, {2}", dt.year, dt.month, mngId), Sub(e)
                                                                                                                                    If e.IsOk Then
                                                                                                                                        While e.Read()

                                                                                                                                            ' The Y value is a running sum, not each day's time:
                                                                                                                                            ' for rows with time 1.5, 2 and 0.5 the plotted
                                                                                                                                            ' points are 1.5, 3.5 and 4.0.
                                                                                                                                            tmpTime += CDbl(e.Values("time"))
                                                                                                                                            ser.Points.AddXY(CDbl(e.Values("date")), tmpTime)

                                                                                                                                        End While
                                                                                                                                    Else
                                                                                                                                        taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
                                                                                                                                    End If
                                                                                                                                End Sub, 60)
        ' Redraws the chart after its points change.
        Chart1.Update()
    End Sub

    ''' <summary>
    ''' A new current row in the grid brings up that manager's chart; LoadChart ignores the change
    ''' while the grid is being loaded.
    ''' </summary>
    Private Sub grdManagers_CurrentRowChanged(sender As Object, e As EventArgs) Handles grdManagers.CurrentRowChanged
        LoadChart()
    End Sub
End Class
