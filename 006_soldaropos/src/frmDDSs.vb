' Shows the cash-flow item types in an Xceed grid, filtered, and lets the user add, edit and
' delete them. On load, a filter row is bound to the grid, mapping each grid column to a database
' column, and the list is loaded. Each filter change stores the filter text in c_filter and
' reloads. After a dialog edit succeeds, the list reloads and the edited id is selected again.
' Deletes are sent as one statement built from the selected rows' Tag ids.
Imports soldaro.services

Public Class frmDDSs

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is a single slot. The FilterUpdated handler overwrites it with the filter row's current
    ''' text, and LoadItems passes it to mdlSQL.GetFilter on every load.
    ''' </summary>
    Private ReadOnly c_filter() As String = New String() {""}

    Private Sub LoadItems()
        ' The whole list is queried again each time. The grid is cleared and refilled only when
        ' the reader reports IsOk, so on failure it keeps its old rows.
        Session.ExecuteReader(String.Format("select * from dbo.dds_Types {0} order by ddstTitle", mdlSQL.GetFilter(c_filter)), _
        Sub(e As soldaro.services.Session.ReaderArgs)
            If e.IsOk = True Then
                ' BeginInit and EndInit bracket the clear and all the AddNew calls as one batch of
                ' grid changes.
                grdItems.BeginInit()
                grdItems.DataRows.Clear()

                With e.Reader
                    Dim dset As Xceed.Grid.DataRow
                    Do While .Read = True
                        dset = grdItems.DataRows.AddNew()
                        ' The row id is kept in Tag, and SelectId and btnDelete_Click read it back
                        ' from there.
                        dset.Tag = .Item("ddstID")
                        dset.Cells("itmID").Value = CInt(.Item("ddstID"))
                        dset.Cells("itmName").Value = CStr(.Item("ddstTitle"))
                        dset.Cells("itmType").Value = CStr(.Item("ddsmTitle"))
                        dset.Cells("itmAuthor").Value = CStr(.Item("mngName"))
                        dset.Cells("itmActive").Value = CBool(.Item("ddstActive"))
                        dset.Cells("itmCreated").Value = CDate(.Item("ddstCreated"))
                        ' Only system rows get the lock image. Other rows leave the status cell
                        ' unset.
                        If CBool(.Item("ddstSystem")) = True Then
                            dset.Cells("itmStatus").Value = c_imgsys
                        End If
                        dset.EndEdit()
                        dset = Nothing
                    Loop
                End With

                grdItems.EndInit()
            End If
        End Sub, 60)
    End Sub

    Private ReadOnly c_imgsys As System.Drawing.Image = My.Resources.lock

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' An id of 0 opens the dialog for a new type, and ia.ID is read afterwards to select the
        ' saved row.
        Dim ia As New DDSTypes(0, Nothing)
        If ia.Edit = True Then
            LoadItems()
            SelectId(ia.ID)
        End If
    End Sub

    Private WithEvents c_frow As soldaro.exceed.FilterRow

    Private Sub frmDDSs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The filter row has to exist before the first LoadItems call, because its FilterUpdated
        ' event is what feeds c_filter.
        c_frow = New soldaro.exceed.FilterRow(Me.grdItems)
        With c_frow
            .AddDirectInteger("itmID", "ddstID")
            .AddBoolean("itmStatus", "ddstSystem")
            .AddTextField("itmName", "ddstTitle")
            .AddTextField("itmType", "ddsmTitle")
            .AddTextField("itmAuthor", "mngName")
            .AddRangeDate("itmCreated", "ddstCreated")
            .AddBoolean("itmActive", "ddstActive")
        End With
        LoadItems()
    End Sub

    Private Sub SelectId(ByVal id As Integer)
        grdItems.BeginInit()
        grdItems.SelectedRows.Clear()

        Dim xRow As Xceed.Grid.DataRow
        For Each xRow In grdItems.DataRows
            ' Every row whose Tag equals id is selected and scrolled into view. If no row matches,
            ' the selection stays cleared.
            If xRow.Tag = id Then
                grdItems.SelectedRows.Add(xRow)
                xRow.BringIntoView()
            End If
        Next

        grdItems.EndInit()
    End Sub

    Private Sub EditEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' The sender is the double-clicked cell, and its parent row's Tag gives the id to edit.
        Dim f As New DDSTypes(CInt(sender.ParentRow.Tag), Nothing)
        If f.Edit = True Then
            LoadItems()
            SelectId(f.ID)
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub c_frow_FilterUpdated(ByVal sender As soldaro.exceed.FilterRow) Handles c_frow.FilterUpdated
        c_filter(0) = sender.GetCurrentFilter
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim dels As String = ""
        For Each Xrow As Object In grdItems.SelectedRows
            If TypeOf Xrow Is Xceed.Grid.DataRow Then
                ' Only data rows count. For example, selected rows with tags 3 and 7 build "3,7".
                dels &= If(dels = "", "", ",") & Xrow.Tag
            End If
        Next

        If dels <> "" Then
            If taa.ui.UI.Question("Вы действительно хотите удалить выбранные статьи?", Nothing) = True Then
                ' The ddstSystem = 0 condition keeps system types even when they are selected. The
                ' list reloads only if no exception was recorded.
                Session.Execute("delete from [dbo].[DDSTypes] where [ddstSystem] = 0 and [ddstID] in (" & dels & ")", False, Nothing)
                If Session.LastException IsNot Nothing Then
                    taa.ui.UI.Error(Session.LastException, Nothing)
                Else
                    LoadItems()
                End If
            End If
        Else
            ' This error is reached when no data row is selected.
            taa.ui.UI.Error("Не выбраны статьи для удаления", Nothing)
        End If
    End Sub
End Class
