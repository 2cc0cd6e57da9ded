Imports soldaro.services
Imports soldaro.shop
Imports Xceed.Grid

Public Class ctrlClientSelect
    ''' <summary>
    ''' Adds one drop-down item under btnAdd for each client type whose CanCreate is set, storing
    ''' the ClientType in the item's Tag for btnAdd_DropDownItemClicked. It also fills filter slot 3
    ''' with the visible-type list, so Init must run before LoadClients for that restriction to
    ''' apply.
    ''' </summary>
    Private Sub BuildClientTypes()
        For Each t As ClientType In Program.ClientTypes
            If t.CanCreate Then
                Dim item As New ToolStripMenuItem(t.Name)
                item.Tag = t
                btnAdd.DropDownItems.Add(item)
            End If
        Next
        c_filter(3) = String.Format("clType in ({0})", ClientType.GetVisibleTypes)
    End Sub
    Public Event ClientSelected()
    ''' <summary>
    ''' Filter slots joined by mdlSQL.GetFilter: 0 comes from SetCondition, 1 from the search box, 3
    ''' from BuildClientTypes, while 2 and 4 fix the visible and active flags. Slots 0, 1 and 3
    ''' start empty.
    ''' </summary>
    Private c_filter() As String = {"", "", "clVisible = 1", "", "clActive = 1"}
    Public ReadOnly Property SelectedClient As Client
        Get
            ' Only the first selected row is used; with no selection the property returns Nothing.
            If Me.grdItems.SelectedRows.Count > 0 Then
                Return CType(Me.grdItems.SelectedRows(0).Tag, Client)
            End If
            Return Nothing
        End Get
    End Property
    Public Sub Init()
        BuildClientTypes()
    End Sub
    Public Sub RemoveNoClient()
        lnkNoClient.Enabled = False
    End Sub
    Public Sub SetCondition(cond As String)
        c_filter(0) = cond
    End Sub
    ''' <summary>
    ''' Builds the query from all filter slots and passes a callback to Session.ExecuteReader along
    ''' with the value 60. When the read fails (IsOk false), the grid keeps its previous rows.
    ''' </summary>
    Public Sub LoadClients()
        PublicData.Session.ExecuteReader(String.Format("select * from dbo.Clients {0} order by clName", mdlSQL.GetFilter(c_filter)),
                          Sub(e As Session.ReaderArgs)
                              If e.IsOk Then
                                  ' Clearing and refilling inside BeginInit/EndInit rebuilds the
                                  ' grid in one batch, and the row Tag keeps the Client object for
                                  ' SelectedClient and btnEdit_Click.
                                  grdItems.BeginInit()
                                  grdItems.DataRows.Clear()
                                  While e.Reader.Read
                                      Dim loadedClient As New Client(e.Reader)
                                      ' Clients whose type has no definition are skipped, which
                                      ' keeps the itmType cell read below from failing on Nothing.
                                      If loadedClient.TypeDefinition IsNot Nothing Then
                                          With grdItems.DataRows.AddNew()
                                              .Tag = loadedClient
                                              .Cells("itmName").Value = loadedClient.Name
                                              .Cells("itmType").Value = loadedClient.TypeDefinition.Name
                                              .Cells("itmINN").Value = loadedClient.INN
                                              .Cells("itmKPP").Value = loadedClient.KPP
                                              .Cells("itmPhone").Value = loadedClient.Phone
                                          End With
                                      End If
                                  End While
                                  grdItems.EndInit()
                              End If
                          End Sub, 60)
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Searches the name, full name, INN and phone columns for the typed text, then reloads.
        ' Any match disables adding so that an existing client is chosen; no match enables it.
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "clname,clFullName,clINN,clPhone")
        LoadClients()
        If grdItems.DataRows.Count > 0 Then
            btnAdd.Enabled = False
            grdItems.Focus()
        Else
            btnAdd.Enabled = True
        End If
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search, and Handled stops the keystroke from being processed further.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            btnSearch_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub ctrlClientSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub celldataRowTemplate1Column1_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' Listeners read SelectedClient to learn which row was double-clicked.
        RaiseEvent ClientSelected()
    End Sub

    Public Event ClientCreated(newclient As Client)

    Private Sub btnAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim selectedType As ClientType = CType(e.ClickedItem.Tag, ClientType)
        ' The new client gets the chosen type's ID and is reported only if Edit returns True. It
        ' is not added to the grid.
        Dim newClient As New Client(0, Nothing)
        newClient.Type = selectedType.ID
        If newClient.Edit Then
            RaiseEvent ClientCreated(newClient)
        End If
    End Sub

    Private Sub lnkNoClient_Click(sender As Object, e As EventArgs) Handles lnkNoClient.Click
        ' Builds a Client from the fixed value 100000 and reports it without opening the editor.
        Dim newClient As New Client(100000, Nothing)
        RaiseEvent ClientCreated(newClient)
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim editedClient As Client = CType(grdItems.SelectedRows(0).Tag, Client)
        ' After a successful edit, the selected row's cells are refreshed in place rather than
        ' reloading the whole list.
        If editedClient.Edit Then
            With CType(grdItems.SelectedRows(0), Xceed.Grid.DataRow)
                .Cells("itmName").Value = editedClient.Name
                .Cells("itmType").Value = editedClient.TypeDefinition.Name
                .Cells("itmINN").Value = editedClient.INN
                .Cells("itmKPP").Value = editedClient.KPP
                .Cells("itmPhone").Value = editedClient.Phone
            End With
        End If
    End Sub
End Class
