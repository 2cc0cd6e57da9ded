''' <summary>
''' Lets the user choose a master: either themselves through rbtMe, or a worker picked in grdMaster.
''' LoadMasters must run first. It stores the division, and it disables rbtMe and checks rbtManager
''' when the current login has no role 8 or 9 in any division of that warehouse. It then fills the
''' grid and ends the loading state. SelectedMaster returns the chosen manager ID, or 0 when "other"
''' is chosen but no row is selected.
''' </summary>
Public Class ctrlMasterSelect
    ''' <summary>
    ''' Division ID passed to LoadMasters; RefreshMasters builds its warehouse filter from it.
    ''' </summary>
    Dim c_workat As Integer = 0
    ''' <summary>
    ''' Stays True until LoadMasters finishes, so chkOnlyWork changes before then do not run a query
    ''' with division 0.
    ''' </summary>
    Dim c_loading As Boolean = True
    Public ReadOnly Property SelectedMaster As Integer
        Get
            If rbtMe.Checked Then
                Return pos.ManagersService.CurrentManager.ID
            Else
                If grdMaster.SelectedRows.Count > 0 Then
                    ' Tag holds the pos.Manager object stored for this row by RefreshMasters.
                    Return CInt(grdMaster.SelectedRows(0).Tag.ID)
                Else
                    Return 0
                End If
            End If

        End Get
    End Property
    Private Sub RefreshMasters()
        Dim dv As New soldaro.shop.Devision(c_workat)
        ' Slot 2 is a placeholder that the chkOnlyWork check below either fills or leaves empty.
        Dim filter() As String = {String.Format("mngOtdel in (select otdID from Devision where otdWarehouse = {0})", dv.Warehouse),
                                  "[mngIsWorker] = 1", "", "mngUID in (select [devmManager] from [dbo].[DevisionManagers] where [devmRole] in (8, 9))"}
        If chkOnlyWork.Checked Then
            filter(2) = "mngID in (select [wtaManager] from [dbo].[tabel_workersonworks])"
        Else
            filter(2) = ""
        End If
        Dim rd As services.SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from [dbo].[Managers] {0} order by [mngFullName]", services.GetFilter(filter)), False)
        grdMaster.BeginInit()
        grdMaster.DataRows.Clear()
        While rd.Read
            Dim dr As Xceed.Grid.DataRow = grdMaster.DataRows.AddNew
            Dim ob As New pos.Manager(rd)
            dr.Tag = ob
            dr.Cells("mngName").Value = ob.FullName
            dr.Cells("mngDolgn").Value = ob.GetEx("dolgn")
            dr.EndEdit()
        End While
        rd.Close()
        grdMaster.EndInit()
    End Sub
    Public Sub LoadMasters(workat As Integer)
        c_workat = workat
        rbtMe.Text = String.Format("Я, {0}", pos.ManagersService.CurrentManager.FullName)
        Dim dv As soldaro.shop.Devision = shop.DevisionModule.Devisions(CStr(c_workat))
        'Проверяем роли для выставления радиокнопки
        Dim x As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[DevisionManagers] where [devmManager] = suser_sname() and [devmRole] in (8, 9) and [devmDeivision] in (select otdID from Devision where otdWarehouse = {0})", dv.Warehouse), False)
        If x = 0 Then
            rbtMe.Enabled = False
            rbtManager.Checked = True
        End If
        RefreshMasters()
        c_loading = False
    End Sub

    Private Sub rbtManager_CheckedChanged(sender As Object, e As EventArgs) Handles rbtManager.CheckedChanged
        grdMaster.Enabled = rbtManager.Checked
        chkOnlyWork.Enabled = rbtManager.Checked
    End Sub

    Private Sub chkOnlyWork_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyWork.CheckedChanged
        If c_loading Then Return
        RefreshMasters()
    End Sub
End Class
