Imports GemBox.Spreadsheet

''' <summary>
''' Imports a labour-time catalogue from the first sheet of an Excel file into a new catalogue.
''' </summary>
Public Class frmWorkCatalogImport
    ''' <summary>One catalogue work as read from a file or from [Works].</summary>
    Public Class WorkItem
        Public Code As String = ""
        Public Detail As String = ""
        Public Name As String = ""
        Public Desc As String = ""
        Public Norm As Double
        ''' <summary>
        ''' Defaults to 1; ReadItems keeps that value when the count column isn't a number.
        ''' </summary>
        Public Count As Double = 1
        Public Category As String = ""
    End Class

    ''' <summary>
    ''' Reads only the first worksheet and skips row 0 as a header. Columns A to G map in order to
    ''' code, detail, name, description, norm, count and category.
    ''' </summary>
    Private Shared Function ReadItems(path As String) As List(Of WorkItem)
        Dim ws = ExcelFile.Load(path).Worksheets(0)
        Dim items As New List(Of WorkItem)
        For i = 1 To ws.Rows.Count - 1
            ' Reads a cell of the current row as trimmed text, with an empty cell giving "".
            Dim c = Function(col As Integer) CStr(If(ws.Cells(i, col).Value, "")).Trim
            ' A row with neither a code nor a name is skipped, so blank rows inside the sheet
            ' create no works.
            If c(0) = "" AndAlso c(2) = "" Then Continue For
            Dim norm As Double, cnt As Double
            ' The comma is replaced so that "1,5" and "1.5" both parse under the invariant
            ' culture. A norm that fails to parse stays 0.
            Double.TryParse(c(4).Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, norm)
            If Not Double.TryParse(c(5).Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, cnt) Then cnt = 1
            items.Add(New WorkItem With {.Code = c(0), .Detail = c(1), .Name = c(2), .Desc = c(3), .Norm = norm, .Count = cnt, .Category = c(6)})
        Next
        Return items
    End Function

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Using dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx"}
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtFile.Text = dlg.FileName
                ' The title is taken from the file name only while it is empty, so a title the
                ' user typed is kept.
                If txtTitle.Text = "" Then txtTitle.Text = IO.Path.GetFileNameWithoutExtension(dlg.FileName)
            End If
        End Using
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" OrElse txtFile.Text = "" Then
            taa.ui.UI.Warning("Укажите наименование каталога и файл", Nothing)
            Return
        End If
        Dim items As List(Of WorkItem)
        Try
            ' An error while loading or reading the file is shown, and nothing is created in the
            ' database.
            items = ReadItems(txtFile.Text)
        Catch ex As Exception
            taa.ui.UI.Error($"Ошибка при открытии файла: <b>{ex.Message}</b>", Nothing)
            Return
        End Try
        ' The catalogue is saved first because every work needs cat.ID. It stays saved even if the
        ' work batch below does not go through.
        Dim cat As New WorkCatalog(0, Nothing) With {.Title = txtTitle.Text.Trim, .Active = True}
        If Not cat.Save(Nothing) Then
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            Return
        End If
        ' cats caches category title → ID. The empty title is preset to -1, so works without a
        ' category get -1 and are never looked up or inserted.
        Dim q As New Specialized.StringCollection, cats As New Dictionary(Of String, Integer) From {{"", -1}}
        For Each it In items
            ' The category by its title; a title not yet known becomes a new category.
            If Not cats.ContainsKey(it.Category) Then cats(it.Category) = CInt(If(PublicData.Session.QueryValue("select [mwtID] from [dbo].[WorksCategory] where [mwtTitle] = @p0", it.Category),
                PublicData.Session.QueryValue("insert into [dbo].[WorksCategory] ([mwtTitle]) values (@p0); select @@IDENTITY", it.Category)))
            ' Each work is turned into SQL text instead of being saved one by one, so all of the
            ' inserts run as one collection.
            Dim w As New Works(0, Nothing) With {.Catalog = cat.ID, .Type = 1, .Code = it.Code, .Detail = it.Detail,
                .Title = it.Name, .Description = it.Desc, .Time = it.Norm, .Count = it.Count, .Category = cats(it.Category)}
            q.Add(w.SaveSQL())
        Next
        ' A sheet with no usable rows still reports success with 0 works and closes with OK.
        If q.Count = 0 OrElse PublicData.Session.ExecuteCollection(q) Then
            taa.ui.UI.Alert($"Импортировано работ: {q.Count}", Nothing)
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub
End Class
