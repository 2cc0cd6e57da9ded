''' <summary>
''' Lists all security groups in a grid, sorted by title, and keeps each group in its row's Tag so
''' that double-clicks can reach it. LoadItems calls Rights.InitSecurity and then rebuilds the rows.
''' It runs on load, on refresh and after a successful edit or add. c_IsSelecting switches the
''' form's behaviour and must be set before the form is shown, which SelectGroup does. When it is
''' false, a double-click opens the group in frmSecurityGroup. When it is true, a double-click, or
''' an add that saves, stores the group and closes the form with OK. SelectGroup returns that group,
''' or Nothing if the form closes any other way.
''' </summary>
Public Class frmSecurityGroups
    Private c_IsSelecting As Boolean = False
    Private c_selected As SecurityGroup = Nothing

    Private Sub DrawRow(r As Xceed.Grid.DataRow)
        Dim sg As SecurityGroup = r.Tag
        With r
            .Cells("itmTitle").Value = sg.Title

        End With
        r.EndEdit()
    End Sub

    Private Sub LoadItems()
        Rights.InitSecurity()
        grdItems.DataRows.Clear()
        For Each sg In From sgi As SecurityGroup In Rights.SecurityGroups Order By sgi.Title
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            row.Tag = sg
            DrawRow(row)
        Next
    End Sub

    Private Sub frmSecurityGroups_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub EditGroup(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick
        Dim sg As SecurityGroup = sender.ParentRow.Tag
        If c_IsSelecting Then
            c_selected = sg
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            Using f As New frmSecurityGroup()
                If f.Edit(sg) Then
                    LoadItems()
                End If
            End Using
        End If

    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Dim ng As New SecurityGroup(0)
        Using f As New frmSecurityGroup()
            If f.Edit(ng) Then
                If c_IsSelecting Then
                    c_selected = ng
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                Else
                    LoadItems()
                End If
            End If
        End Using
    End Sub

    Public Function SelectGroup() As SecurityGroup
        c_IsSelecting = True
        If ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        End If
        Return Nothing
    End Function

End Class
