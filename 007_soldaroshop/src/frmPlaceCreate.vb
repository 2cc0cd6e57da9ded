' Lets the user build a batch of numbered top-level places, each with a set number of child
' places, for one division and mode, and save it to the Places table. Create stores the division,
' loads existing top-level titles into a cache and shows the form modally, returning True only
' when saving succeeded. CreateMode must be set before Create, because the cache query and the
' inserts both use it. The grid is filled from a number range, and rows whose number is already
' cached are marked. Saving re-reads the cache and runs all inserts as one SQL batch.
Imports soldaro.DB
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports System.Collections.Specialized
Imports lordetra.ui

Public Class frmPlaceCreate

    Private c_devision As Devision
    Public Property CreateMode As Integer = 0

    Public Function Create(dev As Devision) As Boolean
        c_devision = dev

        ' The cache query needs c_devision, so the division must be assigned before this call.
        c_chache = GetCache()

        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private c_chache As Collection
    ''' <summary>
    ''' Collects distinct titles of top-level places (null plcParent) for this division and mode,
    ''' keyed by title, so grid numbers are checked with Contains.
    ''' </summary>
    Private Function GetCache() As Collection
        Dim rdr = Program.Session _
            .ExecuteReader("select * from [dbo].[Places]" & _
                           " where [plcDevision] = " & c_devision.ID & _
                           " and [plcParent]  is null" & _
                           " and [plcMode] = " & CreateMode, False, Nothing)
        Dim cls As New Collection
        Do While rdr.Read
            If Not cls.Contains(rdr("plcTitle")) Then cls.Add(rdr("plcTitle"), rdr("plcTitle"))
        Loop
        rdr.Close()
        Return cls
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnFill.Click
        ' Refilling discards the current rows, so it asks for confirmation only when rows exist.
        If grdItems.DataRows.Count > 0 Then
            If Not UI.QuestionImportant("Текущие данные будут аннулированы. Продолжить?", Nothing) Then Exit Sub
        End If
        grdItems.DataRows.Clear()

        Dim nBegin As Integer = numBegin.Value
        Dim nEnd As Integer = numEnd.Value
        ' For example, a range of 5 to 8 adds four rows numbered 5, 6, 7 and 8. If the start is
        ' above the end, no rows are added.
        For i = nBegin To nEnd Step 1
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            row.Cells("itmNum").Value = i
            row.Cells("itmPolks").Value = CInt(numCount.Value)
            If c_chache.Contains(i) Then row.Cells("itmState").Value = "Уже существует"
            row.EndEdit()
        Next
    End Sub

    Private Sub DelHook(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp, celldataRowTemplate1Column12.KeyUp
        If e.KeyCode = Keys.Delete Then
            Dim c = CType(sender, Xceed.Grid.DataCell)
            ' While the cell is being edited, Delete acts on its text rather than removing the
            ' row.
            If c.IsBeingEdited Then Exit Sub
            c.ParentRow.Remove()
        End If
    End Sub

    Private Sub btnCreate_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub celldataRowTemplate1Column1_EditLeft(sender As System.Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column1.EditLeft
        Dim v = CInt(sender.Value)
        ' Zero or negative numbers become 1, so entering -3 stores 1.
        If v <= 0 Then v = 1 : sender.Value = v
        If c_chache.Contains(v) Then
            sender.ParentRow.Cells("itmState").Value = "Уже существует"
        Else
            sender.ParentRow.Cells("itmState").Value = Nothing
        End If
    End Sub

    Private Sub celldataRowTemplate1Column11_EditLeft(sender As System.Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column11.EditLeft
        Dim v = CInt(sender.Value)
        If v <= 0 Then v = 1 : sender.Value = v
    End Sub

    Private Sub btnClose_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Close()
    End Sub

    Private Sub btnCreate_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCreate.ItemClick
        If Not UI.Question("Вы действительно хотите сформировать указанные стеллажи?", Nothing) Then Exit Sub

        ' The cache is read again so that places created after the dialog opened are also skipped.
        Dim cCache = GetCache
        Dim cApplied = New Collection

        Dim sql = New StringCollection : sql.Add("declare @plid int")
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            Dim p_num As Integer = row.Cells("itmNum").Value
            Dim p_cnt As Integer = row.Cells("itmPolks").Value

            ' Numbers already in the database, or already queued in this batch, are skipped
            ' without notice, so duplicate grid rows produce one place.
            If Not cCache.Contains(p_num) And Not cApplied.Contains(p_num) Then
                cApplied.Add(p_num, p_num)

                Dim sqlc = New classSQLCollection
                With sqlc
                    .Add("[plcDevision]", c_devision.ID, False)
                    .Add("[plcTitle]", p_num, False)
                    .Add("[plcMode]", CreateMode, False)
                End With
                sql.Add("insert into [dbo].[Places] " & sqlc.InsertData() & vbCrLf & "set @plid = @@identity")
                ' This is added after the parent insert text is built, so only the child inserts
                ' reference @plid. That variable holds the identity from the parent insert just
                ' before them.
                sqlc.Add("[plcParent]", "@plid", True)
                For i = 1 To p_cnt Step 1
                    With sqlc
                        ' Child titles run from 1 to the row's count. A count of 0 adds the parent
                        ' with no children.
                        .Set("[plcTitle]", i, False)
                    End With
                    sql.Add("insert into [dbo].[Places] " & sqlc.InsertData())
                Next
            End If
        Next
        If Program.Session.ExecuteCollection(sql, False) Then
            DialogResult = DialogResult.OK
            Close()
        Else
            Dim exp = ""
            If Program.Session.LastException IsNot Nothing Then
                exp = ": " & Program.Session.LastException.Message
            End If
            UI.Error("Ошибка при создании пакета" & exp, Nothing)
        End If
    End Sub
End Class
