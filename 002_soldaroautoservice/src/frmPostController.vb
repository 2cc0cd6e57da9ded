' Shows one work-post controller in a dialog, with its title and IP and a grid of its control
' links, and saves it. Edit stores the controller, fills the form and the grid, and returns True
' only after a successful save. Adding, double-clicking or deleting a link changes the database
' and then reloads the grid.
Imports soldaro.services.TextServices
Imports taa.ui

Public Class frmPostController
    ''' <summary>
    ''' Set by Edit before the form loads; every handler reads it.
    ''' </summary>
    Dim c_contr As WorkPostControllers

    Public Function Edit(pc As WorkPostControllers) As Boolean
        c_contr = pc
        LoadInfo()
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        AddTextServices(txtName)
        With c_contr
            txtName.Text = .Title
            txtIP.Text = .IP
        End With
        LoadLinks()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_contr
            .Title = txtName.Text.Trim

            If .Save() Then
                DialogResult = DialogResult.OK
                Close()
            Else
                ' On a failed save the dialog stays open and shows the session's last exception.
                UI.Error(PublicData.Session.LastException)
            End If
        End With
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' ID 0 makes a new link; setting Controller ties it to this controller so the reload lists
        ' it.
        Dim nlink As New WorkPostControl(0) With {
            .Controller = c_contr.ID
            }

        If nlink.Edit Then
            LoadLinks()
        End If
    End Sub

    Private Sub LoadLinks()
        ' Selects only this controller's links, sorted by post and then camera title.
        Dim rd = PublicData.Session.ExecuteReader(String.Format("select * from dbo.postcontrol_Links where [wpcController] = {0} order by wpsTitle, devcTitle", c_contr.ID))
        Dim nrow As Xceed.Grid.DataRow

        grdCams.BeginInit()
        grdCams.DataRows.Clear()

        Do While rd.Read
            nrow = grdCams.DataRows.AddNew

            ' Tag keeps wpcID for EditLink and BtnDelete to read back.
            nrow.Tag = rd("wpcID")
            nrow.Cells("itmDev").Value = CStr(rd("whName"))
            nrow.Cells("itmPost").Value = CStr(rd("wpsTitle"))

            ' Group "A" with title "Cam1" gives "A - Cam1"; an empty group gives just "Cam1".
            If rd("devcGroup") = "" Then
                nrow.Cells("itmCam").Value = CStr(rd("devcTitle"))
            Else
                nrow.Cells("itmCam").Value = CStr(rd("devcGroup") & " - " & rd("devcTitle"))
            End If

            If IsDBNull(rd("mngName")) = False Then
                nrow.Cells("itmMan").Value = CStr(rd("mngName"))
            End If

            nrow.EndEdit()
            nrow = Nothing
        Loop

        rd.Close()
        grdCams.EndInit()
    End Sub

    Private Sub EditLink(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        ' The clicked cell's parent row supplies the wpcID.
        Dim nlink As New WorkPostControl(CInt(sender.ParentRow.Tag))

        If nlink.Edit Then
            LoadLinks()
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sels As String = ""

        For Each row As Object In grdCams.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                ' Only data rows count, so tags 3 and 7 give "3,7".
                sels &= If(sels = "", "", ",") & row.Tag
            End If
        Next

        ' Does nothing if nothing is selected or the user declines.
        If sels <> "" AndAlso UI.Question("Удалить выбранные точки контроля?") Then
            PublicData.Session.Execute(String.Format("delete from [dbo].[WorkPostControl] where [wpcID] in ({0})", sels))

            If PublicData.Session.LastException Is Nothing Then
                LoadLinks()
            Else
                UI.Error(PublicData.Session.LastException)
            End If
        End If
    End Sub
End Class
