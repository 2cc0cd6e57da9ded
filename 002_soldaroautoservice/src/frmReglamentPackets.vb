' Shows the packs that belong to one work reglament and lets the user add, edit, copy and delete
' them. EditPacks must be called first: it stores the reglament in c_reg, fills the grid and opens
' the form modally. LoadItems rebuilds the grid from that reglament's WorkReglamentPacks rows and
' keeps each pack's wrpID in the row Tag. Every action reads those tags and reloads the grid only
' after its change succeeds.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui
Imports soldaro.exceed

Public Class frmReglamentPackets

    ''' <summary>
    ''' EditPacks sets this, and LoadItems and btnAdd_Click read its ID, so it must be set before
    ''' either runs.
    ''' </summary>
    Private c_reg As WorkReglament

    Sub EditPacks(ByVal r As WorkReglament)
        c_reg = r
        LoadItems()
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub LoadItems()
        Dim Reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from WorkReglamentPacks where wrpReglament = {0} order by wrpTitle", c_reg.ID), False, Nothing)

        grdItems.BeginInit()
        ' Clearing the rows before the read loop makes each call a full reload rather than an
        ' append.
        grdItems.DataRows.Clear()
        While Reader.Read()
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' EditPack, btnDelete_Click and btnCopy_Click all act on the pack ID kept here.
            r.Tag = Reader("wrpID")
            r.Cells("itmName").Value = CType(Reader("wrpTitle"), String)
            r.Cells("itmComment").Value = CType(Reader("wrpComment"), String)
            r.Cells("itmActive").Value = CType(Reader("wrpActive"), Boolean)

            r.EndEdit()
        End While
        Reader.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim p As New WorkReglamentPacks(0, Nothing)
        ' The new pack gets the current reglament's ID before Edit runs, and the grid reloads only
        ' if Edit returns True.
        p.Reglament = c_reg.ID
        If p.Edit Then
            LoadItems()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub EditPack(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' The sender is a cell in one of the four handled columns, and its parent row's Tag gives
        ' the pack ID.
        Dim p As New WorkReglamentPacks(sender.ParentRow.Tag, Nothing)
        If p.Edit Then
            LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim s As String = ""
        For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' This joins the selected pack IDs with commas, so tags 3 and 7 give "3,7". With no
            ' selection the method exits without asking.
            s &= If(s = "", "", ",") & r.Tag
        Next
        If s = "" Then Exit Sub
        If Not UI.QuestionImportant("Вы действительно хотите удалить выбранные пакеты? (Не рекомендуется. Вместо удаления лучше использовать активность пакета)", Nothing) Then Exit Sub
        ' The link rows for these packs are deleted before the packs, and both statements go in
        ' one batch separated by a line break.
        PublicData.Session.Execute(String.Format("delete from [dbo].[WorkReglamentMaterialsLinks] where [wmlPack] in ({0}){1}delete from [dbo].[WorkReglamentPacks] where [wrpID] in ({2})", s, vbCrLf, s), False, Nothing)
        If PublicData.Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        ' Only the first selected row is copied, even when several rows are selected.
        Dim id As Integer = grdItems.SelectedRows(0).Tag
        PublicData.Session.Execute(String.Format("exec dbo.work_CreateTOPackCopy {0}", id), False, Nothing)
        If PublicData.Session.LastException Is Nothing Then
            LoadItems()
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

End Class
