' Shows the stock movements of one asset entry in a modal grid and lets the user add, edit and
' delete them. ShowMovings must run first: it stores the entry, fills the grid through LoadItems
' and opens the dialog. Incoming and outgoing movements are added or edited through
' frmActiveAppend and frmActiveDrop. Every change that succeeds reloads the grid.
Imports taa.ui

Public Class frmWareMovings

    ''' <summary>
    ''' Set by ShowMovings; LoadItems and the add buttons read its ID, so it must be set before they
    ''' run.
    ''' </summary>
    Private c_entry As Actives

#Region "Movings"

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadItems()

        Dim r As soldaro.services.SessionReader = publicdata.Session.ExecuteReader("select * from active_ActivesIO where [aioEntry] = " & c_entry.ID, False, Nothing)

        ' The BeginInit/EndInit pair batches the refill, and clearing first makes each reload
        ' replace the rows rather than append to them.
        grdItems.BeginInit()

        grdItems.DataRows.Clear()

        While r.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The Tag keeps aioID for EditEntry and btnDelete_Click.
            row.Tag = r("aioID")
            row.Cells("itmID").Value = CType(r("aioID"), Integer)
            row.Cells("itmDate").Value = CType(r("aioDate"), Date)
            row.Cells("itmCount").Value = CType(r("aioCount"), Double)
            row.Cells("itmPrice").Value = CType(r("aioPrice"), Double)
            ' Document and vendor cells are filled only when a linked document exists, giving text
            ' such as type name, "№" number and short date.
            If Not IsDBNull(r("indID")) Then
                Dim extType As soldaro.buh.ExternalDocumentType = soldaro.buh.Externals.ExternalTypes(CType(r("indType"), String))
                row.Cells("itmDocument").Value = extType.Name & " №" & r("indNumber") & " от " & CType(r("indDate"), Date).ToShortDateString
                row.Cells("itmVendor").Value = CType(r("clName"), String)
            End If
            row.Cells("itmComment").Value = CType(r("aioComment"), String)
            row.Cells("itmAuthor").Value = CType(r("mngName"), String)
            row.Cells("itmCreated").Value = CType(r("aioCreated"), Date)
            row.EndEdit()
        End While

        grdItems.EndInit()

        r.Close()

        ' For single-movement definitions, one loaded row disables adding; with zero rows it is
        ' enabled again.
        If Not c_entry.Definition.CanMultiple Then
            btnAppend.Enabled = (grdItems.DataRows.Count = 0)
        End If
        btnDrop.Enabled = (grdItems.DataRows.Count > 0)

    End Sub

    ''' <summary>
    ''' Blocks until the dialog closes.
    ''' </summary>
    Public Sub ShowMovings(ByVal e As Actives)
        c_entry = e
        LoadItems()
        Me.ShowDialog()
    End Sub

    Private Sub btnAppend_Click(sender As System.Object, e As System.EventArgs) Handles btnAppend.Click
        Dim frm As New frmActiveAppend
        ' A new movement has ID 0 and is bound to the current entry; the grid reloads only when
        ' Edit returns True.
        Dim io As New ActivesIO(0, Nothing)
        io.Entry = c_entry.ID
        If frm.Edit(io) Then
            LoadItems()
        End If
    End Sub

    Private Sub EditEntry(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
celldataRowTemplate1Column11.DoubleClick, _
celldataRowTemplate1Column12.DoubleClick, _
celldataRowTemplate1Column13.DoubleClick, _
celldataRowTemplate1Column14.DoubleClick, _
celldataRowTemplate1Column15.DoubleClick, _
celldataRowTemplate1Column16.DoubleClick, _
celldataRowTemplate1Column17.DoubleClick, _
celldataRowTemplate1Column18.DoubleClick
        ' The sign of Count picks the editor: positive opens the append form, negative the drop
        ' form, and zero opens nothing.
        Dim io As New ActivesIO(CInt(sender.ParentRow.Tag), Nothing)
        If io.Count > 0 Then
            If New frmActiveAppend().Edit(io) Then
                LoadItems()
            End If
        ElseIf io.Count < 0 Then
            If New frmActiveDrop().Edit(io) Then
                LoadItems()
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnDrop_Click(sender As System.Object, e As System.EventArgs) Handles btnDrop.Click
        Dim frm As New frmActiveDrop
        Dim io As New ActivesIO(0, Nothing)
        io.Entry = c_entry.ID
        If frm.Edit(io) Then
            LoadItems()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        ' Selected tags are joined with commas, so rows 5 and 9 give "5,9"; with no selection it
        ' exits before asking.
        Dim ids As String = ""
        For Each i As Xceed.Grid.DataRow In grdItems.SelectedRows
            ids &= If(ids = "", "", ",") & i.Tag
        Next
        If ids = "" Then Exit Sub

        If Not UI.Question("Вы действительно хотите удалить выбранные движения?", Nothing) Then Exit Sub
        publicdata.Session.Execute("delete from [dbo].[ActivesIO] where [aioID] in (" & ids & ")", False, Nothing)
        ' Reloads only when the delete raised no session exception.
        If publicdata.Session.LastException Is Nothing Then LoadItems()
    End Sub

    Private Sub frmWareMovings_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnDelete.Enabled = CType(soldaro.pos.Rights.GetRight("act_movedelete"), Boolean)
    End Sub

#End Region

End Class
