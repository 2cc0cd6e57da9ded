' Edits one data export report and its access list. Edit stores the report in c_rep and refreshes
' its parameters. It then fills the form and shows it modally, so every handler depends on Edit
' having run first. Parameter and access changes are written to the database as soon as they are
' made, and each is followed by a reload of the affected grid. Title, SQL and mode are written
' only when OK saves the report. The SQL tab offers the current parameters as placeholders to
' insert into the query text.
Imports soldaro.pos
Imports taa.ui

Public Class frmDataReport

    ''' <summary>
    ''' The report being edited; it is assigned only in Edit and read by every handler, including
    ''' the database queries that filter on its ID.
    ''' </summary>
    Private c_rep As DataReports

    ''' <summary>
    ''' Отображение диалога редактирования
    ''' </summary>
    Public Function Edit(r As DataReports) As Boolean

        c_rep = r
        ' Re-reads the parameters before anything is displayed, so the grid and the SQL tab menu
        ' show the stored list rather than whatever the object held.
        c_rep.FillParams()
        LoadInfo()

        ' Returns True only when btnOK_Click saved successfully and set DialogResult to OK;
        ' closing the form any other way returns False.
        Return (ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)

    End Function
    ''' <summary>
    ''' Заполнение полей формы информацией
    ''' </summary>
    Private Sub LoadInfo()

        With c_rep

            txtTitle.Text = .Title
            txtSQL.Text = .SQL
            ' The mode value is used directly as the combo index, so the item order in cmbMode
            ' must match the mode numbers; btnOK_Click writes the index back the same way.
            cmbMode.SelectedIndex = .Mode

        End With

        LoadParams()
        LoadParamsTypes()
        LoadAccess()

    End Sub
    ''' <summary>
    ''' Загрузка типов параметров выгрузки
    ''' </summary>
    Private Sub LoadParamsTypes()

        For Each t As DataReportParamType In DataReportParamType.Types
            ' Each menu item keeps its parameter type in Tag, which
            ' mnuAddParam_DropDownItemClicked reads back to set the new parameter's type.
            mnuAddParam.DropDownItems.Add(t.Name).Tag = t
        Next

    End Sub
    ''' <summary>
    ''' Загрузка параметров выгрузки
    ''' </summary>
    Private Sub LoadParams()

        ' The grid is cleared and rebuilt inside BeginInit/EndInit, so repeated reloads after
        ' edits or deletions do not duplicate rows.
        grdParams.BeginInit()
        grdParams.DataRows.Clear()

        For Each p As DataReportsParams In c_rep.Params

            With grdParams.DataRows.AddNew

                ' The row keeps the parameter object itself, and EditParam and btnDelete_Click
                ' read it back from Tag.
                .Tag = p

                .Cells("parTitle").Value = p.Title
                .Cells("parCode").Value = p.Name
                .Cells("parType").Value = p.GetDefinition.Name
                .Cells("parPos").Value = p.Position

                .EndEdit()

            End With

        Next

        grdParams.EndInit()

    End Sub
    ''' <summary>
    ''' Сохранение изменений
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        With c_rep

            'сохраняем наименование
            .Title = txtTitle.Text.Trim
            ' The title is trimmed but the SQL text is stored exactly as typed.
            .SQL = txtSQL.Text
            .Mode = cmbMode.SelectedIndex

            'если не удалось сохранить -сообщаем
            If Not .Save Then

                ' On a failed save the form stays open with the user's input intact, so it can be
                ' corrected and saved again.
                UI.Error(Program.Session.LastException)

                Return

            End If
            'закрываем форму с результатом ОК
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()

        End With

    End Sub
    ''' <summary>
    ''' Редактирование параметра
    ''' </summary>
    Private Sub EditParam(sender As System.Object, e As System.EventArgs) Handles _
        celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick

        ' The sender is the double-clicked cell, and its parent row's Tag is the parameter object
        ' placed there by LoadParams.
        Dim p As DataReportsParams = sender.ParentRow.Tag

        'вызываем редактирование
        If p.Edit Then

            ' Only the grid is rebuilt, because the edited object is the same instance held in
            ' c_rep.Params.
            LoadParams()

        End If

    End Sub
    ''' <summary>
    ''' Добавление нового параметра
    ''' </summary>
    Private Sub mnuAddParam_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuAddParam.DropDownItemClicked

        Dim t As DataReportParamType = e.ClickedItem.Tag

        ' ID 0 marks a new parameter; its type and owning report are set before the dialog so that
        ' the saved record is linked to this report.
        Dim p As New DataReportsParams(0)

        'задаем ИД типа
        With p
            .Type = t.ID
            .Report = c_rep.ID

            'вызов диалога редактирования
            If .Edit Then
                'если изменения внесены, перечитываем параметры выгрузки
                c_rep.FillParams()
                'перезагружаем информацию о параметрах
                LoadParams()
            End If

        End With

    End Sub
    ''' <summary>
    ''' Удаление параметров
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click

        Dim l As String = ""
        For Each r In grdParams.SelectedRows

            ' Collects the IDs of selected data rows into a comma list for the IN clause, skipping
            ' rows of other kinds; for example, rows with IDs 5 and 9 give "5,9".
            If TypeOf r Is Xceed.Grid.DataRow Then l &= If(l = "", "", ",") & r.Tag.ID

        Next

        ' An empty list means no data row was selected, so an error is shown and no query runs.
        If l <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные параметры выгрузки? Это может привести к ошибкам при выгрузке данных.") Then

                'запускаем их удаление из БД
                Program.Session.Execute($"delete from [dbo].[DataReportsParams] where [drpmID] in ({l})")

                'проверяем на ошибки
                If Program.Session.LastException Is Nothing Then

                    'перечитываем параметры и обновляем список
                    c_rep.FillParams()
                    ' Both the report's list and the grid are refreshed; placeholders for deleted
                    ' parameters stay in the SQL text, which is what the confirmation message
                    ' warns about.
                    LoadParams()

                Else

                    UI.Error(Program.Session.LastException)

                End If

            End If
        Else

            UI.Error("Не выбраны параметры для удаления")

        End If

    End Sub
    ''' <summary>
    ''' Добавление/удаление параметров из кнопок формирования SQL-запроса
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged

        ' The menu is rebuilt each time the SQL tab opens, so it reflects parameters added or
        ' removed on the other tab; the toolbar is hidden when the report has no parameters.
        If tabPrimary.SelectedTabPage Is tapSQL Then

            'очищаем список
            mnuParams.DropDownItems.Clear()
            toolSQL.Visible = c_rep.Params.Count > 0
            For Each p As DataReportsParams In c_rep.Params
                ' Clicking an item inserts the parameter's Name wrapped in percent signs at the
                ' cursor, replacing any selection; a parameter named Store becomes %Store%.
                mnuParams.DropDownItems.Add(p.Title).Tag = p
            Next

        End If

    End Sub
    ''' <summary>
    ''' Добавления параметра в редактируемый запрос
    ''' </summary>
    Private Sub mnuParams_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuParams.DropDownItemClicked

        'записываем в место курсора название переменной
        txtSQL.SelectedText = "%" & e.ClickedItem.Tag.Name & "%"

    End Sub
    ''' <summary>
    ''' Загрузка пользователей и ролей, которым доступна выгрузка
    ''' </summary>
    Private Sub LoadAccess()

        grdAccess.BeginInit()
        grdAccess.DataRows.Clear()

        ' Each row is either a user or a role grant, sorted by user name and then by role title.
        Dim dr = Program.Session.ExecuteReader("select * from dbo.dataexport_access where [drrReport] = " & c_rep.ID & " order by mngName, dmrTitle")

        While dr.Read

            With grdAccess.DataRows.AddNew

                ' Tag holds the rights record ID itself, not an object, which is why
                ' BtnDeleteAcc_Click appends r.Tag directly.
                .Tag = dr("drrID")

                ' The user name takes precedence over the role title; if both are null the cell
                ' stays empty.
                If Not IsDBNull(dr("mngName")) Then
                    .Cells("itmName").Value = CStr(dr("mngName"))
                ElseIf Not IsDBNull(dr("dmrTitle")) Then
                    .Cells("itmName").Value = CStr(dr("dmrTitle"))
                End If

                .EndEdit()

            End With

        End While

        dr.Close()

        grdAccess.EndInit()

    End Sub
    ''' <summary>
    ''' Удаление сотрудников из списка тех, кому доступна выгрузка
    ''' </summary>
    Private Sub BtnDeleteAcc_Click(sender As Object, e As EventArgs) Handles btnDeleteAcc.Click

        Dim l As String = ""
        For Each r In grdAccess.SelectedRows

            ' Same comma-list building as for parameters, but unlike btnDelete_Click, an empty
            ' selection simply does nothing.
            If TypeOf r Is Xceed.Grid.DataRow Then l &= If(l = "", "", ",") & r.Tag

        Next

        If l <> "" Then
            If UI.Question("Вы действительно хотите прекратить доступ выбранных пользователей к данной выгрузке?") Then

                'запускаем их удаление из БД
                Program.Session.Execute("delete from [dbo].[DataReportsRights] where [drrID] in (" & l & ")")

                'проверяем на ошибки
                If Program.Session.LastException Is Nothing Then

                    'обновляем список доступа
                    LoadAccess()

                Else

                    UI.Error(Program.Session.LastException)

                End If

            End If
        End If

    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

    End Sub
    ''' <summary>
    ''' Добавление сотрудника в доступ по выгрузке
    ''' </summary>
    Private Sub BtnAddUser_Click(sender As Object, e As EventArgs) Handles btnAddUser.Click

        'вызываем выбор сотрудника
        Dim m As Manager = (New soldaro.pos.frmManagerSelect).SelectManager

        ' Nothing means the selection dialog was cancelled.
        If m IsNot Nothing Then

            'проверяем, чтобы сотрудник еще не был в списке
            Dim i As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[DataReportsRights] where [drrType] = 0 and [drrObject] = " & m.ID & " and [drrReport] = " & c_rep.ID)
            If i > 0 Then
                UI.Error("Выбранный пользователь уже имеет доступ к выгрузке")
            Else
                ' ID 0 creates a new rights record; drrType 0 marks a user grant, matching the
                ' duplicate check above, so a second attempt for the same user is refused.
                Dim rt As New DataReportsRights(0)
                With rt
                    .Report = c_rep.ID
                    .Type = 0
                    .[Object] = m.ID
                    If rt.Save Then
                        LoadAccess()
                    Else
                        UI.Error(Program.Session.LastException)
                    End If
                End With
            End If

        End If

    End Sub
    ''' <summary>
    ''' Добавление роли в доступ по выгрузке
    ''' </summary>
    Private Sub BtnAddRole_Click(sender As Object, e As EventArgs) Handles btnAddRole.Click

        'вызываем выбор роли
        Dim r As soldaro.pos.DevisionManagersRoles = (New soldaro.shop.frmDevisionRolesSelect).SelectRole

        If r IsNot Nothing Then

            'проверяем, чтобы роль еще не была в списке
            Dim i As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[DataReportsRights] where [drrType] = 1 and [drrObject] = " & r.ID & " and [drrReport] = " & c_rep.ID)
            If i > 0 Then
                UI.Error("Выбранная роль уже имеет доступ к выгрузке")
            Else
                ' drrType 1 marks a role grant, and this pairing with the role check above
                ' prevents the same role from being granted twice for this report.
                Dim rt As New DataReportsRights(0)
                With rt
                    .Report = c_rep.ID
                    .Type = 1
                    .[Object] = r.ID
                    If rt.Save Then
                        LoadAccess()
                    Else
                        UI.Error(Program.Session.LastException)
                    End If
                End With
            End If

        End If

    End Sub

End Class
