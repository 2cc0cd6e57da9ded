''' <summary>
''' Shows managers in a grid that can be narrowed by a town, warehouse and division tree, an
''' active-only checkbox, a text search and a condition supplied from outside. ShowManagers builds
''' the tree and fills the grid before showing the form as an MDI child. All filters live in the
''' four slots of c_filter, which GetFilter turns into the query's condition, and every filter
''' change calls LoadManagers to refill the grid. Clicking a grid cell flips a flag on the Manager
''' stored in that row's Tag and saves it at once. Double-clicking a row either returns that manager
''' and closes the form, or opens the editor and reloads the grid after a successful edit.
''' </summary>
Public Class frmManagers

    Public Event ActivateWorker(w As Int32)

    ''' <summary>
    ''' Holds the manager picked by a double-click when c_selection is True.
    ''' </summary>
    Dim c_selected As Manager
    Dim c_selection As Boolean = False
    ''' <summary>
    ''' Stays True until the Load handler finishes, so the checkbox handler does not reload the grid
    ''' while the form is still being set up.
    ''' </summary>
    Dim c_loading As Boolean = True

    ''' <summary>
    ''' Tag object for town nodes in the tree; ToString makes the node show the town title.
    ''' </summary>
    Private Class Towns
        Public ID As Int32
        Public Title As String

        Public Overrides Function ToString() As String
            Return Title
        End Function

        Public Sub New(reader As SessionReader)
            ID = reader("townID")
            Title = reader("townTitle")
        End Sub
    End Class

    Public Sub ShowManagers()
        BuildTree()
        LoadManagers()

        Me.MdiParent = PrimaryWindow
        Me.Show()
    End Sub

    Private Sub BuildTree()

        Dim fa As String() = {""}

        ' Rows are ordered by town and then warehouse, so all rows of one town and one warehouse
        ' arrive together; the loop depends on this to open a new parent node only when the ID
        ' changes.
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
                                                               " inner join [dbo].[Devision] on otdWarehouse = whID " & _
                                                               " inner join Towns on townID = whTown " & _
                                                              mdlSQL.GetFilter(fa) & _
                                                             " order by townOrder, townID, [whShotName], whID, otdName", True, Nothing)

        Dim ptown As System.Windows.Forms.TreeNode = Nothing
        ' Starting at -1 makes the first row always open a town node.
        Dim cur_ptown As Int32 = -1

        Dim pwh As System.Windows.Forms.TreeNode = Nothing
        Dim cur_pwh As Int32 = 0

        ' BeginUpdate and EndUpdate stop the tree from redrawing after each added node.
        treeObject.BeginUpdate()
        While (reader.Read)
            If reader("townID") <> cur_ptown Then
                cur_ptown = reader("townID")
                Dim t As New Towns(reader)
                Dim ptn As New System.Windows.Forms.TreeNode(t.Title)
                ptn.Tag = t
                ptown = ptn
                treeObject.Nodes.Add(ptown)
            End If

            If reader("whID") <> cur_pwh Then
                cur_pwh = reader("whID")
                Dim wh As New Warehouse(reader)
                Dim whn As New System.Windows.Forms.TreeNode(reader("whName"))
                whn.Tag = wh
                pwh = whn
                ptown.Nodes.Add(pwh)
            End If

            ' Each row adds one division leaf under the most recently opened warehouse node.
            Dim o As New Devision(reader)
            Dim n As New System.Windows.Forms.TreeNode(o.Name)
            n.Tag = o

            pwh.Nodes.Add(n)
        End While
        reader.Close()
        treeObject.EndUpdate()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Sub SetCondition(cond As String)
        ' The condition goes into slot 2 and only takes effect on the next LoadManagers call.
        c_filter(2) = cond
    End Sub

    ''' <summary>
    ''' Slots: 0 is the text search, 1 is the active-only flag, 2 is the outside condition, 3 is the
    ''' tree selection.
    ''' </summary>
    Dim c_filter() As String = {"", "", "", ""}

    'Установить фильтр для просмотра
    Private Sub SetFilter()
        If chkActive.Checked Then
            c_filter(1) = "[mngIsWorker] = 1"
        Else
            c_filter(1) = ""
        End If
    End Sub

    Private Sub LoadManagers()
        SetFilter()
        ' cardlock is read from the data/cardlock element of the mngEx XML column and becomes an
        ' empty string when that element is missing.
        Dim reader As soldaro.services.SessionReader = Session.ExecuteReader( _
                                                     "select *, " & _
                                                       "isnull(mngEx.value('(data/cardlock)[1]', 'varchar(15)'), '') as [cardlock] " & _
                                                     "from interf_Managers " & _
                                                    GetFilter(c_filter) & _
                                                    " order by mngFullName", False, Nothing)

        ' Clearing first makes each load replace the rows instead of adding to them.
        grdItems.DataRows.Clear()

        While (reader.Read)
            Dim newRow = grdItems.DataRows.AddNew()

            Dim m As New Manager(reader)
            newRow.Tag = m
            If Not IsDBNull(reader("orgName")) Then
                newRow.Cells("itmFirm").Value = CStr(reader("orgName"))
            End If

            If Not IsDBNull(reader("mngDolgn")) Then
                newRow.Cells("itmDolgn").Value = CStr(reader("mngDolgn"))
            End If

            ' The worker flag comes from the Manager object, not straight from the reader.
            newRow.Cells("itmWorker").Value = m.CanDoWorks

            newRow.Cells("manName").Value = CStr(reader("mngFullName"))
            newRow.Cells("manUID").Value = CStr(reader("mngUID"))
            newRow.Cells("manIsWorker").Value = CBool(reader("mngIsWorker"))

            If Not IsDBNull(reader("otdName")) Then
                ' Warehouse short name and division are joined, for example "W1 / Sales".
                newRow.Cells("manSalePoint").Value = CStr(reader("whShotName") & " / " & reader("otdName"))
            End If

            newRow.Cells("itmPhone").Value = CStr(reader("mngPhone"))


            newRow.Cells("itmInternal").Value = CStr(reader("mngInternalPhone"))

            ' The box is checked only for the exact text "True"; an empty string or "False" leaves
            ' it unchecked.
            newRow.Cells("itmCardLock").Value = (reader("cardlock") = "True")

            If Not IsDBNull(reader("mail")) Then
                newRow.Cells("itmMail").Value = CStr(reader("mail"))
            End If

            newRow.EndEdit()
        End While

        reader.Close()
    End Sub

    Private Sub frmManagers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The add button is turned on only when the right returns the text "True".
        If GetRight("security_createuser") = "True" Then
            btnAdd.Enabled = True
        End If

        ' From here on, checkbox changes reload the grid.
        c_loading = False
    End Sub

    Private Sub ActivateItem(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column12.DoubleClick
    End Sub

    Private Sub btnMoveTo_Click(sender As Object, e As EventArgs) Handles btnMoveTo.Click
        Dim d As Devision = (New frmDevisionSelect).SelectDevision(Nothing)

        ' Nothing is changed when no division is returned.
        If Not d Is Nothing Then

            ' Selected manager IDs are joined with commas, for example 5 and 9 give "5, 9", for
            ' the IN list.
            Dim ids As String = ""
            For Each dr As Xceed.Grid.DataRow In grdItems.SelectedRows
                ids &= (If(ids = "", "", ", ")) & CType(dr.Tag, Manager).ID
            Next

            Session.Execute("update [dbo].[Managers] set [mngOtdel] = " & d.ID & " where [mngID] in (" & ids & ")", False, Nothing)

            ' On failure the message is shown and the grid is not reloaded.
            If Not Session.LastException Is Nothing Then
                UI.Error(Session.LastException.Message, Nothing)
                Exit Sub
            End If

            LoadManagers()
        End If
    End Sub


    Private Sub EditWorker(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column15.Click
        With CType(sender.ParentRow.Tag, Manager)
            ' The cell is flipped first and its new value is copied to the manager, which is saved
            ' right away without a reload.
            sender.value = Not sender.Value
            .CanDoWorks = sender.value
            .Save(Nothing)
        End With
    End Sub

    Private Sub EditActive(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column12.Click
        With CType(sender.ParentRow.Tag, Manager)
            sender.value = Not sender.Value
            .IsWorker = sender.Value
            .Save(Nothing)
        End With
    End Sub

    Private Sub Edit(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        If c_selection Then
            ' In selection mode the row's manager is kept for the caller and the form closes with
            ' OK.
            c_selected = CType(sender.ParentRow.Tag, Manager)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim editor As New frmManager

            ' The grid reloads only when the editor reports a saved change.
            If editor.Edit(CType(sender.ParentRow.Tag, Manager)) Then LoadManagers()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim editor As New frmManager

        ' A new Manager built with ID 0 goes to the same editor used for existing ones.
        If editor.Edit(New Manager(0, Nothing)) Then LoadManagers()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtSearch.Text <> "" Then
            ' The search text is matched across the listed columns; empty text clears slot 0.
            c_filter(0) = GetSearchConditionByMultyField(txtSearch.Text, "mngName,mngFullName,mngPhone,mngUID,orgname,whShotName,otdname")
        Else
            c_filter(0) = ""
        End If
        LoadManagers()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and marking the key handled stops any further processing of it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then Exit Sub

        LoadManagers()
    End Sub

    Private Sub EditCardLock(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column14.Click
        Dim m As Manager = sender.ParentRow.Tag
        sender.value = Not sender.Value

        With m
            ' The stored value is read with a default of "False", negated and written back, so a
            ' manager with no stored value becomes "True".
            .SetEx("cardlock", CStr(Not CBool(.GetEx("cardlock", "False"))))
            .Save(Nothing)
        End With
    End Sub

    Private Sub treeObject_MouseUp(sender As Object, e As MouseEventArgs) Handles treeObject.MouseUp
        Dim node As System.Windows.Forms.TreeNode = treeObject.GetNodeAt(e.X, e.Y)

        ' The sale point column is shown again unless a division node is chosen, because then
        ' every row has the same division.
        manSalePoint.Visible = True

        Dim filter As String = ""

        If Not node Is Nothing Then
            Dim obj As Object = node.Tag
            If TypeOf obj Is Warehouse Then
                filter = "otdWarehouse = " & obj.ID
            ElseIf TypeOf obj Is Devision Then
                filter = "otdID = " & obj.ID
                manSalePoint.Visible = False
            ElseIf TypeOf obj Is Towns Then
                ' A town node matches every division whose warehouse belongs to that town.
                filter = "otdWarehouse in (select [whID] from [dbo].[Warehouse] where [whTown] = " & obj.ID & ")"
            End If
        Else
            ' Clicking empty space clears the tree filter.
            filter = ""
        End If

        ' The query runs only when the filter text changes, so clicking the same node again does
        ' not reload.
        If filter <> c_filter(3) Then
            c_filter(3) = filter
            LoadManagers()

        End If
    End Sub
End Class
