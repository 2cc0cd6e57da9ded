' Shows the chain of moves between a source and a destination division for a chosen queue source
' type. Picking either division stores it in a field and calls Rebuild, as does changing the type.
' Rebuild clears the grid and calls AddRow. AddRow asks two database functions for the next hop,
' adds one row for it, and calls itself from that hop until the destination is reached or 20 rows
' exist.
Imports soldaro.shop
Imports taa.ui

Public Class frmMoveChainTest
    Private c_src As Devision = Nothing
    Private c_dst As Devision = Nothing

    Private Sub lnkSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSource.Click
        Dim f As New soldaro.shop.frmDevisionSelect
        Dim d As Devision = f.SelectDevision({"otdActive = 1"})
        If Not (d Is Nothing) Then
            Dim w As New pos.Warehouse(d.Warehouse)
            Me.lnkSource.Text = w.Name & " / " & d.Name
            c_src = d
            Rebuild()
        End If
    End Sub
    Private Sub Rebuild()
        ' Rebuild is called after each of the three choices, but it does nothing until all of them
        ' are set.
        If c_src Is Nothing Then Exit Sub
        If c_dst Is Nothing Then Exit Sub
        If Me.cmbType.SelectedIndex = -1 Then Exit Sub

        ' BeginInit and EndInit wrap the whole recursive fill, so the grid is refreshed once.
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()

        Me.AddRow(c_src.ID, c_dst.ID, CInt(Me.cmbType.SelectedItem.ID))

        Me.grdItems.EndInit()
    End Sub
    Private Sub AddRow(ByVal src As Integer, ByVal dest As Integer, ByVal typeid As Integer)
        ' Both functions get the same three integer arguments. Between them they return the next
        ' division and its warehouse.
        Dim reader As services.SessionReader = Program.Session.ExecuteReader( _
        String.Format("select [dbo].[wms_GetChainNextDevision]({0}, {1}, {2}) as [dev], [dbo].[wms_GetChainNextWH]({0}, {1}, {2}) as [wh]", src, dest, typeid), False)
        Dim nextwh As Integer = 0
        Dim nextdev As Integer = 0
        Try
            If reader.Read() Then
                nextdev = CInt(reader("dev"))
                nextwh = CInt(reader("wh"))
            Else
                ' If no row comes back, the chain ends here and no row is added. Finally still
                ' closes the reader.
                Exit Sub
            End If
        Finally
            reader.Close()
        End Try

        Dim d1 As Devision = CType(DevisionModule.Devisions(CStr(src)), Devision)
        Dim w1 As New pos.Warehouse(d1.Warehouse)
        Dim d2 As Devision = CType(DevisionModule.Devisions(CStr(nextdev)), Devision)
        ' The destination warehouse is taken from the returned nextwh, not from d2.Warehouse.
        Dim w2 As New pos.Warehouse(nextwh)

        Dim r As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew()
        r.Cells("itmSrc").Value = w1.Name & " / " & d1.Name
        r.Cells("itmDestination").Value = w2.Name & " / " & d2.Name
        r.EndEdit()
        r = Nothing

        ' For example, with src 5 and dest 9, if the next division is 7, the row 5→7 is added and
        ' AddRow recurses from 7. When the next division is 9, the row 7→9 is added and recursion
        ' stops.
        If Not nextdev = dest Then
            ' Capping the chain at 20 rows stops a looping route from recursing forever.
            If Me.grdItems.DataRows.Count < 20 Then
                Me.AddRow(nextdev, dest, typeid)
            Else
                UI.Error("Ошибка в маршруте: слишком много перемещений, возможно создан цикл.")
            End If
        End If
    End Sub

    Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkDest.Click
        Dim f As New soldaro.shop.frmDevisionSelect
        Dim d As Devision = f.SelectDevision({"otdActive = 1"})
        If Not (d Is Nothing) Then
            Dim w As New pos.Warehouse(d.Warehouse)
            Me.lnkDest.Text = w.Name & " / " & d.Name
            c_dst = d
            Rebuild()
        End If
    End Sub
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        Rebuild()
    End Sub

    Private Sub LoadSources()
        For Each i As ext.QueueSource In ext.QueueSource.Sources
            Me.cmbType.Items.Add(i)
        Next
        ' Setting the index raises SelectedIndexChanged. Rebuild then exits because no divisions
        ' are chosen yet.
        If Me.cmbType.SelectedIndex = -1 Then Me.cmbType.SelectedIndex = 0
    End Sub

    Private Sub frmMoveChainTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadSources()
    End Sub
End Class
