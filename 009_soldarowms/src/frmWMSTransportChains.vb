''' <summary>
''' Shows the tracks journal records in a grid when the form loads, and opens a WMSTracks window for
''' a double-clicked row or, from the Add button, with id 0. LoadItems stores each record's wmstID
''' in its row's Tag, and OpenTrack reads it back from the clicked cell's parent row.
''' </summary>
Public Class frmWMSTransportChains
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmWMSTransportChains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadItems()
    End Sub
    Private Sub LoadItems()
        Dim rdr As soldaro.services.SessionReader
        ' Rows are ordered by wmstID, so the grid lists them in ascending id order.
        rdr = Program.Session.ExecuteReader("select * from dbo.wms_TracksJournal order by [wmstID]", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While rdr.Read
            row = grdItems.DataRows.AddNew
            row.Tag = rdr("wmstID")
            row.Cells("itmID").Value = CInt(rdr("wmstID"))
            row.Cells("itmDriver").Value = CStr(rdr("drvName"))
            ' A null car title leaves the car cell empty.
            If Not IsDBNull(rdr("wmcTitle")) Then row.Cells("itmCar").Value = CStr(rdr("wmcTitle"))
            row.Cells("itmSheduled").Value = CDate(rdr("wmstSheduled"))
            ' Points and distance are filled only when a count exists; distance is divided by 1000
            ' and rounded to two places, so 12346 shows as 12.35.
            If Not IsDBNull(rdr("wmteCount")) Then
                row.Cells("itmPoints").Value = CInt(rdr("wmteCount"))
                row.Cells("itmDist").Value = CDbl(Math.Round(rdr("wmteDistance") / 1000, 2))
            End If
            row.EndEdit()
            row = Nothing
        End While
        rdr.Close()
        grdItems.EndInit()
    End Sub

    Private Sub OpenTrack(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick
        ' The sender is the double-clicked cell, and its parent row's Tag holds the record id.
        Dim id As Integer = CInt(sender.ParentRow.Tag)
        Dim t As New WMSTracks(id, Nothing)
        t.Open()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Passes 0 in place of a row's id.
        Dim t As New WMSTracks(0, Nothing)
        t.Open()
    End Sub
End Class
