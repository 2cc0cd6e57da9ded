' Shows clients from dbo.Clients in a grid, either for browsing (ShowClients) or for picking one
' (SelectClient, which sets selection mode). LoadClients builds its query from the c_filter slots
' through GetFilter and stores each Client in its row's Tag. A double-click on a row, or a client
' created from the Add dropdown, becomes c_selected and closes the dialog with OK. Creating a
' client outside selection mode leaves the form open.
Imports soldaro.pos
Imports soldaro.services
Imports Xceed.Grid
Imports lordetra.ui.UI

Public Class frmClientList
    Private c_selectionmode As Boolean = False
    Private c_selected As Client
    ''' <summary>
    ''' Slot 1 holds the text search, slot 2 the visible-type restriction; slot 0 stays empty in
    ''' this form.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", ""}

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Public Sub ShowClients()
        ShowDialog(lordetra.ui.UI.PrimaryWindow)
    End Sub

    Public Function SelectClient() As Client
        c_selectionmode = True
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK Then
            ' Clients of type 1, 3 or 5 need a phone. If it is blank, the user is asked for one,
            ' and the client is saved only when SetNumber returns True. The client is returned
            ' either way.
            If {1, 3, 5}.Contains(c_selected.Type) Then
                If c_selected.Phone = "" Then
                    Dim f As New frmClientCheckNumber
                    f.Label3.Text = "У выбранного клиента не указан контактный номер телефона. Пожалуйста, укажите его. Номер не будет использоваться для рекламных SMS рассылок."
                    If f.SetNumber(c_selected) Then
                        c_selected.Save()
                    End If
                End If
            End If
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub BuildClientTypes()
        For Each t As ClientType In ClientTypes
            ' Only creatable types get a menu item, and its Tag carries the type to
            ' btnAdd_DropDownItemClicked.
            If t.CanCreate Then
                Dim itm As New ToolStripMenuItem(t.Name)
                itm.Tag = t
                btnAdd.DropDownItems.Add(itm)
            End If
        Next
    End Sub

    Private Sub LoadClients()
        ' Rebuilt on every load, so the type restriction follows the current visible types.
        c_filter(2) = "clType in (" + ClientType.GetVisibleTypes + ")"
        Dim r = Session.ExecuteReader("select * from dbo.Clients " & GetFilter(c_filter) & " order by clName", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While r.Read
            Dim c = New Client(r)
            ' Rows whose type does not resolve to a definition are skipped and never shown.
            If c.TypeDefinition IsNot Nothing Then
                With grdItems.DataRows.AddNew
                    .Tag = c
                    .Cells("itmName").Value = c.Name
                    .Cells("itmType").Value = c.TypeDefinition.Name
                    .Cells("itmINN").Value = c.INN
                    .Cells("itmKPP").Value = c.KPP
                    .Cells("clPhone").Value = c.Phone
                    .EndEdit()
                End With
            End If
        Loop
        r.Close()
        grdItems.EndInit()
    End Sub

    Private Sub SelectClient(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        ' Tag holds the Client set in LoadClients; ParentRow is resolved late-bound from the
        ' clicked cell.
        c_selected = sender.ParentRow.Tag
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadClients()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Replaces any earlier search condition; a new search does not narrow the previous result.
        c_filter(1) = GetSearchConditionByMultyField(txtSearch.Text, "clName,clINN,clKPP,clOKPO,clComment")
        LoadClients()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Marks the Enter key as handled, so Enter only triggers the search.
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim t = CType(e.ClickedItem.Tag, ClientType)
        ' ID 0 marks a new client; c_selected is set only when Edit returns True.
        Dim clnt As New Client(0, Nothing) With {.Type = t.ID}
        If clnt.Edit Then
            c_selected = clnt
            If c_selectionmode Then
                DialogResult = DialogResult.OK
                Close()
            End If
        End If
    End Sub

    Private Sub frmClientList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildClientTypes()
    End Sub
End Class
