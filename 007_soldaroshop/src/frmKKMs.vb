' Lists records from dbo.kkm_list in an Xceed grid and lets the user open one for editing.
' LoadItems rebuilds every row from a query whose filter depends on the active checkbox. It runs
' on form load, on the refresh button, and after an edit that reports success. Each row keeps its
' kkmID in Tag, which the double-click handler passes to Cash.
Imports soldaro.services

Public Class frmKKMs
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Single-element filter list for mdlSQL.GetFilter; element 0 holds the active-only condition
    ''' or is cleared.
    ''' </summary>
    Private c_filter() As String = {""}


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub SetFilter()
        ' The checkbox is read on each reload, so a change takes effect at the next refresh.
        If chkActive.Checked Then
            c_filter(0) = "kkmIsActive = 1"
        Else
            c_filter(0) = ""
        End If
    End Sub

    Private Sub LoadItems()
        SetFilter()
        ' The grid is cleared and refilled between BeginInit and EndInit.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from dbo.kkm_list " & mdlSQL.GetFilter(c_filter) & " order by kkmTitle", False, Nothing)
        Dim row As Xceed.Grid.DataRow
        Do While reader.Read
            row = grdItems.DataRows.AddNew
            ' The raw kkmID in Tag is what EditKKM reads back.
            row.Tag = reader("kkmID")
            row.Cells("itmID").Value = CInt(reader("kkmID"))
            row.Cells("itmTitle").Value = CStr(reader("kkmTitle"))
            row.Cells("itmModel").Value = CStr(reader("kkmModel"))
            row.Cells("itmNumber").Value = CStr(reader("kkmSerial"))
            row.Cells("itmOrg").Value = CStr(reader("orgName"))
            ' Inactive rows are drawn grey, and a missing manager name is shown by a khaki cell.
            If reader("kkmIsActive") = False Then
                row.ForeColor = Color.Gray
            End If
            If Not IsDBNull(reader("mngName")) Then
                row.Cells("itmMan").Value = CStr(reader("mngName"))
            Else
                row.Cells("itmMan").BackColor = Color.Khaki
            End If
            row.Cells("itmActive").Value = CBool(reader("kkmIsActive"))
            row.EndEdit()
        Loop
        reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub frmKKMs_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadItems()
        c_loading = True
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub EditKKM(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' sender is late-bound: the double-clicked cell's ParentRow.Tag gives the ID, and the grid
        ' reloads only when Edit returns True.
        Dim block As Cash = New Cash(CInt(sender.ParentRow.Tag))
        If block.Edit() Then
            LoadItems()
        End If
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then

        End If
    End Sub
End Class
