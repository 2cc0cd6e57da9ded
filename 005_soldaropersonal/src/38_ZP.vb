' Supplies the editor control and the ZPFound subclass (ID 38) for an entry kept on a FinanceZP: a
' user picks divisions, grouped under warehouses, and product folders, and sets a percent.
' Assigning ZPI runs LoadData, which copies Value into numPercent and then builds the
' warehouse/division tree from the "points" list and the folder tree from the "folders" list.
' After that, each check or value event writes straight back to the FinanceZP: selected IDs go to
' SetEx as comma-separated lists and the percent goes to Value. The c_loading flag is set around
' LoadData so that filling the controls does not trigger those writes.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services

Public Class ctrlFound38SalePerGroup

    Private c_ZPI As FinanceZP
    ''' <summary>
    ''' True only while the ZPI setter runs LoadData; every event handler returns early while it is
    ''' set, so restoring checks and the percent does not echo back into SetEx or Value.
    ''' </summary>
    Private c_loading As Boolean = False

    ''' <summary>
    ''' Selected division IDs as strings, each also used as its own key so that Contains and Remove
    ''' work by ID; insertion order is the order RebuildPoints writes back.
    ''' </summary>
    Private c_points As New Collection
    ''' <summary>
    ''' Selected folder IDs, keyed the same way as c_points and written back by RebuildFolders.
    ''' </summary>
    Private c_folders As New Collection

    ''' <summary>
    ''' Folder rows read from the database once by BuildFolders and reused on later rebuilds.
    ''' </summary>
    Private Folders As List(Of Folder)

#Region " Public Part "

    Public Property ZPI() As FinanceZP
        Get
            Return c_ZPI
        End Get
        Set(ByVal value As FinanceZP)
            c_ZPI = value
            ' A Nothing value is stored, but no controls are loaded.
            If Not c_ZPI Is Nothing Then
                c_loading = True
                LoadData()
                c_loading = False
            End If
        End Set
    End Property
#End Region

    Private Sub BuildTree()

        ' Collection.Add raises an error for a key it already holds, so a repeated ID in the saved
        ' string, such as "3,3", fails in the loop below.
        c_points.Clear()

        ' Splitting an empty setting yields one empty piece, and stray commas yield more; the
        ' check skips them.
        For Each pnt As String In Split(c_ZPI.GetEx("points", ""), ",")
            If pnt <> "" Then
                c_points.Add(pnt, pnt)
            End If
        Next

        Dim filter() As String = {"", "otdActive = 1"}
        Dim rdr As SessionReader = PublicData.Session.ExecuteReader("select * from [dbo].[Warehouse] " & _
                                        " inner join [dbo].[Devision] on otdWarehouse = whID " & _
                                        GetFilter(filter) & _
                                        " order by [whShotName], whID, otdName", False, Nothing)
        treePoints.BeginUpdate()

        Dim whs As TreeNode = Nothing
        ' Holds the whID of the warehouse node now being filled; starting at 0 makes the first row
        ' open a node.
        Dim Whn As Integer = 0

        ' Rows are ordered by short name and then whID, so each warehouse's divisions come
        ' together: rows with whID 5, 5, 7 give one node for 5 holding two divisions, then one for
        ' 7.
        Do While rdr.Read
            If rdr("whID") <> Whn Then
                Whn = rdr("whID")
                Dim w As New soldaro.pos.Warehouse(rdr)
                whs = New TreeNode(rdr("whName"))
                whs.Tag = w
                treePoints.Nodes.Add(whs)
            End If
            Dim S As New soldaro.shop.Devision(rdr)
            Dim node As New TreeNode(S.Name)
            node.Tag = S

            whs.Nodes.Add(node)
            ' Checking here raises BeforeCheck, which allows it because the tag is a Devision, and
            ' AfterCheck, which ignores it because c_loading is set; EnsureVisible expands the
            ' warehouse node.
            If c_points.Contains(S.ID) Then
                node.Checked = True
                node.EnsureVisible()
            End If
        Loop
        rdr.Close()
        treePoints.EndUpdate()
    End Sub

    Private Sub LoadData()

        ' Set while c_loading is true, so the ValueChanged it may raise does not write back.
        numPercent.Value = c_ZPI.Value

        BuildTree()
        BuildFolders()
    End Sub

    Private Sub RebuildPoints()
        Dim s As String = ""
        For Each pnt As String In c_points
            ' Joins the items with commas: keys 3 then 7 give "3,7", and an empty collection
            ' stores "".
            s &= If(s = "", "", ",") & pnt
        Next
        c_ZPI.SetEx("points", s)
    End Sub

    Private Sub treePoints_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treePoints.AfterCheck
        If c_loading Then Exit Sub

        If e.Node.Checked Then
            ' Tag is late-bound and has an ID here only because BeforeCheck lets just Devision
            ' nodes be checked; the Contains guards keep the stored list from being rewritten when
            ' membership does not change.
            If Not c_points.Contains(e.Node.Tag.ID) Then
                c_points.Add(e.Node.Tag.ID, e.Node.Tag.ID)
                RebuildPoints()
            End If
        Else
            If c_points.Contains(e.Node.Tag.ID) Then
                c_points.Remove(e.Node.Tag.ID)
                RebuildPoints()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Row holder for one folder; Parent is another folder's ID, or -10001 for a top-level folder.
    ''' </summary>
    Public Class Folder
        Public ID As Integer
        Public Name As String
        Public Parent As Integer
    End Class

    ''' <summary>
    ''' Adds, depth first, every folder in items whose Parent equals the ID of the folder tagged on
    ''' parent, restores its check from folders, and recurses into it; folders whose parent chain
    ''' never reaches a top-level folder are never shown.
    ''' </summary>
    Private Sub LoadChilds(ByVal parent As TreeNode, ByVal items As List(Of Folder), ByVal folders As Collection)
        Dim parentFolder As Folder = DirectCast(parent.Tag, Folder)
        Dim q = From i As Folder In items Where i.Parent = parentFolder.ID
        For Each f As Folder In q
            Dim n As TreeNode = parent.Nodes.Add(f.Name)
            n.Tag = f
            If folders.Contains(f.ID) Then
                n.Checked = True
                n.EnsureVisible()
            End If
            LoadChilds(n, items, folders)
        Next
    End Sub

    Private Sub BuildFolders(Optional ByVal forced As Boolean = False)

        If treeFolders.HasChildren And Not forced Then
            Exit Sub
        End If

        ' Adds each saved folder ID to c_folders, keyed by itself.
        For Each itm As String In Split(c_ZPI.GetEx("folders", ""), ",")
            If itm <> "" Then
                c_folders.Add(itm, itm)
            End If
        Next

        ' The database is read only on the first build; a forced rebuild reuses the cached list.
        If Folders Is Nothing Then
            Folders = New List(Of Folder)

            Dim rdr As SessionReader = PublicData.Session.ExecuteReader("select * from outvoice.[dbo].[Folders] order by [grpName]", False, Nothing)
            Do While rdr.Read
                Dim f As New Folder
                With f
                    .ID = rdr("grpID")
                    .Name = rdr("grpName")
                    .Parent = rdr("grpParent")
                End With
                Folders.Add(f)
            Loop
            rdr.Close()
        End If

        treeFolders.BeginUpdate()
        ' Clearing first keeps a forced rebuild from adding the nodes a second time.
        treeFolders.Nodes.Clear()
        ' Top-level folders are those whose Parent is -10001; LoadChilds fills in each one's
        ' subtree.
        Dim q = From i As Folder In Folders Where i.Parent = -10001
        For Each f As Folder In q
            Dim n As TreeNode = treeFolders.Nodes.Add(f.Name)
            n.Tag = f
            If c_folders.Contains(f.ID) Then
                n.Checked = True
            End If
            LoadChilds(n, Folders, c_folders)
        Next
        treeFolders.EndUpdate()
    End Sub

    Private Sub RebuildFolders()
        Dim s As String = ""
        For Each pnt As String In c_folders
            s &= If(s = "", "", ",") & pnt
        Next
        c_ZPI.SetEx("folders", s)
    End Sub

    Private Sub treeFolders_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeFolders.AfterCheck
        If c_loading Then Exit Sub

        If e.Node.Checked Then
            ' No BeforeCheck guards this tree, so every folder node can be checked, and each ID is
            ' stored on its own: checking a parent neither checks nor records its children.
            If Not c_folders.Contains(e.Node.Tag.ID) Then
                c_folders.Add(e.Node.Tag.ID, e.Node.Tag.ID)
                RebuildFolders()
            End If
        Else
            If c_folders.Contains(e.Node.Tag.ID) Then
                c_folders.Remove(e.Node.Tag.ID)
                RebuildFolders()
            End If
        End If
    End Sub

    Private Sub treePoints_BeforeCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treePoints.BeforeCheck
        ' Cancelling the check for warehouse nodes keeps tags other than Devision out of c_points.
        If TryCast(e.Node.Tag, soldaro.shop.Devision) Is Nothing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub numPercent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPercent.ValueChanged
        If c_loading Then Exit Sub
        ' The percent goes to Value on every change; nothing else saves it.
        c_ZPI.Value = numPercent.Value
    End Sub
End Class


Public Class Found38SalesPerGroup
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As ZPFound.Destinations
        Get
            Return ZPFound.Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode() As ZPFound.EditModes
        Get
            Return ZPFound.EditModes.External
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 38
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Продажи по категории товаров"
        End Get
    End Property

    Public Overloads Overrides Function CreateEditor(ByRef zpi As FinanceZP) As System.Windows.Forms.Control
        ' The initializer sets ZPI after the control is built, and that setter runs LoadData.
        Return New ctrlFound38SalePerGroup With {.ZPI = zpi}
    End Function

    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return True
        End Get
    End Property

End Class
