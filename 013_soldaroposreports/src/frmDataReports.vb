' Lists data-report definitions in a grid and lets the user search, run, create, edit and delete
' them. Every reload goes through LoadItems, which rebuilds the rights condition and queries the
' datareports_List view with both conditions held in c_filter. Double-clicking a cell runs that
' row's report. Right-clicking a cell opens ctxRep and stores the cell in its Tag, and editing
' reads the report id from there. The create, edit and delete controls appear only for users with
' the rep_manage right.
Imports soldaro.services
Imports taa.ui
Imports soldaro.pos

Public Class frmDataReports
    
    ''' <summary>
    ''' Condition slots passed together to mdlSQL.GetFilter: index 0 holds the search condition and
    ''' index 1 the access-rights condition.
    ''' </summary>
    Dim c_filter As String() = {"", ""}

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click

        Me.Close()
    End Sub

    Private Sub SetFilter()

        'Отбор по правам доступа, если не является экспортом Бухгалтерии
        If Rights.GetRight("rep_export_acc") <> "True" Then
            ' Users without rep_export_acc see only reports granted directly to their login
            ' (drrType 0, via Managers) or through a division role (drrType 1) whose assignment
            ' period covers the current date.
            c_filter(1) = "([drepID] in (select [drrReport] from [dbo].[DataReportsRights]
inner join Managers on mngID = [drrObject] and [drrType] = 0
where mngUID = suser_sname()) or [drepID] in (select [drrReport] from [dbo].[DataReportsRights]
inner join [dbo].[DevisionManagers] on [devmRole] = [drrObject] and [drrType] = 1
where [devmManager] = suser_sname() and getdate() between [devmBegins] and [devmEnds]))"
        Else
            c_filter(1) = ""
        End If
    End Sub

    Private Sub LoadItems()

        Dim reader As SessionReader
        
        'Подготавливаем фильтр
        SetFilter()

        ' The view gives the author name (mngName) and mode alongside each report. Results are
        ' ordered by title.
        reader = Program.Session.ExecuteReader("select * from datareports_List " & mdlSQL.GetFilter(c_filter) & "order by [drepTitle]", False, Nothing)

        '------------------------------------------------------------------------------
        '   Создание элементов и построение списка
        '------------------------------------------------------------------------------
        grdItems.BeginInit()
        ' Clearing first makes a refresh replace the rows instead of adding to them.
        grdItems.DataRows.Clear()

        While reader.Read()

            Dim row As Xceed.Grid.DataRow

            'Создание строки и задание свойств "по-умолчанию"
            row = grdItems.DataRows.AddNew()
            'Вставка специфических свойств строки
            row.Tag = reader.Item("drepID")
            row.Cells("itmID").Value = CInt(reader.Item("drepID"))
            row.Cells("itmTitle").Value = CStr(reader.Item("drepTitle"))
            row.Cells("itmAuthor").Value = CStr(reader.Item("mngName"))
            ' Mode 0 is shown as a table and 1 as a template. Any other value leaves the mode cell
            ' empty.
            Select Case reader.Item("drepMode")
                Case 0
                    row.Cells("itmMode").Value = "Таблица"
                Case 1
                    row.Cells("itmMode").Value = "Шаблон"
            End Select

            row.EndEdit()
        End While

        reader.Close()
        grdItems.EndInit()

    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click

        ' The search text is matched against both id and title. It stays in slot 0, so later
        ' refreshes keep applying it.
        c_filter(0) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "[drepID],[drepTitle]")
        LoadItems()

    End Sub

    Private Sub frmDataReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnCreate.Visible = Rights.GetRight("rep_manage") = "True"
        btnEdit.Visible = btnCreate.Visible
        btnDelete.Visible = btnCreate.Visible
        sepDev.Visible = btnCreate.Visible
        LoadItems()

    End Sub

    Private Sub RunIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        
        ' The sender is the clicked cell, so its parent row's Tag identifies the report.
        ' Parameters are filled before the run form opens.
        Dim report As New DataReports(CInt(sender.ParentRow.Tag), Nothing)
        
        report.FillParams()
        Dim frm As New frmDataReportRun()
        frm.Run(report)

    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs)
       
    End Sub

    Private Sub ShowContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate1Column11.MouseUp, celldataRowTemplate1Column12.MouseUp, celldataRowTemplate1Column1.MouseUp

        Dim pos As Point
        
        If e.Button = Windows.Forms.MouseButtons.Right Then
            
            pos = Windows.Forms.Cursor.Position
            ' These steps move the point to the cell's left edge and one row height below its top.
            ' For example, a cursor at (500,300), a click at (20,8) and a row height of 18 give
            ' (480,310).
            pos.X -= e.X
            pos.Y -= e.Y - sender.ParentRow.Height
            
            With ctxRep

                ' Keeping the clicked cell here is what lets btnEdit_Click_1 find the row
                ' afterwards.
                .Tag = sender
                .Show(pos)
            End With
            
        End If

    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        
        LoadItems()
        
    End Sub

    Private Sub btnEdit_Click_1(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click

        ' This relies on ShowContext having stored a cell in ctxRep.Tag. The edit then targets the
        ' last right-clicked row.
        Dim report As New DataReports(CInt(ctxRep.Tag.ParentRow.Tag), Nothing)

        If report.Edit() Then LoadItems()
     
    End Sub

    Private Sub btnCreate_Click(sender As System.Object, e As System.EventArgs) Handles btnCreate.Click
        
        Dim report As New DataReports(0, Nothing)

        report.Title = "Новая выгрузка данных"

        ' A new record with id 0 and a default title is saved before it is opened for editing. The
        ' list is reloaded whatever Edit returns.
        If report.Save(Nothing) Then

            report.Edit()
            LoadItems()

        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If

    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        
        Dim ids As String = ""

        For Each row As Object In grdItems.SelectedRows
            
            If TypeOf (row) Is Xceed.Grid.DataRow Then
                ' This builds a comma-separated id list from the selected data rows only. For
                ' example, ids 3 and 7 give "3,7", so the query deletes where the id is in (3,7).
                ids &= If(ids = "", "", ",") & row.Tag
            End If

        Next

        If ids <> "" Then

            If taa.ui.UI.Question("Вы действительно хотите удалить выбранные выгрузки? Они будут безвозвратно потеряны", Nothing) Then
                
                Program.Session.Execute(String.Format("delete from [dbo].[DataReports] where [drepID] in ({0})", ids), False, Nothing)

                ' Success is judged by the session's LastException rather than by a return value.
                If Program.Session.LastException Is Nothing Then
                    LoadItems()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If

            End If

        Else
            
            UI.Warning("Не выбраны выгрузки для удаления", Nothing)

        End If

    End Sub
End Class
