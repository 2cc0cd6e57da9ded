' Shows work reglaments in a grid and lets the user create, edit, copy and delete them. Rows come
' from a database view, and the list can be limited to active entries. User rights decide which
' edit buttons are enabled and whether the statistics columns are visible. Each row's Tag holds
' the reglament ID, which the double-click, delete and copy handlers read to choose their target.
' Create, edit and copy actions open a WorkReglament editor; delete and refresh reload the grid
' through LoadItems.
Imports taa.ui

Public Class frmReglaments
    ''' <summary>
    ''' Stays True until frmReglaments_Load has run its own LoadItems, so checkbox changes before
    ''' then do not trigger a second reload.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Single-element array passed to mdlSQL.GetFilter; element 0 holds either the active-only
    ''' condition or an empty string.
    ''' </summary>
    Private c_filter() As String = {""}

    Private Sub btbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' A reglament with ID 0 is saved before editing; if saving fails, the session's last
        ' exception is shown and the editor is not opened.
        Dim r As New WorkReglament(0, Nothing)
        If Not r.Save(Nothing) Then
            taa.ui.UI.Error(PublicData.Session.LastException, Nothing)

            Return
        End If

        r.Edit()

    End Sub

    Private Sub frmReglaments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each right is compared with the string "True"; any other returned value disables the
        ' edit buttons or hides the statistics columns.
        btnNew.Enabled = soldaro.pos.Rights.GetRight("work_to_edit") = "True"
        btnDublicate.Enabled = soldaro.pos.Rights.GetRight("work_to_edit") = "True"
        btnDelete.Enabled = soldaro.pos.Rights.GetRight("work_to_edit") = "True"
        itmMonth3.Visible = soldaro.pos.Rights.GetRight("work_to_showstat") = "True"
        itmYear.Visible = soldaro.pos.Rights.GetRight("work_to_showstat") = "True"

        Me.LoadItems()
        c_loading = False

    End Sub

    Private Sub SetFilter()
        If chkActive.Checked Then
            c_filter(0) = "[wrgActive] = 1"
        Else
            c_filter(0) = ""
        End If

    End Sub

    Private Sub LoadItems()
        SetFilter()
        ' The filter text built by GetFilter from c_filter goes between the view name and the
        ' order by clause, so rows always come back sorted by title.
        Dim reader As soldaro.services.SessionReader = PublicData.Session.ExecuteReader(String.Format("select * from dbo.works_ReglamentsList {0} order by [wrgTitle]", soldaro.services.mdlSQL.GetFilter(c_filter)), False, Nothing)

        ' BeginInit and EndInit bracket the clear and the refill of the grid's rows.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        While reader.Read
            Dim aRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The raw ID is kept on the row so later handlers can read it back without using the
            ' cell values.
            aRow.Tag = reader("wrgID")
            aRow.Cells("itmID").Value = CType(reader("wrgID"), Integer)

            aRow.Cells("itmTitle").Value = CType(reader("wrgTitle"), String)
            aRow.Cells("itmCreated").Value = CType(reader("wrgCreated"), Date)
            aRow.Cells("itmAuthor").Value = CType(reader("mngName"), String)
            ' The three count columns may be database nulls; such cells are left empty instead of
            ' being cast.
            If Not IsDBNull(reader("ccmCount")) Then
                aRow.Cells("itmAssignedModels").Value = CType(reader("ccmCount"), Integer)
            End If
            If Not IsDBNull(reader("wknCount")) Then
                aRow.Cells("itmMonth3").Value = CType(reader("wknCount"), Integer)
            End If
            If Not IsDBNull(reader("yearCount")) Then
                aRow.Cells("itmYear").Value = CType(reader("yearCount"), Integer)
            End If

            aRow.EndEdit()
            aRow = Nothing
        End While

        reader.Close()
        grdItems.EndInit()
    End Sub


    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Me.LoadItems()
    End Sub

    Private Sub EditReglament(sender As Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        ' The double-clicked cell's ParentRow is reached through late binding, and its Tag gives
        ' the ID to open.
        Dim r As New WorkReglament(CInt(sender.ParentRow.Tag), Nothing)
        r.Edit()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim s_items As String = ""
        ' Selected IDs are joined with commas for the IN list; for example, rows tagged 3 and 7
        ' give "3,7". An empty selection returns before the prompt.
        For Each cur_row As Xceed.Grid.DataRow In Me.grdItems.SelectedRows
            s_items &= If(s_items = "", "", ",") & cur_row.Tag
        Next
        If s_items = "" Then Return
        If Not UI.QuestionImportant("Вы действительно хотите удалить выбранные регламенты?", Nothing) Then Return
        PublicData.Session.Execute(String.Format("delete from [dbo].[WorkReglament] where [wrgID] in ({0})", s_items), False, Nothing)
        ' Success is judged by LastException being Nothing after Execute, and only then is the
        ' grid reloaded.
        If PublicData.Session.LastException Is Nothing Then
            Me.LoadItems()
        Else
            UI.Error(PublicData.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub btnCopySimple_Click(sender As Object, e As EventArgs) Handles btnCopySimple.Click
        If Me.grdItems.SelectedRows.Count = 0 Then Return
        ' Only the first selected row is copied; the scalar returned by the procedure is used as
        ' the new ID and opened for editing.
        Dim regID As Integer = CInt(grdItems.SelectedRows(0).Tag)
        Dim cop_regID As Integer = PublicData.Session.ExecuteScalar(String.Format("exec dbo.work_ReglamentCopy {0}", regID), False, Nothing)

        Dim r As WorkReglament = New WorkReglament(cop_regID, Nothing)
        r.Edit()
    End Sub

    Private Sub btnDublicateFull_Click(sender As Object, e As EventArgs) Handles btnDublicateFull.Click
        If Me.grdItems.SelectedRows.Count = 0 Then Return
        Dim regID As Integer = CInt(grdItems.SelectedRows(0).Tag)
        ' Same flow as the simple copy, but it calls the full copy procedure.
        Dim cop_regID As Integer = PublicData.Session.ExecuteScalar(String.Format("exec dbo.work_ReglamentCopyFull {0}", regID), False, Nothing)

        Dim r As WorkReglament = New WorkReglament(cop_regID, Nothing)
        r.Edit()
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then Return
        Me.LoadItems()

    End Sub
End Class
