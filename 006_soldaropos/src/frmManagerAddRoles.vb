' A two-page wizard dialog that gives a manager one or more roles over chosen divisions for a date
' range. AddRoles stores the manager and starts reader calls whose callbacks fill the role grid
' and a warehouse-to-division tree, then shows the dialog modally. Each page's forward validation
' saves a comma-separated ID list into c_roles or c_devs and blocks the move when it is empty. The
' finish handler combines both lists with the calendar dates into one insert and closes with OK
' only if that batch succeeds.
Imports soldaro.services
Imports taa.ui

Public Class frmManagerAddRoles
    Private c_manager As String = ""
    ''' <summary>
    ''' Set while CheckSub cascades check states, so AfterCheck events raised by those assignments
    ''' are ignored.
    ''' </summary>
    Private c_checking As Boolean = False
    Private c_roles As String = ""
    Private c_devs As String = ""

    ''' <summary>
    ''' Returns True only when the dialog closed with OK, which the finish handler sets after a
    ''' successful insert.
    ''' </summary>
    Public Function AddRoles(ByVal man As String) As Boolean
        c_manager = man
        LoadInfo()
        Return (ShowDialog(Program.PrimaryWindow) = DialogResult.OK)
    End Function

    Private Sub BuildTree()
        ' Rows are ordered by warehouse name and then ID, so each warehouse's divisions arrive
        ' together; the callback starts a new parent node only when whID changes. The join keeps
        ' only active warehouses that have active divisions.
        Program.Session.ExecuteReader("select * from Warehouse" & vbCrLf & _
                                "inner join Devision on otdWarehouse = whID" & vbCrLf & _
                                "where whActive = 1 and otdActive = 1" & vbCrLf & _
                                "order by whName, whID, otdName", AddressOf BuildTree, 60)
    End Sub

    Private Sub LoadInfo()
        Program.Session.ExecuteReader("select * from [dbo].[DevisionManagersRoles] order by [dmrTitle]", AddressOf LoadRoles, 60)
        BuildTree()
    End Sub

    Private Sub SwitchRole(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.Click
        ' sender is late-bound here, and the clicked cell's value is flipped.
        sender.Value = Not sender.Value
    End Sub

    Private Sub CheckSub(ByVal n As TreeNode)
        For Each no As TreeNode In n.Nodes
            no.Checked = n.Checked
            CheckSub(no)
        Next
    End Sub

    Private Sub treeObjects_AfterCheck(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeObjects.AfterCheck
        ' Without this guard, each child's Checked assignment would re-enter the handler and walk
        ' its subtree again.
        If (c_checking) Then Return
        c_checking = True
        CheckSub(e.Node)
        c_checking = False
    End Sub

    Private Function GetSelectedRoles() As String
        GetSelectedRoles = ""
        For Each itm As Xceed.Grid.DataRow In grdItems.DataRows
            ' Tag holds dmrID, so two checked rows give a list such as "3,7".
            If itm.Cells("itmCheck").Value = True Then GetSelectedRoles &= If(GetSelectedRoles = "", "", ",") & itm.Tag
        Next
    End Function

    Private Sub wizPrimary_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
        Dim scQuery As New System.Collections.Specialized.StringCollection
        ' The cross join yields one row for each role and division pair, so 2 roles and 3
        ' divisions insert 6 rows. The end date gets 23:59:59 so the last day is included, and
        ' quotes in the manager name are doubled.
        scQuery.Add(String.Format("insert into [dbo].[DevisionManagers] ([devmDeivision], [devmManager], [devmRole], [devmBegins], [devmEnds]) " & vbCrLf & _
                        "select otdID, '{4}', dmrID, '{2}', '{3} 23:59:59'  from [dbo].[DevisionManagersRoles]" & vbCrLf & _
                        "cross join [dbo].[Devision]" & vbCrLf & _
                        "where otdID in ({1}) and [dmrID] in ({0})", _
                        c_roles, c_devs, calBegin.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), calEnd.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), Replace(c_manager, "'", "''")))
        ' On failure the dialog stays open and shows the session's last exception.
        If (Program.Session.ExecuteCollection(scQuery, False)) Then
            DialogResult = DialogResult.OK
            Close()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub wipRoles_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipRoles.PageValidating
        ' Only forward moves are checked, so going back with nothing selected is allowed.
        If (e.Direction = DevExpress.XtraWizard.Direction.Forward) Then
            c_roles = GetSelectedRoles()
            If (c_roles = "") Then
                e.Valid = False
                e.ErrorIconType = System.Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не выбрано ни одной роли для добавления"
            End If
        End If
    End Sub

    Private Function GetSelectedDevs() As String
        GetSelectedDevs = ""
        For Each nw As TreeNode In treeObjects.Nodes
            For Each nd As TreeNode In nw.Nodes
                ' Only second-level division nodes are read; checking a warehouse counts because
                ' CheckSub cascades the check to its divisions.
                If (nd.Checked) Then GetSelectedDevs &= If(GetSelectedDevs = "", "", ",") & nd.Tag.ID
            Next
        Next
    End Function

    Private Sub wipDevisions_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipDevisions.PageValidating
        If (e.Direction = DevExpress.XtraWizard.Direction.Forward) Then
            c_devs = GetSelectedDevs()
            If (c_devs = "") Then
                e.Valid = False
                e.ErrorIconType = System.Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не выбрано ни одного отдела для добавления выбранной роли"
            End If
        End If
    End Sub

    Private Sub BuildTree(ByVal sqlRead As Session.ReaderArgs)
        ' i holds the last whID seen, and np is the current warehouse node that each division row
        ' is added to.
        Dim i As Integer = -1
        Dim np As TreeNode = Nothing
        treeObjects.BeginUpdate()
        Do While (sqlRead.Read)
            If sqlRead.Values("whID") <> i Then
                i = sqlRead.Values("whID")
                np = New TreeNode(sqlRead.Values("whName"))
                np.Tag = New Warehouse(sqlRead)
                treeObjects.Nodes.Add(np)
            End If
            Dim nd As New TreeNode(sqlRead.Values("otdName"))
            nd.Tag = New Devision(sqlRead)
            np.Nodes.Add(nd)
        Loop
        treeObjects.EndUpdate()
    End Sub

    Private Sub LoadRoles(ByVal sqlRead As Session.ReaderArgs)
        grdItems.BeginInit()
        ' Existing rows are cleared so a reload does not duplicate roles; every new row starts
        ' unchecked.
        grdItems.DataRows.Clear()
        Do While (sqlRead.Read)
            Dim itm As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            itm.Tag = sqlRead.Values("dmrID")
            itm.Cells("itmRole").Value = CStr(sqlRead.Values("dmrTitle"))
            itm.Cells("itmCheck").Value = False
            itm.EndEdit()
        Loop
        grdItems.EndInit()
    End Sub

End Class
