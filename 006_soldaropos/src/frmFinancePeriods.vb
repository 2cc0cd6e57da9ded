' Lists finance periods from the database in a grouped grid, newest year first, and lets the user
' open a period, refresh the list or create the periods for a new year. Loading the form fills the
' grid through LoadItems and then expands the group for the current year. Refresh and create reuse
' LoadItems. Double-clicking a period cell opens that period by the ID stored in its row's Tag.
Imports lordetra.ui
Imports soldaro.services
Imports Xceed.Grid

Public Class frmFinancePeriods
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Passed to mdlSQL.GetFilter, whose result is placed between the table name and ORDER BY in
    ''' the query.
    ''' </summary>
    Private c_filter() As String = {""}

    Private Sub LoadItems()
        Dim m_sql As String
        m_sql = String.Format("select * from finance_periods {0} order by perYear desc, perMonth",
                              soldaro.services.mdlSQL.GetFilter(c_filter))

        Session.ExecuteReader(m_sql, Sub(sqlRead As Session.ReaderArgs)
                                         ' Rows are cleared before refilling inside
                                         ' BeginInit/EndInit, so a refresh replaces the grid
                                         ' rather than appending duplicates.
                                         grdItems.BeginInit()
                                         grdItems.DataRows.Clear()
                                         Do While sqlRead.Read()
                                             Dim m_row As DataRow = grdItems.DataRows.AddNew
                                             ' The Tag holds the period ID that OpenPeriod reads
                                             ' back when a cell is double-clicked.
                                             m_row.Tag = sqlRead.Values("perID")

                                             m_row.Cells("itmID").Value = CInt(sqlRead.Values("perID"))
                                             m_row.Cells("itmYear").Value = CInt(sqlRead.Values("perYear"))
                                             m_row.Cells("itmMonth").Value = MonthName(CInt(sqlRead.Values("perMonth")))
                                             ' The closed and locked cells get text only when the
                                             ' flag is true; otherwise they stay empty.
                                             If sqlRead.Values("perClosed") Then m_row.Cells("itmClosed").Value = "Да"
                                             If sqlRead.Values("perLocked") Then m_row.Cells("itmLock").Value = "Да"

                                             ' Bold marks the single row whose year and month both
                                             ' match today's.
                                             If CInt(sqlRead.Values("perYear")) = Today.Year And
                                             CInt(sqlRead.Values("perMonth")) = Today.Month Then
                                                 m_row.Font = New Font(Me.Font, FontStyle.Bold)
                                             End If

                                             m_row.EndEdit()
                                         Loop
                                         grdItems.EndInit()
                                     End Sub, 60)
    End Sub

    Private Sub frmFinancePeriods_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()

        Dim m_expanded As Boolean = False
        For Each m_group As Group In grdItems.Groups
            ' Exit For lets only the first sorted row decide each group. The outer loop stops once
            ' a group is expanded, so at most one group opens.
            For Each m_row As DataRow In m_group.GetSortedDataRows(False)
                If m_row.Cells("itmYear").Value = Today.Year Then
                    m_group.Expand()
                    m_expanded = True
                End If
                Exit For
            Next
            If m_expanded Then Exit For
        Next

        c_loading = False
    End Sub

    Private Sub OpenPeriod(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' sender is late-bound here; its parent row's Tag was set when the grid was filled.
        Dim perID As Integer = sender.ParentRow.Tag
        Dim period As New FinancePeriod(perID)
        period.OpenMe()
    End Sub

    Private Sub btnClose_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        LoadItems()
    End Sub

    Private Sub btnCreate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCreate.ItemClick
        If UI.QuestionImportant("Вы действительно хотите создать финансовые периоды для нового года? Удаление не будет доступно", Nothing) Then
            ' The grid is reloaded after creation so the new year's periods appear.
            Session.Execute("exec dbo.period_create", False, Nothing)
            LoadItems()
        End If
    End Sub
End Class
