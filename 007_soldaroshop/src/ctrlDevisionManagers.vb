' Shows the managers assigned to one division in a grid and lets the user add, edit, refresh and
' delete those assignments. SetDevision must be called first, since it stores the division that
' every handler reads. Add and double-click open a DevisionManagers Edit dialog and reload the
' grid only when Edit returns True.
Imports soldaro.services
Imports lordetra.ui

Public Class ctrlDevisionManagers
    Private c_dev As Devision

    Public Sub SetDevision(ByVal dev As Devision)
        c_dev = dev
        Call LoadItems()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' An unsaved division has no ID to use as the new assignment's key, so adding is refused.
        If (c_dev.IsNew) Then
            Call UI.Warning("Перед добавлением отвественного сотрудника сохраните сведения по отделу")
            Exit Sub
        End If
        ' ID 0 starts a new record.
        Dim DM As New DevisionManagers(0)
        DM.Deivision = c_dev.ID
        If DM.Edit Then
            Call LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub


    Private Sub LoadItems()
        Dim reader As SessionReader = Session.ExecuteReader("select * from dbo.shop_DevisionManagers where [devmDeivision] = " & c_dev.ID & " order by [mngName]")
        Dim r As Xceed.Grid.DataRow
        ' The grid and reader are released in Finally even if a read fails.
        grdItems.BeginInit()
        Try
        grdItems.DataRows.Clear()
        Do While reader.Read
            r = grdItems.DataRows.AddNew
            r.Tag = reader("devmID") : r.Cells("itmManager").Value = CType(reader("mngName"), String)
            r.Cells("itmRole").Value = CType(reader("dmrTitle"), String)
            r.Cells("itmBegins").Value = CType(reader("devmBegins"), Date)
            ' A null end date leaves the cell empty; CObj makes the If result Object, so Nothing
            ' is not turned into a default Date.
            r.Cells("itmEnds").Value = If(IsDBNull(reader("devmEnds")), Nothing, CObj(CType(reader("devmEnds"), Date)))
            r.EndEdit()
        Loop
        Finally
            reader.Close()
            grdItems.EndInit()
        End Try
    End Sub

    Private Sub EditRole(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' The row Tag holds the devmID set in LoadItems.
        Dim DM As New DevisionManagers(CType(sender.ParentRow.Tag, Integer))
        If DM.Edit Then
            Call LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim itms As String = ""
        For Each itm In grdItems.SelectedRows
            ' Only data rows count, so Tags 5 and 9 give "5,9".
            If TypeOf itm Is Xceed.Grid.DataRow Then itms &= If(itms = "", "", ",") & itm.Tag
        Next
        If itms <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные реализации") Then
                Session.Execute("delete from [dbo].[DevisionManagers] where [devmID] in (" & itms & ")")
                ' The grid reloads only when LastException is Nothing.
                If (Session.LastException Is Nothing) Then
                    Call LoadItems()
                Else
                    Call UI.Error(Session.LastException)
                End If
            End If
        Else
            UI.Warning("Вы выбраны назначеные роли")
        End If
    End Sub

End Class
