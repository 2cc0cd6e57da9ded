' Modal picker for the destination of a goods movement. On load it fills a tree with active
' warehouses as roots and their eligible divisions as children. A double-click on a division
' stores it in SelectedDevision and closes the dialog with OK.
Imports soldaro.services
Imports System.ComponentModel

Public Class frmWareIODocumentMovingCreate
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    ''' <summary>
    ''' Stays Nothing until a division node is double-clicked, so callers should read
    ''' SelectedDevision only after an OK result.
    ''' </summary>
    Private c_result As Devision
    Public ReadOnly Property SelectedDevision As Devision
        Get
            Return c_result
        End Get
    End Property

    Private Sub BuildDevisions()
        Program.Session.ExecuteReader("select * from warehouse where whActive = 1 order by whShotName",
                              Sub(sqlRead)
                                  While sqlRead.Read
                                      Dim w As New Warehouse(sqlRead)
                                      Dim node As TreeNode
                                      node = New TreeNode(w.Name)
                                      node.Tag = w
                                      Me.treeDevs.Nodes.Add(node)
                                  End While
                              End Sub, 60)
        ' Runs after the warehouse reader has filled the roots, issuing one division query per
        ' warehouse node and adding the results under that node.
        For Each n As TreeNode In treeDevs.Nodes
            Dim w As Warehouse = n.Tag
            Program.Session.ExecuteReader("select * from Devision where otdWarehouse = " & w.ID & " and otdActive = 1 and [otdNoGoods] = 0 order by otdName",
                                  Sub(sqlRead)
                                      While sqlRead.Read
                                          Dim dev As New Devision(sqlRead)
                                          ' Divisions of type 2 are skipped here, and the current
                                          ' division is skipped below, so neither can be picked as
                                          ' the destination.
                                          If dev.Type = 2 Then
                                              Continue While
                                          Else
                                          End If
                                          Dim node As TreeNode
                                          node = New TreeNode(dev.Name)
                                          node.Tag = dev
                                          If dev.ID <> DevisionServices.CurrentDevision.ID Then n.Nodes.Add(node)
                                      End While
                                  End Sub, 60)
        Next
    End Sub

    Private Sub frmWareIODocumentMovingCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildDevisions()
    End Sub

    Private Sub treeDevs_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles treeDevs.MouseDoubleClick
        Dim node As TreeNode
        node = Me.treeDevs.GetNodeAt(e.X, e.Y)
        If Not IsNothing(node) Then
            ' Double-clicks on empty space or on warehouse nodes do nothing; setting DialogResult
            ' on a modal form closes it.
            If TypeOf (node.Tag) Is Devision Then
                Me.c_result = CType(node.Tag, Devision)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
End Class
