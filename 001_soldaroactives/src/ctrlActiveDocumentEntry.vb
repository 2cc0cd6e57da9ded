' A grid control that lists and edits the entries of one active document. SetDocument binds the
' document, fills the grid, sets which cells and buttons are usable, and builds the add menu.
' After that, the document's events keep the rows in sync. Each row carries its entry in Tag.
' DrawRow reads the entry from there, and the edit and delete handlers use it to reach the
' document. IsMinus flips the sign between the stored count and the count shown in the grid.
Imports soldaro.pos

Public Class ctrlActiveDocumentEntry
    Public Sub SetDocument(ByVal doc As ActiveDocuments)
        ' The document must be assigned before LoadItems, which iterates its Items; the button and
        ' cell handlers also assume it is set.
        Me.c_doc = doc
        Me.LoadItems()
        Me.RefreshLockState()
        Me.BuildTypes()
    End Sub

    Private WithEvents c_doc As ActiveDocuments
    Private c_editprice As Boolean = False

    Public Property EditablePrice() As Boolean
        Get
            Return Me.c_editprice
        End Get

        Set(ByVal Value As Boolean)
            Me.c_editprice = Value
            Me.RefreshLockState()
        End Set
    End Property

    ''' <summary>
    ''' Everything is locked first and unlocked only for a document that is not completed. Price
    ''' editing also needs EditablePrice. With no document, everything stays locked.
    ''' </summary>
    Private Sub RefreshLockState()
        Me.itmCount.ReadOnly = True
        Me.itmPrice.ReadOnly = True
        Me.btnBrowse.Enabled = False
        Me.btnDelete.Enabled = False
        If Me.c_doc IsNot Nothing Then
            If Me.c_doc.IsCompleted = False Then
                Me.itmCount.ReadOnly = False
                Me.btnBrowse.Enabled = True
                Me.btnDelete.Enabled = True
                If Me.c_editprice Then
                    Me.itmPrice.ReadOnly = False
                End If
            End If
        End If
    End Sub

    Public Property IsMinus As Boolean = False

    ''' <summary>
    ''' Rewrites every cell from the entry in Tag. With IsMinus, an entry stored with count -3 and
    ''' price 10 shows count 3 and sum 30.
    ''' </summary>
    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim de As ActiveDocumentsEntry = r.Tag
        With r
            .BeginEdit()
            .Cells("itmID").Value = de.Entry
            .Cells("itmType").Value = de.Active.Definition.Name
            .Cells("itmName").Value = de.Active.Title
            .Cells("itmCount").Value = If(IsMinus, -de.Count, de.Count)
            .Cells("itmPrice").Value = de.Price
            .Cells("itmSum").Value = de.Price * If(IsMinus, -de.Count, de.Count)
            .EndEdit()
        End With
    End Sub

    Private Sub LoadItems()
        ' Clears and rebuilds all rows; this runs from SetDocument and on each ItemsReloaded
        ' event.
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()

        For Each ti As ActiveDocumentsEntry In Me.c_doc.Items
            Dim r As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
            r.Tag = ti
            Me.DrawRow(r)

        Next

        Me.grdItems.EndInit()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The grid is refilled by the ItemsReloaded handler, not here.
        Me.c_doc.ReloadItems()
    End Sub

    Private Sub c_doc_ItemsReloaded(ByVal sender As soldaro.actives.ActiveDocuments) Handles c_doc.ItemsReloaded
        Me.LoadItems()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim f As New frmBrowseActives
        f.Browse(Me.c_doc, Me.IsMinus)
    End Sub

    Private Sub c_doc_ItemAdd(ByVal de As soldaro.actives.ActiveDocumentsEntry) Handles c_doc.ItemAdd
        ' Appends a single row rather than rebuilding the whole grid.
        Dim r As Xceed.Grid.DataRow = Me.grdItems.DataRows.AddNew
        r.Tag = de
        Me.DrawRow(r)
    End Sub

    Private Sub c_doc_ItemChanged(ByVal de As soldaro.actives.ActiveDocumentsEntry) Handles c_doc.ItemChanged

    End Sub

    Private Sub c_doc_ItemRemoved(ByVal de As soldaro.actives.ActiveDocumentsEntry) Handles c_doc.ItemRemoved
        ' Rows are matched by reference to the entry, and only the first match is removed.
        For Each r As Xceed.Grid.DataRow In Me.grdItems.DataRows
            If r.Tag Is de Then
                r.Remove()
                Exit For
            End If
        Next
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Entries are collected first, because each RemoveItem can raise ItemRemoved, which
        ' deletes grid rows while the selection is being walked.
        Dim lst As New List(Of ActiveDocumentsEntry)
        For Each o As Object In Me.grdItems.SelectedRows
            If TypeOf (o) Is Xceed.Grid.DataRow Then
                lst.Add(o.Tag)
            End If
        Next
        For Each de As ActiveDocumentsEntry In lst
            Me.c_doc.RemoveItem(de)
        Next
    End Sub

    Private Sub EditCount(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim a As ActiveDocumentsEntry = sender.ParentRow.Tag
        Dim v As Double = sender.Value
        ' Values below 0.01, including zero and negatives, become 1. For example, entering 0
        ' stores count 1, or -1 when IsMinus.
        If v < 0.01 Then v = 1
        With a
            .Count = If(Me.IsMinus, -v, v)
            ' The row is redrawn only if the document accepts the change; otherwise the session's
            ' last exception is shown.
            If Me.c_doc.ChangeItem(a) = False Then
                taa.ui.UI.Error(publicdata.Session.LastException, Nothing)
            Else
                DrawRow(sender.ParentRow)
            End If
        End With
    End Sub

    Private Sub EditPrice(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        Dim a As ActiveDocumentsEntry = sender.ParentRow.Tag
        Dim v As Double = sender.Value
        If v < 0.01 Then v = 1
        With a
            ' Price is stored as entered and is never negated, whatever IsMinus is.
            .Price = v
            If Me.c_doc.ChangeItem(a) = False Then
                taa.ui.UI.Error(publicdata.Session.LastException, Nothing)
            Else
                DrawRow(sender.ParentRow)
            End If
        End With
    End Sub

    Private Sub c_doc_CompletedChanged() Handles c_doc.CompletedChanged
        Me.RefreshLockState()
    End Sub


    Private Sub BuildTypes()
        ' Offers a menu item only for device types whose "act_create_" right plus the type ID is
        ' "True"; each item keeps its type in Tag.
        For Each dt As DeviceType In DeviceType.DeviceTypes
            If Rights.GetRight("act_create_" & dt.ID) = "True" Then
                Me.mnuAdd.DropDownItems.Add(dt.Name).Tag = dt
            End If
        Next
    End Sub
End Class
