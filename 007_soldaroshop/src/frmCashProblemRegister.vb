''' <summary>
''' Registers a cash problem for a department through a wizard. The department tree is filled from a
''' warehouse and department query, filtered by the user's "cash_scope" right. Page validation
''' stores the chosen department and its sale contract in the two fields. The finish handler reads
''' those fields to build a CashProblems record and a linked MoneyIO movement, so it depends on the
''' contract page having passed validation. Both SQL statements are sent together in one collection,
''' and the wizard closes only if that call succeeds.
''' </summary>
Public Class frmCashProblemRegister
    Private c_devision As Devision

    Private c_selectedcontract As Integer = 0

    Private Sub LoadDevisions()
        ' The second slot always limits the list to departments that have a sale contract; the
        ' first slot is replaced according to the scope.
        Dim arrFilters() As String = {"", "otdSaleContract > 0"}
        Select Case soldaro.pos.Rights.GetRight("cash_scope")
            Case "self"
                arrFilters(0) = "otdID = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                arrFilters(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                arrFilters(0) = ""
            Case Else
                ' For an unknown scope "1=2" can never be true, so the tree stays empty.
                arrFilters(0) = "1=2"
        End Select
        ' Sorting by warehouse name keeps each warehouse's departments on adjacent rows.
        ' AddDevisionNodes relies on this, because it starts a new parent node only when whID
        ' changes.
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on [otdWarehouse] = [whID] " & soldaro.services.mdlSQL.GetFilter(arrFilters) & " order by [whName], [otdName]", AddressOf AddDevisionNodes, 60)
        treeDevisions.ExpandAll()
    End Sub

    Private Sub frmCashProblemRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDevisions()

    End Sub

    Private Sub AddDevisionNodes(ByVal sqlRead As soldaro.services.Session.ReaderArgs)
        Dim objCurrentNode As TreeNode = Nothing
        ' Starts at 0, so the first row with a nonzero whID opens a warehouse node before any
        ' department is added under it.
        Dim objLastWH As Integer
        Do While sqlRead.Read
            If objLastWH <> sqlRead.Values("whID") Then
                Dim objCurrentWarehouse As New Warehouse(sqlRead)
                objCurrentNode = treeDevisions.Nodes.Add(objCurrentWarehouse.Name)
                objCurrentNode.Tag = objCurrentWarehouse
                objLastWH = sqlRead.Values("whID")
            End If
            Dim objLastDev As New Devision(sqlRead)
            Dim objNode As TreeNode = objCurrentNode.Nodes.Add(objLastDev.Name)
            objNode.Tag = objLastDev
        Loop

    End Sub

    Private Sub wipContract_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContract.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            ' Only department nodes are accepted, so selecting a warehouse node fails validation.
            ' Moving backward is never checked.
            If IsNothing(treeDevisions.SelectedNode) OrElse Not TypeOf (treeDevisions.SelectedNode.Tag) Is Devision Then
                e.ErrorText = "Укажите отдел по которому необходимо зарегистрировать проблему"
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.Valid = False
            Else
                c_devision = treeDevisions.SelectedNode.Tag
                ' The filter on otdSaleContract > 0 means a listed department brings a positive
                ' contract here.
                c_selectedcontract = c_devision.SaleContract

            End If
        End If
    End Sub

    Private Sub WizardControl1_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
        If cmbMode.SelectedIndex = -1 Then
            lordetra.ui.UI.Warning("Не указан вид проблемы", Nothing)
            e.Cancel = True
            Exit Sub
        End If
        If numSumm.Value = 0 Then
            lordetra.ui.UI.Warning("Не указана сумма", Nothing)
            numSumm.Focus()
            e.Cancel = True
            Exit Sub
        End If
        If txtComment.TextLength < 5 Then
            lordetra.ui.UI.Warning("Необходим комментарий", Nothing)
            txtComment.Focus()
            e.Cancel = True
            Exit Sub
        End If
        Dim arrRequests As New System.Collections.Specialized.StringCollection
        Dim objProblem As CashProblems = New CashProblems(0, Nothing) With {
                            .Contract = c_selectedcontract,
                            .Sum = If(cmbMode.SelectedIndex = 0, -1, 1) * numSumm.Value,
                            .Comment = txtComment.Text
                        }
        arrRequests.Add(objProblem.SaveSQL())
        Dim objMM As MoneyIO = New MoneyIO(0, Nothing)
        With objMM
            .Contract = c_selectedcontract
            ' The movement carries the opposite sign, so a -500 problem produces a +500 cash
            ' input. It is linked to the problem through its GUID.
            .Sum = -objProblem.Sum
            .Description = "Проблема по кассе: " & objProblem.Comment
            .Devision = c_devision.ID
            .Date = Now
            .IsManual = False
            .IsInput = True
            .State = MoneyIO.States.Executed
            .Link = objProblem.GUID
            .PayDate = .Date
            .Type = MoneyIO.Types.Cash
        End With
        arrRequests.Add(objMM.SaveSQL)
        ' If execution fails, Cancel keeps the wizard open and the session's last exception is
        ' shown.
        If Program.Session.ExecuteCollection(arrRequests, False) Then
            DialogResult = DialogResult.OK
            Me.Close()
        Else
            lordetra.ui.UI.Error("Ошибка: " & Program.Session.LastException.Message, Nothing)
            e.Cancel = True
        End If


    End Sub
End Class
