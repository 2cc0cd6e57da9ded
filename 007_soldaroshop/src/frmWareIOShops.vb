''' <summary>
''' Shows how one good moved across warehouses, in a grid with one numeric column per warehouse and
''' a sum row. ShowMovings stores the good, then LoadWH adds the warehouse columns, then LoadItems
''' fills one row per source document. LoadWH must run first, because LoadItems writes into the
''' cells named "W" plus the warehouse ID. Each row's Tag holds an EntryData, which OpenDocument
''' reads on double-click to open that document.
''' </summary>
Public Class frmWareIOShops

    ''' <summary>
    ''' Good whose movements are listed; ShowMovings overwrites it before any load.
    ''' </summary>
    Private c_good As Integer = 82808
    Private Sub LoadWH()
        Dim rdr = Program.Session.ExecuteReader("select [whID], whShotName from Warehouse order by [whID]", False, Nothing)
        While rdr.Read
            ' The field name "W" plus whID is the key LoadItems uses to find this warehouse's
            ' cell.
            Dim cl As New Xceed.Grid.Column("W" & rdr("whID"), GetType(Double))
            With cl
                .Title = rdr("whShotName")
                .FormatSpecifier = "n"
                .Width = 100
            End With
            grdItems.Columns.Add(cl)
            ' Sets the summary cell for the new column to sum, giving a per-warehouse total.
            CType(SummaryRow1.Cells(cl.FieldName), Xceed.Grid.SummaryCell).StatFunction = Xceed.Grid.StatFunction.Sum
        End While
        rdr.Close()
    End Sub
    ''' <summary>
    ''' Row tag holding the kind of source document and its ID.
    ''' </summary>
    Public Class EntryData

        Public Enum Modes
            realisation
            warehouse
        End Enum

        Public Mode As Modes
        Public ID As Integer
        Public Sub New(ByVal m As Modes, ByVal i As Integer)
            ID = i
            Mode = m
        End Sub

    End Class

    Public Sub ShowMovings(ByVal good As Integer)
        c_good = good
        LoadWH()
        LoadItems()
    End Sub
    Private Sub LoadItems()
        Dim rdr = Program.Session.ExecuteReader("exec [shop_wioGoodMovingsShops] " & c_good, False, Nothing)
        Try

        Dim g As Xceed.Grid.DataRow = Nothing
        ' Starting at -1 makes the first record normally open a new row.
        Dim wdc As Integer = -1
        Dim ord As Integer = -1

        While rdr.Read
            ' Consecutive records with the same document and order IDs share one row, so the
            ' procedure's results must come grouped by document.
            If wdc <> DatabaseServices.IsNull(rdr("wdcID"), 0) _
            Or ord <> DatabaseServices.IsNull(rdr("ordID"), 0) Then
                wdc = DatabaseServices.IsNull(rdr("wdcID"), 0)
                ord = DatabaseServices.IsNull(rdr("ordID"), 0)
                g = grdItems.DataRows.AddNew
            End If
            With g
                ' If a record has both IDs, the warehouse document wins; a record with neither
                ' leaves Tag unset, and double-click ignores the row.
                If Not IsDBNull(rdr("wdcID")) Then
                    .Tag = New EntryData(EntryData.Modes.warehouse, rdr("wdcID"))
                    .Cells("itmOrder").Value = "Склад"
                    Dim dt As WareIODocument = Program.WareIODocumentTypes(CStr(rdr("wdcType")))
                    .Cells("itmType").Value = dt.Name
                    .Cells("itmWH").Value = CInt(rdr("wdcID"))
                    .Cells("itmDate").Value = CDate(rdr("wdcDate"))
                ElseIf Not IsDBNull(rdr("ordID")) Then
                    .Tag = New EntryData(EntryData.Modes.realisation, rdr("ordID"))
                    .Cells("itmOrder").Value = "Реализация"
                    Dim dt As OrderType = Program.OrderTypes(CStr(rdr("ordType")))
                    .Cells("itmType").Value = dt.Name
                    .Cells("itmWH").Value = CInt(rdr("ordID"))
                    .Cells("itmDate").Value = CDate(rdr("ordDate"))
                Else
                    .Cells("itmDate").Value = CDate(rdr("wioDate"))
                End If
                .Cells("itmComment").Value = CStr(rdr("wioComment"))
                With .Cells("W" & rdr("whID"))
                    ' Counts add up, so records of -3 and +1 for one warehouse give -2.
                    .Value += CDbl(rdr("wioCount"))

                    ' Negative totals are khaki, positive ones green, and zero goes back to the
                    ' default colour.
                    If .Value < 0 Then
                        .BackColor = Color.Khaki
                    ElseIf .Value > 0 Then
                        .BackColor = Color.FromArgb(222, 244, 162)
                    Else
                        .ResetBackColor()
                    End If
                End With

                .EndEdit()
            End With

        End While
        Finally
            ' Closes the reader even if a cast fails partway through.
            rdr.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub OpenDocument(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, _
                celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick

        ' Rows with no EntryData in their Tag exit here.
        Dim d As EntryData = CType(sender.ParentRow.Tag, EntryData)
        If d Is Nothing Then Exit Sub
        If d.Mode = EntryData.Modes.realisation Then
            Dim ord As New Order(d.ID, Nothing)
            ord.OpenMe()
        ElseIf d.Mode = EntryData.Modes.warehouse Then
            Dim doc As New WareDocument(d.ID, Nothing)
            doc.OpenMe()
        End If
    End Sub
End Class
