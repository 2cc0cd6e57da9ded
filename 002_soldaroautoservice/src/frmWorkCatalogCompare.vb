' Shows a modal grid of differences between two work catalogs, matching type-1 work entries by
' code. An entry gets a row if it is missing from one catalog, or if it is in both with a
' different time norm. DoCompare stores both catalogs in fields, fills the grid through LoadItems,
' then opens the dialog. Refresh repeats the load against the same two catalogs.
Imports soldaro.pos
Imports soldaro.services

Public Class frmWorkCatalogCompare
    Private c_cat As WorkCatalog
    Private c_cat2 As WorkCatalog

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both catalogs must be non-null, because LoadItems reads their ID and Title. ShowDialog
    ''' blocks until the user closes the form.
    ''' </summary>
    Public Sub DoCompare(ByVal cat As WorkCatalog, ByVal cat2 As WorkCatalog)
        c_cat = cat
        c_cat2 = cat2

        LoadItems()

        Me.ShowDialog()
    End Sub 'DoCompare

    Private Sub LoadItems()
        Dim col As New Collection
        ' Only rows with workType 1 are read. Sorting by title keeps each pass's grid rows in
        ' title order.
        Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[Works] where [workCatalog] = {0} and workType = 1 order by workTitle", c_cat.ID))
        Dim item As frmWorkCatalogImport.WorkItem
        Try
        While reader.Read
            item = New frmWorkCatalogImport.WorkItem
            With item
                .Code = CType(reader("workCode"), String)
                .Detail = CType(reader("workDetail"), String)
                .Name = CType(reader("workTitle"), String)
                .Desc = CType(reader("workDescription"), String)
                .Norm = CType(reader("workTime"), Double)
                .Count = CType(reader("workCount"), Double)
            End With
            ' Each collection is keyed by work code. A code that appears twice in one catalog
            ' makes Add throw, which stops the load after the reader is closed.
            col.Add(item, item.Code)
        End While
        Finally
            reader.Close()
        End Try

        Dim col2 As New Collection
        reader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[Works] where [workCatalog] = {0} and workType = 1 order by workTitle", c_cat2.ID))
        Dim item2 As frmWorkCatalogImport.WorkItem
        Try
        While reader.Read
            item2 = New frmWorkCatalogImport.WorkItem
            With item2
                .Code = CType(reader("workCode"), String)
                .Detail = CType(reader("workDetail"), String)
                .Name = CType(reader("workTitle"), String)
                .Desc = CType(reader("workDescription"), String)
                .Norm = CType(reader("workTime"), Double)
                .Count = CType(reader("workCount"), Double)
            End With
            col2.Add(item2, item2.Code)
        End While
        Finally
            reader.Close()
        End Try

        grdItems.BeginInit()

        ' Clearing first lets Refresh replace the rows rather than append duplicates.
        grdItems.DataRows.Clear()

        Dim dr As Xceed.Grid.DataRow

        ' First pass over the first catalog. For example, code A with norm 1.5 here and 2.0 in the
        ' second catalog yields one row showing both norms. Equal norms yield no row at all.
        For Each item In col
            If col2.Contains(item.Code) Then
                item2 = col2.Item(item.Code)
                ' The Double values are compared exactly, with no tolerance.
                If item.Norm <> item2.Norm Then
                    dr = grdItems.DataRows.AddNew
                    dr.Cells("itmCode").Value = item.Code
                    dr.Cells("itmDiffType").Value = "Разные нормы"
                    dr.Cells("itmDetail").Value = item.Detail
                    dr.Cells("itmName").Value = item.Name
                    dr.Cells("itmDesc").Value = item.Desc
                    dr.Cells("itmNorm").Value = item.Norm
                    dr.Cells("itmNormTo").Value = item2.Norm
                    dr.EndEdit()
                End If
            Else
                dr = grdItems.DataRows.AddNew
                dr.Cells("itmCode").Value = item.Code
                dr.Cells("itmDiffType").Value = String.Format("Отсутствует в {0}", c_cat2.Title)
                dr.Cells("itmDetail").Value = item.Detail
                dr.Cells("itmName").Value = item.Name
                dr.Cells("itmDesc").Value = item.Desc
                dr.Cells("itmNorm").Value = item.Norm
                dr.EndEdit()
            End If
        Next

        ' The second pass adds only codes that are absent from the first catalog. Those rows fill
        ' itmNormTo alone, so the filled norm column shows which catalog holds the entry.
        For Each item2 In col2
            If Not col.Contains(item2.Code) Then
                dr = grdItems.DataRows.AddNew
                dr.Cells("itmCode").Value = item2.Code
                dr.Cells("itmDiffType").Value = String.Format("Отсутствует в {0}", c_cat.Title)
                dr.Cells("itmDetail").Value = item2.Detail
                dr.Cells("itmName").Value = item2.Name
                dr.Cells("itmDesc").Value = item2.Desc
                dr.Cells("itmNormTo").Value = item2.Norm
                dr.EndEdit()
            End If
        Next

        grdItems.EndInit()

    End Sub 'LoadItems

    ''' <summary>
    ''' The database is queried again, so changes made to either catalog after the dialog opened
    ''' show up.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
End Class
