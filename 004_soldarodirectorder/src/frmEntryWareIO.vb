''' <summary>
''' Shows the stock in/out history of one entry in a modal dialog: ShowHistory stores the entry
''' number, shows the price and sum columns only when the user has the price-view right, then loads
''' rows and opens the window. LoadItems depends on c_entry being set first.
''' </summary>
Public Class frmEntryWareIO
    Private c_entry As Integer
    Public Sub ShowHistory(ByVal en As Integer)

        c_entry = en
        ' цену показывать, только если есть право
        itmPrice.Visible = pos.Rights.GetRight("direct_viewwareprice")
        diwSumm.Visible = pos.Rights.GetRight("direct_viewwareprice")
        LoadItems()
        Me.ShowDialog(pos.Program.PrimaryWindow)

    End Sub
    Private Sub LoadItems()
        Dim dr As services.SessionReader
        dr = publicdata.Session.ExecuteReader("select * from dbo.direct_IOHistory where diwEntry = " & c_entry, False, Nothing)
        Try
        ' Clearing first keeps rows from an earlier call from piling up.
        grdItems.DataRows.Clear()

        Dim r As Xceed.Grid.DataRow

        While dr.Read
            r = grdItems.DataRows.AddNew
            r.Cells("itmCount").Value = CDbl(dr("diwCount"))
            r.Cells("itmDescription").Value = Convert.ToString(dr("diwComment"))
            r.Cells("itmAuthor").Value = CStr(dr("mngName"))
            r.Cells("itmPrice").Value = CDbl(dr("diwPrice"))
            ' Sum is price times count, e.g. 2.5 × 4 gives 10.
            r.Cells("diwSumm").Value = CDbl(dr("diwPrice") * dr("diwCount"))

            r.EndEdit()
        End While
        Finally
        dr.Close()
        End Try
    End Sub
End Class
