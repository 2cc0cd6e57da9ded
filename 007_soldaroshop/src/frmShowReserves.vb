' Lists goods reserves in a grid where the user can filter them, open the source a reserve came
' from, and close selected reserves. On load the form fixes a scope filter from the user's rights
' and the warehouse setup, builds a filter row over the grid and loads data. Every reload goes
' through LoadItems, which builds a query from the two filter slots and passes the reader to
' FillItems. FillItems rebuilds all rows and stores a ReserveData on each row and a ReserveSource
' on its source cell. OpenSource and the delete handler read only those tags.
Imports DevExpress.XtraBars
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmShowReserves
    ''' <summary>
    ''' Slot 0 holds the scope condition set once on load, and slot 1 holds the filter row's
    ''' condition. Both slots go to mdlSQL.GetFilter on each load.
    ''' </summary>
    Private c_filter() As String = {"", ""}

    Private Sub SetFilter()

    End Sub

    Private Sub LoadItems()
        SetFilter()
        Program.Session.ExecuteReader(String.Format("select * from dbo.shop_GoodReservesList {0} order by wresCreated", mdlSQL.GetFilter(c_filter)), AddressOf FillItems, 60)
    End Sub

#Region " Поисковая строка "
    Private WithEvents c_filterrow As FilterRow

#End Region

    Private Sub frmShowReserves_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The right comes back as a string, so only the exact text "True" enables closing.
        btnDelete.Enabled = (Rights.GetRight("reserve_close") = "True")

        ' Users without journal mode see only their own scope. That scope is the division when the
        ' warehouse isolates its ends, and the warehouse otherwise.
        If Not Rights.GetRight("reserve_jrnmode") = "True" Then
            Dim wh As New Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
            If wh.IsolatedEnds Then
                c_filter(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Else
                c_filter(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            End If
        End If

        ' Each call links a grid column key to the view column it filters.
        c_filterrow = New FilterRow(grdItems)
        With c_filterrow
            .AddDirectInteger("itmID", "wresID")
            .AddRangeDate("itmCreated", "wresCreated")
            .AddTextField("itmDesc", "wresDescription")

            .AddDirectInteger("itmCode", "tvCode")
            .AddTextField("itmArt", "tvArt")
            .AddTextField("itmName", "tvName")

            .AddTextField("itmWh", "whName")
            .AddTextField("itmDev", "otdName")

            .AddTextField("itmAuthor", "mngName")
        End With
        LoadItems()

    End Sub

    Private Sub c_filterrow_FilterUpdated(sender As FilterRow) Handles c_filterrow.FilterUpdated
        ' Only slot 1 is replaced, so the scope set on load stays in force.
        c_filter(1) = c_filterrow.GetCurrentFilter()
        LoadItems()
    End Sub

    Private Sub OpenSource(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' Both tags are set in FillItems: the source on the itmSource cell and the ReserveData on the
        ' row.
        Dim source As ReserveSource = sender.ParentRow.Cells("itmSource").Tag
        Dim data As ReserveData = sender.ParentRow.Tag
        If source.CanOpenSource Then
            source.Open(data.Link, data.Direct)
        Else
            UI.Warning("Данный источник резерва не поддерживает операцию", Nothing)
        End If
    End Sub
    Private Class ReserveData
        Public ID As Integer
        Public Link As Guid
        Public Direct As Guid
    End Class

    Private Sub btnClose_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    Private Sub btnRefresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRefresh.ItemClick
        LoadItems()
    End Sub

    Private Sub btnDelete_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDelete.ItemClick
        Dim list As String = ""
        ' Non-data rows in the selection are skipped. The IDs are joined with commas, so selected
        ' reserves 5 and 9 give "5,9" for the IN clause.
        For Each row As Object In grdItems.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                list = list & If(list = "", "", ",") & CType(CType(row, Xceed.Grid.DataRow).Tag, ReserveData).ID
            End If
        Next
        If list <> "" Then
            If UI.QuestionImportant("Вы дейстивтельно хотите аннулировать резерв. Операция не учитывает процессы связанные с резервом и может их необратимо нарушить. Продолжить?", Nothing) Then
                ' The rows are not deleted. They are stamped with the server time and the server
                ' login of the user who closed them.
                Program.Session.Execute(String.Format("update [dbo].[WareReserve] set [wresClosed] = getdate(), [wresCloser] = suser_sname() where [wresID] in ({0})", list), False, Nothing)
                ' Execute reports failure through LastException, so it is checked here and the
                ' grid is reloaded only on success.
                If Not Program.Session.LastException Is Nothing Then
                    UI.Error(Program.Session.LastException, Nothing)
                Else
                    LoadItems()
                End If
            End If
        Else
            UI.Warning("Не выбраны элементы для аннулирования", Nothing)
        End If
    End Sub

    Private Sub FillItems(sqlRead As Session.ReaderArgs)
        ' All rows are cleared and re-added between BeginInit and EndInit.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While sqlRead.Read
            With grdItems.DataRows.AddNew()
                ' Holds the ID and both links that the delete handler and OpenSource need later.
                .Tag = New ReserveData() With {.ID = sqlRead.Values("wresID"), .Link = sqlRead.Values("wresLink"), .Direct = sqlRead.Values("wresDirectLink")}
                .Cells("itmID").Value = CInt(sqlRead.Values("wresID"))
                With .Cells("itmDur")
                    .Value = CDbl(sqlRead.Values("duration"))
                    ' Only durations above 5 are highlighted, so 5.5 turns khaki and 5 does not.
                    If sqlRead.Values("duration") > 5 Then .BackColor = Color.Khaki
                End With
                .Cells("itmCreated").Value = CDate(sqlRead.Values("wresCreated"))

                ' The source key from the row selects an entry in ReserveSource.Sources.
                Dim sr As ReserveSource = ReserveSource.Sources(CStr(sqlRead.Values("wresSource")))
                With .Cells("itmSource")
                    .Tag = sr
                    .Value = sr.Name
                End With

                .Cells("itmDesc").Value = CStr(sqlRead.Values("wresDescription"))
                .Cells("itmCode").Value = CInt(sqlRead.Values("tvCode"))
                .Cells("itmArt").Value = CStr(sqlRead.Values("tvArt"))
                .Cells("itmName").Value = CStr(sqlRead.Values("tvName"))
                .Cells("itmCount").Value = CDbl(sqlRead.Values("wresCount"))
                .Cells("itmPrice").Value = CDbl(sqlRead.Values("tvSalePrice"))
                ' The sum is worked out here as count times sale price, so a count of 3 at 120.5
                ' gives 361.5.
                .Cells("itmSumm").Value = CDbl(sqlRead.Values("wresCount") * sqlRead.Values("tvSalePrice"))
                .Cells("itmWh").Value = CStr(sqlRead.Values("whName"))
                .Cells("itmDev").Value = CStr(sqlRead.Values("otdName"))
                .Cells("itmAuthor").Value = CStr(sqlRead.Values("mngName"))

                .EndEdit()
            End With
        Loop
        grdItems.EndInit()
    End Sub
End Class
