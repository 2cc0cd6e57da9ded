' Shows one entry's status history in a modal dialog, with its direct_statushistory rows in date
' order. ShowHistory sets the entry id before LoadItems uses it.
Imports soldaro.pos

Imports soldaro.services

Public Class frmStatusHistory
    Private c_entry As Integer
    Private c_filter() As String = {""}

    Public Sub ShowHistory(ByVal id As Integer)
        c_entry = id
        LoadItems()
        Me.ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub SetFilter()
        ' The array holds one clause, rebuilt on each load so that it follows the current c_entry.
        c_filter(0) = "dshEntry = " & c_entry
    End Sub

    Private Sub LoadItems()
        SetFilter()

        Dim rdr As SessionReader
        Dim row As Xceed.Grid.DataRow
        rdr = publicdata.Session.ExecuteReader( _
            "select * from direct_statushistory " & GetFilter(c_filter) & " order by [dshDate]", False, Nothing)

        Do While rdr.Read

            ' Each reader row adds one grid row, and EndEdit commits it before the next read.
            row = grdItems.DataRows.AddNew
            row.Cells("itmDate").Value = CDate(rdr("dshDate"))
            row.Cells("itmAuthor").Value = CStr(rdr("mngName"))
            row.Cells("itmStatus").Value = CStr(rdr("disTitle"))
            row.Cells("itmComment").Value = CStr(rdr("dshComment"))
            row.EndEdit()

        Loop

        rdr.Close()
    End Sub
End Class
