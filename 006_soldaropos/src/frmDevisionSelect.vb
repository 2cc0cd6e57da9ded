''' <summary>
''' Shows warehouses with their divisions as a two-level tree and returns the item the user
''' double-clicks. LoadItems runs one joined query sorted by warehouse name, then division name. It
''' starts a new root node whenever whID differs from the previous row's and adds every row as a
''' Devision child, with each node's Tag holding the object built from that row. SelectDevision
''' accepts only division nodes, while SelectAny first sets c_IsAny so warehouse nodes can be chosen
''' too. Both return Nothing unless the dialog closes with OK.
''' </summary>
Public Class frmDevisionSelect
    Dim c_selected As Object
    Dim c_IsAny As Boolean = False
    Public Function SelectAny(ByVal ParamArray cond() As String) As Object
        Me.c_IsAny = True

        LoadItems(cond)
        If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function
    Private Sub LoadItems(ByVal cond() As String)
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on [otdWarehouse] = [whID] " & soldaro.services.mdlSQL.GetFilter(cond) & " order by [whName], [otdName]", False, Nothing)
        Dim rootnode As TreeNode = Nothing
        Dim lastid As Integer
        While reader.Read
            If lastid <> reader("whID") Then
                Dim wh As New Warehouse(reader)

                rootnode = treeDevs.Nodes.Add(wh.Name)
                rootnode.Tag = wh
                lastid = reader("whID")
            End If
            Dim depatament As New Devision(reader)
            Dim dnode = rootnode.Nodes.Add(depatament.Name)
            dnode.Tag = depatament
        End While
        reader.Close()
    End Sub

    Public Function SelectDevision(ByVal cond As String()) As Devision
        LoadItems(cond)
        If Me.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub treeDevs_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles treeDevs.MouseDoubleClick
        Dim node As TreeNode = treeDevs.GetNodeAt(e.X, e.Y)
        If node IsNot Nothing Then
            If TypeOf node.Tag Is Devision Then
                c_selected = node.Tag
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            ElseIf (TypeOf node.Tag Is Warehouse) And c_IsAny Then
                c_selected = node.Tag
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

End Class
