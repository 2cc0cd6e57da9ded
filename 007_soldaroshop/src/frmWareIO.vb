' Shows the movement history of one good within one division in a grid, with incoming and outgoing
' quantities and a running balance. ShowMovings stores the good and division ids, attaches the
' form to PrimaryWindow as an MDI child, shows it and calls LoadItems. The Refresh button also
' calls LoadItems, which rebuilds the grid from the shop_wioGoodMovings procedure.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.wms.ext
Public Class frmWareIO
    ''' <summary>
    ''' Set only by ShowMovings, and read by every load, including a refresh.
    ''' </summary>
    Private c_goodid, c_devision As Integer

    Public Sub ShowMovings(ByVal good As Integer, ByVal dev As Integer)
        c_goodid = good
        c_devision = dev

        Me.MdiParent = PrimaryWindow
        Me.Show()
        ' Lets the form paint before the query runs.
        Application.DoEvents()

        LoadItems()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadItems()

        Dim reader As SessionReader = Session.ExecuteReader("exec shop_wioGoodMovings " & c_goodid & ", " & c_devision, False, Nothing)
        Try

        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow

        ' Local, so each load restarts at zero; the running balance follows the row order the
        ' procedure returns.
        Dim balance As Double = 0

        While reader.Read

            row = grdItems.DataRows.AddNew
            If Not IsDBNull(reader("wdcID")) Then
                Dim t As WareIODocument = WareIODocumentTypes.Item(CStr(reader("wdcType")))
                row.Cells("whNumber").Value = t.Name
                row.Cells("whID").Value = CInt(reader("wdcID"))
                row.Cells("whDate").Value = CDate(reader("wdcDate"))
                row.Cells("whAuthor").Value = CStr(reader("wdcName"))
            End If
            row.Cells("itmDev").Value = CStr(reader("otdName"))
            ' Positive counts go to IN, negative ones are negated into OUT, and zero leaves both
            ' blank.
            If reader("wioCount") > 0 Then
                row.Cells("itmIN").Value = CType(reader("wioCount"), Double)

            ElseIf reader("wioCount") < 0 Then

                row.Cells("itmOUT").Value = CType(-reader("wioCount"), Double)

            End If

            If Not IsDBNull(reader("wioComment")) Then row.Cells("itmComment").Value = CStr(reader("wioComment"))

            If Not IsDBNull(reader("ordID")) Then
                Dim t As OrderType = OrderTypes.Item(CStr(reader("ordType")))
                row.Cells("ordName").Value = t.Name
                row.Cells("ordID").Value = CInt(reader("ordID"))
                row.Cells("ordDate").Value = CDate(reader("ordDate"))
                row.Cells("ordAuthor").Value = CStr(reader("ordName"))
            End If
            ' For example, counts 5 then -2 give balances 5 and 3.
            balance += reader("wioCount")
            row.Cells("itmBalance").Value = balance

            row.EndEdit()

        End While

        Finally
            ' Closes the reader even when a row conversion throws.
            reader.Close()
        End Try

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
End Class
