''' <summary>
''' Shows a drill-down grid of periods listed in finance_JournalZPPeriods that also appear in
''' FinanceZPFixed, with their in and out sums. Expanding a period row loads its points, expanding a
''' point loads its divisions, and expanding a division loads its managers, each as a fresh query.
''' Every row keeps its own ID in Tag, and each deeper handler walks up ParentDataRow and ParentGrid
''' to collect the IDs it filters by. On load, BuildTree runs before LoadPeriods fills the top
''' level.
''' </summary>
Public Class frmZPPeriods

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()

    End Sub

    Private Sub LoadPeriods()
        Dim rdr As services.SessionReader

        ' Periods are ordered by year and then by month, both descending, so month 1 of one year
        ' comes before month 12 of the year before.
        rdr = PublicData.Session.ExecuteReader("select * from finance_JournalZPPeriods " & _
               vbCrLf & "where perID in (select [zfxPeriod] from [dbo].[FinanceZPFixed])" &
               vbCrLf & "order by perYear desc, perMonth desc", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While rdr.Read
            Dim Dr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The period ID is kept in Tag because every detail level reads it back from here.
            Dr.Tag = rdr("perID")
            Dr.Cells("itmYear").Value = CInt(rdr("perYear"))
            Dr.Cells("itmMonth").Value = MonthName(CInt(rdr("perMonth")))
            ' A null sum leaves the cell empty rather than showing zero.
            If Not IsDBNull(rdr("sumIn")) Then Dr.Cells("itmSummIn").Value = CDbl(rdr("sumIn"))
            If Not IsDBNull(rdr("sumOut")) Then Dr.Cells("itmSummOut").Value = CDbl(rdr("sumOut"))
            Dr.EndEdit()
        End While
        grdItems.EndInit()
        rdr.Close()
    End Sub

    Private Sub frmZPPeriods_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BuildTree()
        LoadPeriods()
    End Sub

    Private Sub ExpandPoint(sender As Object, e As EventArgs) Handles grdDetails.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = sender
        ' The handler also fires on collapse, but it only loads data when the row is expanded.
        If grd.Collapsed Then Exit Sub
        ' The parent period row's Tag is joined into the SQL text as the zfxPeriod filter.
        Dim rdr As services.SessionReader = PublicData.Session.ExecuteReader("select * from finance_JournalZPPoints where [zfxPeriod] = " & (CType(grd.ParentDataRow, Xceed.Grid.GridElement).Tag) & " order by whName", False, Nothing)
        Try
        ' Clearing first makes each expansion reload the rows instead of adding duplicates.
        grd.DataRows.Clear()
        With rdr
            While .Read
                Dim Dr As Xceed.Grid.DataRow = grd.DataRows.AddNew
                Dr.Tag = rdr("whID")
                Dr.Cells("itmPoint").Value = CStr(rdr("whName"))
                Dr.Cells("itmIn").Value = CDbl(rdr("sumIn"))
                Dr.Cells("itmOut").Value = CDbl(rdr("sumOut"))
                Dr.EndEdit()
            End While
        End With
        Finally
            ' Finally closes the reader even if a cast inside the loop throws.
            rdr.Close()
        End Try
    End Sub

    Private Sub grdDevision_CollapsedChanged(sender As Object, e As EventArgs) Handles grdDevision.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = sender
        If grd.Collapsed Then Exit Sub

        Dim whID, perID As Integer
        whID = grd.ParentDataRow.Tag
        ' The point grid's parent row is the period row, one level up, so its Tag gives perID.
        perID = CType(grd.ParentDataRow.ParentGrid.ParentDataRow, Xceed.Grid.GridElement).Tag
        Dim rdr As services.SessionReader = PublicData.Session.ExecuteReader("select * from finance_JournalZPDevisions where perID = " & perID &
                                                                  " and whID = " & whID & " order by otdName", False, Nothing)
        grd.DataRows.Clear()
        With rdr
            While .Read
                Dim Dr As Xceed.Grid.DataRow = grd.DataRows.AddNew
                Dr.Tag = rdr("otdID")
                Dr.Cells("itmDevision").Value = CStr(rdr("otdName"))
                Dr.Cells("itmManIn").Value = CDbl(rdr("sumIn"))
                Dr.Cells("itmManOut").Value = CDbl(rdr("sumOut"))
                Dr.EndEdit()
            End While
        End With
        rdr.Close()
    End Sub

    Private Sub grdManagers_CollapsedChanged(sender As Object, e As EventArgs) Handles grdManagers.CollapsedChanged
        Dim grd As Xceed.Grid.DetailGrid = sender
        If grd.Collapsed Then Exit Sub
        Dim devID, perID As Integer
        devID = grd.ParentDataRow.Tag
        ' The period row is three levels up: division, then point, then period.
        perID = grd.ParentDataRow.ParentGrid.ParentDataRow.ParentGrid.ParentDataRow.Tag
        Dim rdr As services.SessionReader = PublicData.Session.ExecuteReader("select * from finance_JournalZPManagers where perID = " & perID &
                                                     " and zpsDevision = " & devID & " order by mngFullName", False, Nothing)
        grd.DataRows.Clear()
        With rdr
            While .Read
                Dim rw As Xceed.Grid.DataRow = grd.DataRows.AddNew
                rw.Tag = rdr("mngID")
                rw.Cells("itmManager").Value = CStr(rdr("mngFullName"))
                ' A null dolgn leaves the cell blank.
                If Not IsDBNull(rdr("dolgn")) Then rw.Cells("itmDolgn").Value = CStr(rdr("dolgn"))
                rw.Cells("itmMngIn").Value = CDbl(rdr("sumIn"))
                rw.Cells("itmMngOut").Value = CDbl(rdr("sumOut"))
                rw.EndEdit()
            End While
        End With
        rdr.Close()
    End Sub

End Class
