' Shows a modal picker that lists warehouses with their divisions as a two-level tree read from
' the database, and returns the node the user double-clicks. SelectAny or SelectDevision sets the
' selection mode and extra SQL conditions, then LoadTree fills the tree before the dialog opens.
' The double-click handler stores the node's tag and closes with OK, and the calling function then
' returns that value. The active checkbox reloads the tree only after the form has loaded.
Imports soldaro.services

Public Class frmDevisionSelect

    Private Enum SelectionMode
        devision = 0
        warehouse = 1
        any = 2
    End Enum

    Private c_selected As Object
    Private c_selectionmode As SelectionMode = SelectionMode.devision

    ''' <summary>
    ''' Stays True until the Load event, so checkbox changes made before the form is shown do not
    ''' start a second LoadTree.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Holds one slot that SetFilter rewrites on every load; an empty string means no active-only
    ''' restriction.
    ''' </summary>
    Private c_filter() As String = New String() {""}
    Private c_condition() As String = Nothing
    Private c_extcond() As String = Nothing
   
    Private Sub SetFilter()
        If chkActive.Checked Then
            c_filter(0) = "(whActive = 1 and otdActive = 1)"
        Else
            c_filter(0) = ""
        End If
    End Sub
    Private Sub LoadTree()
        SetFilter()

        treeDevs.BeginUpdate()
        treeDevs.Nodes.Clear()

        ' Copies the base filter and appends the caller's conditions, so one filter plus two
        ' conditions gives three entries for GetFilter.
        Dim a(c_filter.Length - 1) As String
        Array.Copy(c_filter, a, c_filter.Length)

        If Not c_extcond Is Nothing Then
            ReDim Preserve a(c_filter.Length - 1 + c_extcond.Length)
            Array.Copy(c_extcond, 0, a, c_filter.Length, c_extcond.Length)
        End If


        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] 
        inner join devision on [otdWarehouse] = [whID] " + GetFilter(a) _
        + " order by [whName], [otdName]", _
        Sub(sqlRead As Session.ReaderArgs)
            Dim t As TreeNode = Nothing
            Dim wid As Integer
            Do While sqlRead.Read
                ' Rows are ordered by warehouse, so a change in whID starts a new warehouse node;
                ' wid starts at 0, so the first row opens one.
                If wid <> sqlRead.Values("whID") Then
                    Dim warehouse As Warehouse = New Warehouse(sqlRead)
                    t = treeDevs.Nodes.Add(warehouse.Name)
                    t.Tag = warehouse
                    wid = sqlRead.Values("whID")
                End If

                Dim d As Devision = New Devision(sqlRead)
                Dim dev = t.Nodes.Add(d.Name)
                dev.Tag = d
                dev = Nothing
            Loop

        End Sub, 60)

        ' With a single warehouse, its divisions are shown expanded right away.
        If treeDevs.Nodes.Count = 1 Then
            treeDevs.ExpandAll()
        End If

        treeDevs.EndUpdate()
    End Sub

    Public Function SelectAny(cond As String()) As Object
        c_selectionmode = SelectionMode.any
        c_extcond = cond

        LoadTree()
        If Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Public Function SelectDevision(ParamArray cond As String()) As Devision
        c_selectionmode = SelectionMode.devision
        c_extcond = cond

        LoadTree()
        If Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    
    Private Sub treeDevs_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeDevs.MouseDoubleClick
        Dim n As TreeNode = treeDevs.GetNodeAt(e.X, e.Y)
        If Not n Is Nothing Then
            ' Division nodes are accepted in devision or any mode, and warehouse nodes in
            ' warehouse or any mode; other double-clicks leave the dialog open.
            If (c_selectionmode = SelectionMode.devision Or c_selectionmode = SelectionMode.any) And TypeOf n.Tag Is Devision Then
                c_selected = n.Tag
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            ElseIf (c_selectionmode = SelectionMode.warehouse Or c_selectionmode = SelectionMode.any) And TypeOf n.Tag Is Warehouse Then
                c_selected = n.Tag
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkActive.CheckedChanged
        If c_loading Then Return
        LoadTree()
    End Sub

    Private Sub frmDevisionSelect_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        c_loading = False
    End Sub
End Class
