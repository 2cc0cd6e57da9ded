' Resolves discrepancies for warehouse queue tasks that are passed in as a comma-separated list of
' ids. CheckTask cleans that list into c_tasks, which every query then splices into its IN
' clauses, and loads the goods still open on those tasks into the grid. If nothing is open, the
' tasks are closed at once. Otherwise the form is shown modally: the user marks rows through the
' two links, and the OK button turns those marks into one batch of SQL statements.
Imports soldaro.services
Imports lordetra.ui
Imports System.Collections.Specialized

Public Class frmQueueTaskDifferents

    ''' <summary>
    ''' Holds the cleaned task ids. CheckTask sets it, and it must be set before LoadItems or
    ''' btnOK_Click run.
    ''' </summary>
    Private c_tasks As String = ""

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

    End Sub

    Public Function CheckTask(ByVal tasks As String) As Boolean

        Dim ids As New List(Of String)
        ' Parts that are not numbers are dropped, and each number is rebuilt from its Integer
        ' value, so " 7, x,12" becomes "7,12" and only digits reach the SQL text.
        For Each part As String In If(tasks, "").Split(","c)
            Dim id As Integer
            If Integer.TryParse(part.Trim(), id) Then ids.Add(id.ToString())
        Next
        c_tasks = String.Join(",", ids)

        LoadItems()

        ' With no open quantities there is nothing to resolve, so the tasks and their status-1
        ' queue lines are closed without showing the form.
        If grdItems.DataRows.Count = 0 Then
            Dim SQL As New StringCollection

            SQL.Add("update [dbo].[WMSQueueTasks] set [qctCompleted] = getdate() where [qctID] in (" & c_tasks & ")")

            SQL.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname() where [queueTask]  in (" & c_tasks & ") and [queueStatus] = 1")

            If Not Program.Session.ExecuteCollection(SQL, False) Then
                UI.Error(Program.Session.LastException, Nothing)
                Return False
            End If

            Return True
        Else
            ' This returns True only when btnOK_Click ran its batch successfully and set
            ' DialogResult to OK.
            Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        End If

    End Function

    Private Sub LoadItems()

        ' Returns one row per goods code, with its open quantity summed across all the given
        ' tasks. The inner join leaves out codes that are missing from Goods.
        Dim Reader As SessionReader = Program.Session.ExecuteReader(
"select tvCode, tvName, queueCount, tvSalePrice from Goods
inner join (select [queueCode], sum([queueCount]) as [queueCount] from [dbo].[WMSQueueIO] where [queueStatus] = 1 and [queueDiscarded] is null and [queueCompleted] is null and [queueCode] > 0 and [queueTask] in (" & c_tasks & ") group by queueCode) counts on queueCode  = tvCode
order by tvName", False, Nothing)

        grdItems.BeginInit()

        grdItems.DataRows.Clear()

        While Reader.Read

            With grdItems.DataRows.AddNew
                .Cells("itmCode").Value = CType(Reader.Item("tvCode"), Integer)
                .Cells("itmName").Value = CType(Reader.Item("tvName"), String)
                ' Rounds away from zero to two places, so 0.125 becomes 0.13 rather than 0.12.
                .Cells("itmCount").Value = CType(Math.Round(Reader.Item("queueCount"), 2, MidpointRounding.AwayFromZero), Double)
                .Cells("itmPrice").Value = CType(Math.Round(Reader.Item("tvSalePrice"), 2, MidpointRounding.AwayFromZero), Double)
                ' Every row starts as not found, so any row the user leaves untouched is written
                ' off on OK.
                .Cells("itmStatus").Value = "Не найдено"
                .EndEdit()
            End With

        End While

        Reader.Close()

        grdItems.EndInit()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim SQL As New StringCollection

        Dim notFound As String = ""
        Dim taked As String = ""

        ' Rows still marked "Не найдено" go into taked and are written off. Rows with any other
        ' status, set by lnkReturn, go into notFound and are returned to the queue.
        For Each R As Xceed.Grid.DataRow In grdItems.DataRows
            If R.Cells("itmStatus").Value = "Не найдено" Then
                taked &= If(taked = "", "", ",") & R.Cells("itmCode").Value
            Else
                notFound &= If(notFound = "", "", ",") & R.Cells("itmCode").Value
            End If
        Next

        If notFound <> "" Then
            ' The returned lines are detached first, so the later inserts, which filter only by
            ' task, no longer pick them up.
            SQL.Add("update [dbo].[WMSQueueIO] set [queueTask] = null where [queueTask] in (" & c_tasks & ") and [queueCode] in (" & notFound & ")")
        End If

        If taked <> "" Then
            ' Write-off rows already linked to these tasks are deleted before inserting, so
            ' confirming again does not double them.
            SQL.Add("delete from [dbo].[WareIO] where [wioLink] is not null and [wioLink] in (select [qctGUID] from [dbo].[WMSQueueTasks] where [qctID] in (" & c_tasks & "))")

            ' Inserts a negative stock movement for each open line, linked to both the task GUID
            ' and the queue line GUID.
            SQL.Add("insert into [dbo].[WareIO] ([wioLink], [wioDirectLink], [wioDate], [wioGood], [wioCount], [wioPrice], [wioDevision], [wioActive], [wioLock], [wioComment])" & vbNewLine &
"select [qctGUID], [queueGUID], getdate(),  tvCode, -[queueCount], tvSalePrice, [queueSourceDevision], 1, 0, 'Списание не найденного товара по задаче №' + cast(qctID as varchar(10)) from [dbo].[WMSQueueIO]" & vbNewLine &
"inner join [dbo].[WMSQueueTasks] on [qctID] = queueTask" & vbNewLine &
"inner join Goods on tvCode = queueCode" & vbNewLine &
"where [queueTask] in (" & c_tasks & ") and [queueStatus] = 1 and [queueCompleted] is null")

            SQL.Add("delete from [dbo].[MoneyIO] where [pioLink] is not null and [pioLink] in (select [qctGUID] from [dbo].[WMSQueueTasks] where [qctID] in (" & c_tasks & "))")

            ' The matching money entry is minus count times sale price, so 3 units at 10.50 give
            ' -31.5.
            SQL.Add("insert into [dbo].[MoneyIO] ([pioDate], [pioPayDate], [pioLink], [pioContract], [pioSum], [pioDevision], [pioType], [pioDescription], [pioIsInput], [pioState], [pioManual], [pioLock])" & vbNewLine & vbNewLine &
"select getdate(), getdate(), [qctGUID], 0, -[queueCount] * tvSalePrice, [queueSourceDevision], 1, 'Списание не найденного товара по задаче №' + cast(qctID as varchar(10)), 0, 1, 0, 0 from [dbo].[WMSQueueIO]" & vbNewLine &
"inner join [dbo].[WMSQueueTasks] on [qctID] = queueTask" & vbNewLine &
"inner join Goods on tvCode = queueCode" & vbNewLine &
"where [queueTask] in (" & c_tasks & ") and [queueStatus] = 1 and [queueCompleted] is null")

            ' This runs after the inserts because it sets queueCompleted, which their filters
            ' exclude.
            SQL.Add("update [dbo].[WMSQueueIO] " &
                    vbNewLine & "set [queueDiscarded] = getdate(), [queueDiscarder] = suser_sname(), [queueDiscardReason] = 'Не найден', [queueCompleted] = getdate() " &
                    vbNewLine & "where [queueTask] in (" & c_tasks & ") and [queueCode] in (" & taked & ") and [queueStatus] = 1 and [queueCompleted] is null")
        End If

        SQL.Add("update [dbo].[WMSQueueTasks] set [qctCompleted] = getdate() where [qctID] in (" & c_tasks & ")")
        ' An empty list becomes -1 so the NOT IN clause is never empty. Status-1 lines that are in
        ' neither list move to status 2.
        SQL.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 2, [queueStatusDate] = getdate(), [queueStatusAuthor] = suser_sname()" &
                vbNewLine & "where [queueTask]  in (" & c_tasks & ") and [queueStatus] = 1 and queueCode not in (" & If(taked = "", "-1", taked) & ") and queueCode not in (" & If(notFound = "", "-1", notFound) & ")")

        If Program.Session.ExecuteCollection(SQL, False) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            ' On failure the form stays open, so the user can correct the marks and press OK
            ' again.
            UI.Error(Program.Session.LastException, Nothing)
        End If

    End Sub

    Private Sub lnkReturn_Click(sender As Object, e As EventArgs) Handles lnkReturn.Click

        For Each R As Xceed.Grid.DataRow In grdItems.SelectedRows
            ' The exact text matters, because btnOK_Click compares against "Не найдено" and treats
            ' any other value as a return.
            R.Cells("itmStatus").Value = "Вернуть в очередь"
        Next

    End Sub

    Private Sub lnkDropIt_Click(sender As Object, e As EventArgs) Handles lnkDropIt.Click

        For Each R As Xceed.Grid.DataRow In grdItems.SelectedRows
            R.Cells("itmStatus").Value = "Не найдено"
        Next

    End Sub

End Class
