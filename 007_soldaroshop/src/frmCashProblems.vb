' Shows cash problem records in a grid and lets the user register, delete or close them. Four
' where-clause parts in c_filter drive every grid reload. SetFilter rebuilds three of them from
' the user's rights and the form controls, while a click in the warehouse/division tree sets the
' fourth. Closing a problem writes a cash income record and stamps the problem as applied, then
' reloads the grid.
Imports soldaro.services

Public Class frmCashProblems
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Slots are: 0 access scope, 1 open-only, 2 sign of the sum, 3 tree selection. SetFilter never
    ''' touches slot 3, so a tree choice survives later reloads.
    ''' </summary>
    Private c_filter() As String = New String() {"", "corApplyed is null", "", ""}
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadDevisions()
        Dim Filters() As String = {"", "otdSaleContract > 0"}
        ' Only divisions with otdSaleContract > 0 are listed, narrowed by the same cash_scope
        ' right that SetFilter applies to the grid.
        If pos.Rights.GetRight("cash_scope") = "self" Then
            Filters(0) = "otdID = " & DevisionServices.CurrentDevision.ID
        ElseIf pos.Rights.GetRight("cash_scope") = "shop" Then
            Filters(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        End If
        ' Sorting by warehouse name first keeps each warehouse's rows together, which
        ' ReadDevisions needs to group divisions under one node.
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on [otdWarehouse] = [whID] " & mdlSQL.GetFilter(Filters) & " order by [whName], [otdName]", AddressOf ReadDevisions, 60)
        treeDevisions.ExpandAll()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim fProblem As frmCashProblemRegister = New frmCashProblemRegister
        If fProblem.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            LoadItems()
        End If
    End Sub

    Private Sub SetFilter()
        ' Under the "self" or "shop" scope the warehouse and division columns are hidden, because
        ' the scope already fixes them.
        If pos.Rights.GetRight("cash_scope") = "self" Then
            itmDev.Visible = False
            itmWH.Visible = False
            c_filter(0) = "otdID = " & DevisionServices.CurrentDevision.ID
        ElseIf pos.Rights.GetRight("cash_scope") = "shop" Then
            itmWH.Visible = False
            c_filter(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
        Else
            c_filter(0) = ""
        End If

        If chkOnlyOpen.Checked Then
            c_filter(1) = "corApplyed is null"
        Else
            c_filter(1) = ""
        End If
        ' Index 1 keeps negative sums (shown as Out) and index 2 keeps positive ones (In). Index 0
        ' sets no condition.
        Select Case cmbIO.SelectedIndex
            Case 0
                c_filter(2) = ""
            Case 1
                c_filter(2) = "corSum < 0"
            Case 2
                c_filter(2) = "corSum > 0"
        End Select
    End Sub

    Private Sub LoadItems()
        SetFilter()
        Dim sqlRead As services.SessionReader = Program.Session.ExecuteReader("select * from cash_problems_list " & mdlSQL.GetFilter(c_filter) & " order by corID desc", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While sqlRead.Read
            Dim newRow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            ' The row Tag holds corID, which btnDelete and btnCloseProblem join into their "in
            ' (...)" lists.
            newRow.Tag = sqlRead("corID")
            newRow.Cells("itmID").Value = CInt(sqlRead("corID"))
            newRow.Cells("itmDate").Value = CDate(sqlRead("corCreateDate"))
            newRow.Cells("itmWH").Value = CStr(sqlRead("whName"))
            newRow.Cells("itmDev").Value = CStr(sqlRead("otdName"))
            ' The signed corSum is split into two positive columns. For example, -150 shows 150
            ' under Out and 200 shows 200 under In. A zero sum leaves both columns empty.
            If sqlRead("corSum") > 0 Then
                newRow.Cells("itmIn").Value = CDbl(sqlRead("corSum"))
            ElseIf sqlRead("corSum") < 0 Then
                newRow.Cells("itmOut").Value = CDbl(-sqlRead("corSum"))
            End If
            newRow.Cells("itmComment").Value = CStr(sqlRead("corComment"))
            newRow.Cells("itmAuthor").Value = CStr(sqlRead("mngName"))
            ' Closing date and closer are filled only for rows whose corApplyed is set.
            If Not IsDBNull(sqlRead("corApplyed")) Then
                newRow.Cells("itmClosed").Value = CDate(sqlRead("corApplyed"))
                newRow.Cells("itmCloser").Value = CStr(sqlRead("closer"))
            End If
            newRow.EndEdit()
        End While
        sqlRead.Close()
        grdItems.EndInit()
    End Sub

    Private Sub frmCashProblems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs while c_loading is still True, so cmbIO_SelectedIndexChanged does not trigger
        ' an early reload. The flag is cleared only after the first LoadItems.
        cmbIO.SelectedIndex = 0
        ' Adds a summary row for the In and Out columns of the grid.
        services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmIn,itmOut")
        LoadDevisions()
        LoadItems()
        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strIDs As String = ""
        Dim row As Xceed.Grid.DataRow
        For Each row In grdItems.SelectedRows
            ' Builds a list of IDs such as "5, 7, 9" from the selected rows' tags.
            strIDs &= If(strIDs = "", "", ", ") & row.Tag
        Next
        If strIDs <> "" Then
            If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите удалить выбранные записи проблем по кассе?", Nothing) Then Exit Sub
            ' Without the cash_problemsfulldelete right set to "True", only records created today
            ' are deleted. Other selected records stay in place without any message.
            Program.Session.Execute("delete from [dbo].[CashProblems] where corID in (" & strIDs & ") " & If(pos.Rights.GetRight("cash_problemsfulldelete") <> "True", "and cast([corCreateDate] as date) = cast(getdate() as date)", ""), False, Nothing)
            If Not Program.Session.LastException Is Nothing Then
                lordetra.ui.UI.Error("Ошибка при удалении: " & Program.Session.LastException.Message, Nothing)
                Exit Sub
            End If
            LoadItems()
        End If
    End Sub

    Private Sub btnCloseProblem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseProblem.Click
        Dim strIDs As String = ""
        Dim row As Xceed.Grid.DataRow
        For Each row In grdItems.SelectedRows
            strIDs &= If(strIDs = "", "", ", ") & row.Tag
        Next
        If strIDs <> "" Then
            If Not lordetra.ui.UI.QuestionImportant("Вы действительно хотите закрыть выбранные записи проблем по кассе?", Nothing) Then Exit Sub
            ' The query re-reads only the selected problems that are still open, so rows that were
            ' already closed get no second money record.
            Dim sqlRead As services.SessionReader = Program.Session.ExecuteReader(String.Format("select * from [dbo].[CashProblems] where corID in ({0}) and [corApplyed] is null", strIDs), False, Nothing)
            Dim sqlList As New Specialized.StringCollection
            While sqlRead.Read
                Dim problem As New CashProblems(sqlRead)
                ' Each problem becomes an executed cash income record for the same contract and
                ' sum, linked to the problem through its GUID and booked to the current division.
                With New MoneyIO(0, Nothing)
                    .Contract = problem.Contract
                    .Sum = problem.Sum
                    .Description = "Закрыта проблема по кассе №" & problem.ID & ": " & problem.Comment
                    .Devision = DevisionServices.CurrentDevision.ID
                    .Date = Now
                    .IsManual = False
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Link = problem.GUID
                    .PayDate = .Date
                    .Type = MoneyIO.Types.Cash
                    sqlList.Add(.SaveSQL())
                End With
                With New services.SQL.classSQLCollection
                    ' The applied date and applier come from the server's getdate() and
                    ' suser_sname(), not from client values.
                    .Add("[corApplyed]", "getdate()", True)
                    .Add("[corApplyer]", "suser_sname()", True)
                    sqlList.Add("update [dbo].[CashProblems] " & .UpdateData() & " where [corID] = " & problem.ID)
                End With
            End While
            ' The reader is closed before the collected statements run. The money records and the
            ' problem updates go to the server together in one ExecuteCollection call.
            sqlRead.Close()
            If Program.Session.ExecuteCollection(sqlList, False) Then
                LoadItems()
            Else
                lordetra.ui.UI.Error("Ошибка: " & Program.Session.LastException.Message, Nothing)
            End If
        End If
    End Sub

    Private Sub chkOnlyOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnlyOpen.CheckedChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub cmbIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIO.SelectedIndexChanged
        If c_loading Then Exit Sub
        LoadItems()
    End Sub

    Private Sub treeDevisions_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeDevisions.MouseUp
        Dim n As TreeNode = treeDevisions.GetNodeAt(e.X, e.Y)
        ' A click on empty space clears the tree filter. A node tagged with anything other than a
        ' Devision or Warehouse leaves the previous value in place.
        If n Is Nothing Then
            c_filter(3) = ""
        Else
            If TypeOf n.Tag Is Devision Then
                c_filter(3) = "otdID = " & n.Tag.ID
            ElseIf TypeOf n.Tag Is Warehouse Then
                c_filter(3) = "whID = " & n.Tag.ID
            End If
        End If

        LoadItems()
    End Sub

    Private Sub ReadDevisions(ByVal sqlRead As services.Session.ReaderArgs)
        Dim nodeWH As TreeNode = Nothing
        Dim whid As Integer
        While sqlRead.Read
            ' whid holds the previous row's warehouse ID. A new top-level node is added only when
            ' it changes, and each division is then attached under the current warehouse node.
            If whid <> sqlRead.Values("whID") Then
                Dim wh As Warehouse = New Warehouse(sqlRead)
                nodeWH = treeDevisions.Nodes.Add(wh.Name)
                nodeWH.Tag = wh
                whid = sqlRead.Values("whID")
            End If
            Dim dev As Devision = New Devision(sqlRead)
            With nodeWH.Nodes.Add(dev.Name)
                .Tag = dev
            End With
        End While
    End Sub
End Class
