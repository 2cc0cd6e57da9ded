' Lists the queue entries for one link in a grid. SetLink stores the link id and either fills the
' grid or empties it, and LoadItems reads the matching entries, in queue date order, into one grid
' row each.
Imports soldaro.services
Imports Xceed.Grid
Imports System.Windows.Forms
Imports soldaro.exceed.WinForms

Public Class ctrlCheckWMSLinks

    Dim c_link As Guid

    Public Sub SetLink(ByVal id As Guid)
        c_link = id
        ' Guid.Empty means no link is selected, so the grid is cleared without querying.
        If c_link <> Guid.Empty Then
            LoadItems()
        Else
            grdQueue.DataRows.Clear()
        End If
    End Sub

    Sub LoadItems()
        ' Only entries whose discard column is null and whose link matches the stored id are
        ' listed.
        Dim filter As String() = New String() {"[queueDiscarded] is null", "[queueLink] = '" & c_link.ToString() & "'"}

        Dim rdr As SessionReader = Program.Session.ExecuteReader(String.Format("select * from [dbo].[wms_QueueEntry] {0} order by [queueDate]", soldaro.services.mdlSQL.GetFilter(filter)), False, Nothing)

        grdQueue.BeginInit()
        grdQueue.DataRows.Clear()
        While rdr.Read()
            Dim row As Xceed.Grid.DataRow = grdQueue.DataRows.AddNew()
            row.Cells("itmID").Value = CInt(rdr("queueID"))
            ' The shown type is the Name of the entry found by its source key in
            ' QueueSource.Sources.
            Dim src As soldaro.wms.ext.QueueSource = soldaro.wms.ext.QueueSource.Sources.Item(CStr(rdr("queueSource")))
            row.Cells("itmType").Value = src.Name
            row.Cells("itmDestWH").Value = CStr(rdr("dstWH"))
            row.Cells("itmDestDev").Value = CStr(rdr("dstDev"))
            row.Cells("itmStatus").Value = CStr(rdr("qstTitle"))
            row.Cells("itmCnt").Value = CDbl(rdr("queueCount"))
            ' Counts strictly between 0 and 0.01 get four decimals, so 0.005 shows as 0.0050.
            If ((rdr("queueCount") < 0.01) And (rdr("queueCount") > 0)) Then
                row.Cells("itmCnt").FormatSpecifier = "0.0000"
            End If
            row.EndEdit()
        End While
        rdr.Close()

        grdQueue.EndInit()

    End Sub

End Class
