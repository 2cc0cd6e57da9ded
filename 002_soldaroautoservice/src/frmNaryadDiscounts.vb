' Shows a modal dialog that lists the discounts attached to a work order and lets the user add,
' edit, refresh and delete them. ShowDiscounts keeps the order, reloads it and its discounts,
' fills the add menu and the grid, applies the lock state and then opens the dialog. Each change
' path calls FillDiscounts again and then rebuilds the grid through LoadItems. Access to each
' discount type is checked with a right named nar_disc_ followed by the type's ID.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports taa.ui
Imports taa.ui.UI
Public Class frmNaryadDiscounts

    Private WithEvents c_narayd As WorkNaryad = Nothing

    Public Sub ShowDiscounts(n As WorkNaryad)
        c_narayd = n
        c_narayd.Reload()
        c_narayd.FillDiscounts()
        LoadTypes()
        LoadItems()
        'блокировка элементов, если наряд закрыт
        RefreshLockState()

        ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub RefreshLockState()
        ' The order counts as closed when Completed differs from its default value. Only adding
        ' and deleting are disabled here; EditIt repeats the same check itself.
        If c_narayd.Completed <> Nothing Then
            mnuAdd.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub LoadTypes()
        'наполнение меню добавления скидок доступными видами
        For Each dt As NaryadDiscountType In From dti As NaryadDiscountType In NaryadDiscountType.Types Order By dti.Name
            ' The right must equal the exact string "True"; any other value hides the type.
            If soldaro.pos.Rights.GetRight($"nar_disc_{dt.ID}") = "True" Then
                With mnuAdd.DropDownItems.Add(dt.Name)
                    .Tag = dt
                    ' Types the user may use but that do not apply to this order stay listed but
                    ' disabled.
                    .Enabled = dt.Applicable(c_narayd)
                End With
            End If
        Next
        ' The whole add menu is hidden when the user has no rights to any type.
        mnuAdd.Visible = mnuAdd.DropDownItems.Count > 0
    End Sub

    Private Sub LoadItems()
        'отобразим скидки в грид
        grdItems.BeginInit()
        ' Clearing first lets LoadItems be called again after every change without duplicating
        ' rows.
        grdItems.DataRows.Clear()
        For Each item In c_narayd.Discounts
            With grdItems.DataRows.AddNew
                .Tag = item
                .Cells("itmID").Value = item.ID
                If item.Locked Then .Cells("itmLock").Value = My.Resources.lock
                .Cells("itmSum").Value = item.Sum
                ' A destination other than Works or Materials leaves the cell empty.
                Select Case item.Destination
                    Case NaryadDiscountType.Destinations.Works
                        .Cells("itmDest").Value = "Работы"
                    Case NaryadDiscountType.Destinations.Materials
                        .Cells("itmDest").Value = "Материалы"
                End Select
                .Cells("itmType").Value = item.GetDefinition.Name
                .Cells("itmComment").Value = item.Description
                .Cells("itmCreated").Value = item.Created
                ' Author is used as the key into the managers lookup.
                .Cells("itmAuthor").Value = soldaro.pos.ManagersService.Managers(item.Author).Name
                .EndEdit()
            End With
        Next
        grdItems.EndInit()

    End Sub

    Private Sub itmRefresh_Click(sender As Object, e As EventArgs) Handles itmRefresh.Click
        ' FillDiscounts reports success, and the grid is rebuilt only when it succeeds.
        If c_narayd.FillDiscounts Then LoadItems() Else UI.Error("При загрузке скидок по наряду возникли ошибки", Nothing)
    End Sub

    Private Sub mnuAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mnuAdd.DropDownItemClicked
        Dim td As NaryadDiscountType = e.ClickedItem.Tag
        ' The grid is reloaded only when Create reports that a discount was made.
        If td.Create(c_narayd) Then
            c_narayd.FillDiscounts()
            LoadItems()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim ids = ""
        For Each cr In grdItems.SelectedRows
            ' Only data rows whose discount ID is positive count. For example, selected rows with
            ' IDs 5 and 12 give "5,12".
            If TypeOf cr Is Xceed.Grid.DataRow Then If cr.Tag.ID > 0 Then ids &= If(ids = "", "", ",") & cr.Tag.ID
        Next
        If ids <> "" Then
            'удалим выбранные
            If UI.Question("Вы действительно хотите удалить выбранные скидки?", Nothing) Then
                ' Success is judged afterwards only by LastException being Nothing.
                PublicData.Session.Execute($"delete from [dbo].[WorkNaryadDiscounts] where [wndID] in ({ids})", False, Nothing)
                If PublicData.Session.LastException Is Nothing Then
                    c_narayd.FillDiscounts()
                    LoadItems()
                Else
                    UI.Error(PublicData.Session.LastException, Nothing)
                End If
            End If
        Else
            UI.Error("Не выбраны скидки для удаления", Nothing)
        End If
    End Sub

    Private Sub EditIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        If c_narayd.Completed <> Nothing Then Exit Sub
        ' The parent row's Tag holds the discount object stored in LoadItems.
        Dim dis As WorkNaryadDiscounts = sender.ParentRow.Tag
        If dis.Locked Then
            UI.Error("Редактирование скидки не допустимо", Nothing)
            Exit Sub
        End If
        If soldaro.pos.Rights.GetRight($"nar_disc_{dis.Type}") = "True" Then
            If dis.Edit Then LoadItems()
        Else
            UI.Error("Нет доступа", Nothing)
        End If
    End Sub

End Class
