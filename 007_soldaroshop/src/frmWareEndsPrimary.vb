' Shows each good with its stock count in every division of the current warehouse, one grid column
' per division, plus a total column. On load, BuildDevisions reads the divisions and DevisionLoad
' adds a "W" + ID column for each one. DevisionLoad also keeps the divisions in c_devisions and
' builds c_querydevisions, the bracketed ID list that LoadItems' pivot query needs. Refresh reruns
' LoadItems. Enter in the search box also reruns it, after storing a search condition in c_filter.
Imports soldaro.services
Imports soldaro.pos

Public Class frmWareEndsPrimary

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Comma-separated bracketed division IDs, e.g. "[3], [7]", used as the pivot's IN list.
    ''' DevisionLoad appends to it.
    ''' </summary>
    Private c_querydevisions As String = ""
    Private c_devisions As Collection  ' of Devision
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub BuildDevisions()
        Program.Session.ExecuteReader("select * from dbo.Devision where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & " order by otdName", AddressOf DevisionLoad, 60)
    End Sub
    ''' <summary>
    ''' Filter parts handed to mdlSQL.GetFilter; slot 1 is replaced by the search condition from
    ''' txtSearch_KeyPress.
    ''' </summary>
    Private c_filter() As String = {"tvGoodType = 0", "", " "}
    Private Sub LoadItems()
        ' Price columns are shown only when the right's value is the exact text "True".
        itmLowPrice.Visible = Rights.GetRight("ends_pricelow") = "True"
        itmSalePrice.Visible = Rights.GetRight("ends_pricesale") = "True"
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT tvCode, tvArt, tvName, tvLowPrice, tvSalePrice, SumaryEnds.* " +
                                            "  FROM [shop_GoodEnds] pivot (SUM(wicCount) for [wicDevision] in (" + c_querydevisions + ")) as SumaryEnds " +
                                            "inner join Goods on tvCode = wicGood " + mdlSQL.GetFilter(c_filter) +
                                            " order by tvName", False, Nothing)
        If reader Is Nothing Then Return
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim goodID As Integer = 0
        Dim firstRow As Xceed.Grid.DataRow = Nothing
        While reader.Read
            ' Consecutive reader rows with the same tvCode fill the same grid row; a new row is
            ' added only when the code changes.
            If goodID <> reader("tvCode") Then
                firstRow = grdItems.DataRows.AddNew
                goodID = reader("tvCode")
            End If
            With firstRow
                .Cells("tvCode").Value = CInt(reader("tvCode"))
                .Cells("itmArt").Value = CStr(reader("tvArt"))
                .Cells("itmName").Value = CStr(reader("tvName"))
                .Cells("itmLowPrice").Value = CDbl(reader("tvLowPrice"))
                .Cells("itmSalePrice").Value = CDbl(reader("tvSalePrice"))
                Dim total As Double = 0
                For Each devision As Devision In c_devisions
                    ' The pivot names each division's column by its ID, so the value is read by
                    ' the ID as text; NULL leaves the cell empty.
                    Dim val As Object = reader(CStr(devision.ID))
                    If IsDBNull(val) = False Then
                        With .Cells("W" & devision.ID)
                            .Value = CDbl(val)
                            If .Value < 0 Then
                                .ForeColor = Color.OrangeRed
                            End If
                        End With
                    End If
                    ' Only cells holding a Double add to the total, so empty cells are skipped;
                    ' e.g. 5 and -2 give 3.
                    If TypeOf .Cells("W" & devision.ID).Value Is Double Then total += CDbl(.Cells("W" & devision.ID).Value)
                Next

                ' A zero total leaves the total cell blank.
                If total <> 0 Then
                    With .Cells("itmCountTotal")
                        .Value = total
                        If .Value < 0 Then
                            .ForeColor = Color.OrangeRed
                        End If
                    End With
                End If
            End With
        End While
        reader.Close()
        grdItems.EndInit()
    End Sub
    Private Sub frmWareEndsPrimary_Load(sender As Object, e As EventArgs) Handles Me.Load
        BuildDevisions()
        LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter (character 13) runs the search and is marked handled so it goes no further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "tvCode,tvArt,tvName")
            LoadItems()
        End If
    End Sub
    Private Sub DevisionLoad(ByVal sqlRead As Session.ReaderArgs)
        c_devisions = New Collection
        With sqlRead
            While .Read
                Dim devision = New Devision(sqlRead)
                Dim column As New Xceed.Grid.Column("W" & devision.ID, GetType(Double))
                With column
                    .Title = devision.Name
                    .FormatSpecifier = "n"
                    .Width = 80
                    .Tag = devision
                End With
                grdItems.Columns.Add(column)
                ' Example: IDs 3 then 7 produce "[3]" and then "[3], [7]".
                c_querydevisions &= (If(c_querydevisions = "", "", ", ")) & "[" & devision.ID & "]"
                ' Keyed by the ID, so divisions can also be looked up by key.
                c_devisions.Add(devision, devision.ID)
            End While
        End With
    End Sub


End Class
