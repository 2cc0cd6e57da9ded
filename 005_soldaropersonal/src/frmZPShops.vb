' Shows warehouses, their divisions and each division's working managers as a three-level tree,
' loaded once when the form opens. The form passes the clicked division or manager to the settings
' control. BuildTree reads one joined, sorted result set and starts a new warehouse or division
' node whenever that id changes from the previous row, so the tree depends on the query's ORDER
' BY. Each node keeps the object it shows in Tag, and SelectNode uses the Tag's type to decide
' what reaches CtrlZPSettings1.
Imports DevExpress.XtraEditors
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop

Public Class frmZPShops

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BuildTree()
        ' The inner joins and the mngIsWorker filter mean a warehouse or division with no working
        ' manager never appears. Sorting by whID and otdID right after the names keeps the rows of
        ' each warehouse and each division together, which the change checks below rely on.
        PublicData.Session.ExecuteReader("select * from [dbo].[Warehouse] " &
                            " inner join [dbo].[Devision] on otdWarehouse = whID" &
                            " inner join Managers on mngOtdel = otdID" &
                            " where [mngIsWorker] = 1 " &
                            " order by [whShotName], whID, otdName, otdID, mngName",
                        Sub(e As Session.ReaderArgs)
                            ' If the read fails, the tree is left untouched. BeginUpdate and
                            ' EndUpdate suppress repainting while nodes are added.
                            If e.IsOk Then
                                treeObject.BeginUpdate()

                                Dim CurrentWhNode As TreeNode = Nothing
                                ' Starts at 0 (Integer Nothing), so a nonzero id in the first row
                                ' differs and opens the first node.
                                Dim CurrentWhID As Integer = Nothing

                                Dim CurrentOtdNode As TreeNode = Nothing
                                Dim CurrentOtdID As Integer = Nothing

                                While e.Reader.Read()

                                    If e.Reader.Item("whID") <> CurrentWhID Then

                                        CurrentWhID = e.Reader.Item("whID")

                                        Dim w As pos.Warehouse = New pos.Warehouse(e.Reader)
                                        Dim wn As New TreeNode(e.Reader.Item("whName"))
                                        wn.Tag = w
                                        CurrentWhNode = wn
                                        treeObject.Nodes.Add(CurrentWhNode)

                                        CurrentWhNode.Expand()
                                    End If


                                    ' Not reset when the warehouse changes: a division joins to a
                                    ' single warehouse through otdWarehouse, so a new warehouse
                                    ' always brings a new otdID.
                                    If e.Reader.Item("otdID") <> CurrentOtdID Then

                                        CurrentOtdID = e.Reader.Item("otdID")

                                        Dim o As New shop.Devision(e.Reader)
                                        Dim dn As New TreeNode(o.Name)
                                        dn.Tag = o
                                        CurrentOtdNode = dn

                                        CurrentWhNode.Nodes.Add(CurrentOtdNode)

                                    End If

                                    ' Every row adds one manager leaf under the current division
                                    ' node.
                                    Dim mng As Manager = New Manager(e.Reader)
                                    Dim mngn As TreeNode = New TreeNode(mng.Name)
                                    mngn.Tag = mng
                                    CurrentOtdNode.Nodes.Add(mngn)

                                End While

                                treeObject.EndUpdate()

                            End If

                        End Sub, 60)

    End Sub

    Private Sub frmZPShops_Load(sender As Object, e As EventArgs) Handles Me.Load
        BuildTree()
    End Sub

    Private Sub SelectNode(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles treeObject.MouseDown
        Dim xnode As TreeNode = treeObject.GetNodeAt(e.X, e.Y)
        If Not (xnode Is Nothing) Then
            ' Warehouse nodes and clicks on empty space pass Nothing, which clears the settings
            ' control.
            If TypeOf xnode.Tag Is soldaro.pos.Manager Or TypeOf xnode.Tag Is soldaro.shop.Devision Then
                CtrlZPSettings1.SetObject(xnode.Tag)
            Else
                CtrlZPSettings1.SetObject(Nothing)
            End If
        Else
            CtrlZPSettings1.SetObject(Nothing)
        End If
    End Sub

End Class
