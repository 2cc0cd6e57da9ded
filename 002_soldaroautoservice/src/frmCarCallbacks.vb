Imports taa.ui

Public Class frmCarCallbacks

    ''' <summary>
    ''' Set before InitializeComponent, so the CheckedChanged raised when the designer checks
    ''' chkActive skips LoadItems; Load does the first load.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Single-element filter passed to mdlSQL.GetFilter when building the query; SetFilter rewrites
    ''' element 0 before every load.
    ''' </summary>
    Private c_filter() As String = {""}

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Calls CarCallbacks.Prepare before reloading the grid, in the same order that Load uses.
        CarCallbacks.Prepare()
        Me.LoadItems()
    End Sub

    Private Sub frmCarCallbacks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarCallbacks.Prepare()
        Me.LoadItems()
        ' The flag is cleared only after the first load, so later toggles of chkActive reload the
        ' grid through chkActive_CheckedChanged.
        Me.c_loading = False
    End Sub

    Private Sub SetFilter()

        ' When checked, only campaigns whose ccbActive (the in-work date) is set are listed.
        If Me.chkActive.Checked Then
            Me.c_filter(0) = "[ccbActive] is not null"
        Else
            Me.c_filter(0) = ""
        End If

    End Sub

    Private Sub LoadItems()

        Me.SetFilter()

        ' The rows come from callbacks_Journal, ordered by ccbID, with the filter clause built
        ' from c_filter.
        Dim reader = PublicData.Session.ExecuteReader(
            $"select * from dbo.callbacks_Journal {services.mdlSQL.GetFilter(c_filter)} order by ccbID", False, Nothing)
        Me.grdItems.BeginInit()
        ' Existing rows are cleared so that each load replaces the grid contents rather than
        ' appending to them.
        Me.grdItems.DataRows.Clear()

        While reader.Read()
            Dim row = Me.grdItems.DataRows.AddNew()

            ' Tag keeps ccbID for OpenCall and btnDelete_Click.
            row.Tag = reader("ccbID")
            row.Cells("itmID").Value = CType(reader("ccbID"), Integer)
            row.Cells("itmDate").Value = CType(reader("ccbDocDate"), Date)
            row.Cells("itmDoc").Value = CType(reader("ccbDocNumber"), String)
            row.Cells("itmTitle").Value = CType(reader("ccbTitle"), String)
            row.Cells("itmComment").Value = CType(reader("ccbComment"), String)
            ' Counts and the in-work date may be null; the cell stays empty.
            If Not IsDBNull(reader("totCars")) Then row.Cells("itmCars").Value = CType(reader("totCars"), Integer)
            If Not IsDBNull(reader("clCars")) Then row.Cells("itmClients").Value = CType(reader("clCars"), Integer)
            If Not IsDBNull(reader("ccbActive")) Then row.Cells("itmInwork").Value = CType(reader("ccbActive"), Date)

            ' Commits the row just filled before the next record is read.
            row.EndEdit()
        End While

        reader.Close()

        Me.grdItems.EndInit()

    End Sub

    Private Sub OpenCall(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick

        ' sender is the double-clicked cell, reached late-bound; its parent row's Tag holds the
        ' ccbID stored by LoadItems.
        Dim callback = New CarCallbacks(CType(sender.ParentRow.Tag, Integer), Nothing)
        callback.Open()

    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged

        ' Skips the reload while the designer is still setting up the form.
        If Me.c_loading Then Exit Sub

        Me.LoadItems()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Dim selected As String = ""

        For Each i In Me.grdItems.SelectedRows
            ' Only data rows carry a campaign id in Tag.
            If TypeOf (i) Is Xceed.Grid.DataRow Then
                ' Builds the id list for the IN clause, e.g. tags 3, 7 and 12 give "3,7,12".
                selected &= (If(selected = "", "", ",") & i.Tag)
            End If
        Next

        ' With no data rows selected, neither a prompt nor a query is issued.
        If selected = "" Then Exit Sub

        If UI.Question("Вы действительно хотите удалить выбранные отзывные компании?", Nothing) Then
            ' The "ccbActive is null" condition keeps in-work campaigns: if ids 3 and 7 are
            ' selected and 7 has an in-work date, only 3 is deleted.
            PublicData.Session.Execute(
                $"delete from [dbo].[CarCallbacks] where [ccbID] in ({selected}) and [ccbActive] is null", False, Nothing)
            ' The list is reloaded only when the delete raised no error.
            If PublicData.Session.LastException Is Nothing Then
                ' Reloads from callbacks_Journal, so the removed campaigns drop out of the grid.
                Me.LoadItems()
            Else
                UI.Error(PublicData.Session.LastException, Nothing)
            End If

        End If
    End Sub

End Class
