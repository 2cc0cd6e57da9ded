' Finds goods whose queued count is higher than their recorded end count and lists them in a grid.
' CheckLoading calls LoadItems to fill the grid, then shows the form modally only when at least
' one row was found. LoadItems passes four WHERE conditions to GetFilter, reads joined queue,
' goods and end rows, and writes rounded counts into grid cells.
Imports soldaro.pos
Imports soldaro.services.mdlSQL
Imports soldaro.shop.DevisionServices

Public Class frmLoadingCheck
  Public Function CheckLoading() As Boolean
    LoadItems()
    ' With no rows there is nothing to show, so this returns True; otherwise the dialog opens and
    ' False is returned.
    If grdItems.DataRows.Count = 0 Then Return True
    ShowDialog(pos.Program.PrimaryWindow)
    Return False
  End Function
  Private Sub LoadItems()
    Dim where(3) As String
    where(0) = "queueStatus = 3"
    where(1) = "queueCount > isnull(wicCount, 0)"
    ' where(2) stays empty unless the wms_queue_out right is "shop".
    where(2) = ""
    where(3) = "queueDiscarded is null"

    If Rights.GetRight("wms_queue_out") = "shop" Then
      Dim we As New pos.Warehouse(CurrentDevision.Warehouse, Nothing)
      ' When endsisolation is "True", an entry matches on the current warehouse with no source
      ' division, or on the current division; otherwise only the warehouse is compared.
      If we.GetEx("endsisolation", "") = "True" Then
        where(2) = "((" & _
          "[queueSourceWH] = " & CurrentDevision.Warehouse & " and [queueSourceDevision] is null" & _
          ") or " & _
          "[queueSourceDevision] = " & CurrentDevision.ID & _
        ")"
      Else
        where(2) = "(" & _
          "[queueSourceWH] = " & CurrentDevision.Warehouse & _
        ")"
      End If
    End If


    Dim reader As services.SessionReader
    reader = Program.Session.ExecuteReader( _
     "select srcDev, srcWH, queueCode, qe.tvName, queueCount, isnull(wicCount, 0.0) as wicCount from wms_QueueEntry qe" & _
      vbCrLf & "inner join Goods on tvCode = queueCode and tvGoodType = 0" & _
      vbCrLf & "left outer join shop_GoodEnds on wicGood = queueCode and wicDevision = queueSourceDevision " & _
      vbCrLf & GetFilter(where) & _
      " order by qe.tvName", False, Nothing)

    grdItems.BeginInit()
    grdItems.DataRows.Clear()
    While reader.Read
      Dim row As Xceed.Grid.DataRow
      row = grdItems.DataRows.AddNew
      row.Cells("itmDev").Value = CStr(reader("srcDev"))
      row.Cells("itmCode").Value = CInt(reader("queueCode"))
      row.Cells("itmName").Value = CStr(reader("tvName"))
      row.Cells("itmCount").Value = CDbl(Math.Round(reader("queueCount"), 2, MidpointRounding.AwayFromZero))
      ' itmEnd is left blank for a zero end count, but itmDiff is still filled: a count of 5 with
      ' no end row gives 5 - 0 = 5.
      If reader("wicCount") > 0.0 Then row.Cells("itmEnd").Value = CDbl(Math.Round(reader("wicCount"), 2, MidpointRounding.AwayFromZero))
      row.Cells("itmDiff").Value = CDbl(Math.Round(reader("queueCount") - reader("wicCount"), 2, MidpointRounding.AwayFromZero))
      row.EndEdit()
    End While
    reader.Close()
    grdItems.EndInit()
  End Sub
End Class
