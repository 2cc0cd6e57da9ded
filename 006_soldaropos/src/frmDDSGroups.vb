' Manages groups of DDS types through two grids: the first lists groups, and clicking a group
' fills the second with every type and a checkbox showing whether it belongs to that group.
' Ticking or unticking a checkbox writes the change to the database at once by inserting or
' deleting a link row. The field c_group holds the ID of the currently selected group and ties
' loading, toggling and deleting together. LoadGroups resets it to 0 and empties the entry grid,
' so a group must be clicked again before its entries can be edited or the group deleted. Adding
' and editing go through the DDSTypeGroups dialog, and the list is reloaded only when that dialog
' reports a change.
Imports System.Data.SqlClient
Imports soldaro.services
Imports taa.ui

Public Class frmDDSGroups
    Private c_imglock As Image = My.Resources.lock
    ''' <summary>
    ''' ID of the selected group, where 0 means none is selected; LoadEntry, SwitchIt and
    ''' btnDelete_Click all read it.
    ''' </summary>
    Private c_group As Integer = 0

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadGroups()
        Dim q As String = String.Format("select * from dbo.dds_GroupsList order by ddsgTitle")
        Program.Session.ExecuteReader(q,
            Sub(e As Session.ReaderArgs)
                ' If the read fails, the grid keeps its previous rows and no error is shown.
                If e.IsOk Then
                    With Me.grdGroups
                        .BeginInit()
                        .DataRows.Clear()

                        While e.Reader.Read
                            Dim nrow As Xceed.Grid.DataRow = .DataRows.AddNew
                            ' The row Tag keeps the group ID, which EditGroup and SelectGroup read
                            ' back from the clicked cell's row.
                            nrow.Tag = e.Reader("ddsgID")
                            nrow.Cells.Item("itmID").Value = CInt(e.Reader("ddsgID"))
                            nrow.Cells.Item("itmTitle").Value = CStr(e.Reader("ddsgTitle"))
                            ' The database value is converted to Boolean implicitly, and only
                            ' system groups get the lock image.
                            If e.Reader("ddsgSystem") Then
                                nrow.Cells.Item("itmSys").Value = c_imglock
                            End If
                            nrow.EndEdit()
                        End While
                        .EndInit()
                    End With
                End If
            End Sub, 60)
        ' Clears the selection so the entry grid cannot stay attached to a group after the list
        ' changes.
        c_group = 0
        Me.grdEntry.DataRows.Clear()
    End Sub

    Private Sub frmDDSGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadGroups()
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadGroups()
    End Sub

    Private Sub BtnAddGroup_Click(sender As Object, e As EventArgs) Handles btnAddGroup.Click
        ' An ID of 0 opens the dialog for a new group.
        Dim dlg As New DDSTypeGroups(0, Nothing)
        If dlg.Edit Then
            LoadGroups()
        End If
    End Sub

    Private Sub EditGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        Dim dlg As New DDSTypeGroups(CInt(sender.ParentRow.Tag), Nothing)
        If dlg.Edit Then
            LoadGroups()
        End If
    End Sub

    Private Sub SelectGroup(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.Click, celldataRowTemplate1Column11.Click, celldataRowTemplate1Column12.Click
        ' Clicking a cell of the already selected group does not query the database again.
        If c_group <> sender.ParentRow.Tag Then
            c_group = sender.ParentRow.Tag
            LoadEntry()
        End If
    End Sub

    Private Sub LoadEntry()
        Dim q As String = String.Format("exec dbo.dds_GroupEntryEdit {0}", c_group)
        Program.Session.ExecuteReader(q, Sub(e As Session.ReaderArgs)
                                             If e.IsOk Then
                                                 grdEntry.BeginInit()
                                                 grdEntry.DataRows.Clear()
                                                 While e.Reader.Read
                                                     Dim nrow As Xceed.Grid.DataRow = grdEntry.DataRows.AddNew
                                                     nrow.Tag = e.Reader("ddstID")
                                                     nrow.Cells.Item("entID").Value = CInt(e.Reader("ddstID"))
                                                     ' A non-null ddsgeID marks the type as a member of
                                                     ' the selected group and sets its checkbox.
                                                     nrow.Cells.Item("itmSelected").Value = Not IsDBNull(e.Reader("ddsgeID"))
                                                     nrow.Cells.Item("entTitle").Value = CStr(e.Reader("ddstTitle"))
                                                     nrow.Cells.Item("entType").Value = CStr(e.Reader("ddsmTitle"))
                                                     nrow.EndEdit()
                                                 End While
                                                 grdEntry.EndInit()
                                             Else
                                                 UI.Error(Program.Session.LastException, Nothing)
                                             End If


                                         End Sub, 60)
    End Sub

    Private Sub SwitchIt(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column11.Click
        ' The cell value is flipped first, and its new state decides whether the link is inserted
        ' or deleted.
        sender.Value = Not sender.Value
        If sender.Value Then
            Program.Session.Execute(String.Format("insert into [dbo].[DDSTypeGroupEntry]([ddsgeGroup], [ddsgeEntry]) values({0}, {1})", c_group, sender.ParentRow.Tag), False, Nothing)
        Else
            Program.Session.Execute(String.Format("delete from [dbo].[DDSTypeGroupEntry] where [ddsgeGroup] = {0} and [ddsgeEntry] = {1}", c_group, sender.ParentRow.Tag), False, Nothing)
        End If
        ' Failure is detected through LastException instead of a return value.
        If Program.Session.LastException IsNot Nothing Then
            UI.Error(Program.Session.LastException, Nothing)
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' With no group selected the button does nothing.
        If c_group > 0 Then
            If UI.Question("Вы действительно хотите удалить выбранную группу?", Nothing) Then
                ' The ddsgSystem = 0 condition means a system group is not removed; the statement
                ' then affects no rows, yet the list is still reloaded.
                Program.Session.Execute(String.Format("delete from [dbo].[DDSTypeGroups] where [ddsgSystem] = 0 and [ddsgID] = {0}", c_group), False, Nothing)
                If Program.Session.LastException Is Nothing Then
                    LoadGroups()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End If
        End If

    End Sub
End Class
