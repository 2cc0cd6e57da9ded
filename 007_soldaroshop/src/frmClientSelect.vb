' Runs a modal dialog where the user finds a client by search text and picks one from a grid, or
' creates a client of an allowed type, and hands the chosen client back to the caller. On load,
' BuildClientTypes fills the add menu and writes the type restriction into the shared filter
' array. The search button writes the text condition, and LoadClients joins all filter slots into
' one query. Allowed types must be set before SelectClient shows the form, because the load
' handler reads them. Picking a row or adding a client may ask for a missing phone number before
' the form closes with OK.
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui

Public Class frmClientSelect
    ''' <summary>
    ''' Slot 1 holds the search text condition, slot 2 keeps only visible clients, slot 3 holds the
    ''' allowed types and slot 4 the caller's condition; nothing in this class assigns slot 0.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", "clVisible = 1", "", ""}
    Private c_selected As Client = Nothing
    ''' <summary>
    ''' Nothing means every visible client type is offered.
    ''' </summary>
    Private c_allowedtypes() As Integer = Nothing

    Public Sub SetCondition(ByVal cond As String)
        ' The condition is read only when LoadClients runs, so it takes effect at the next search.
        c_filter(4) = cond
    End Sub
    Public Function SelectClient() As Client
        ' c_selected is set only by SelectIt or by a successful add, so a cancelled or closed
        ' dialog returns Nothing.
        If ShowDialog(UI.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub LoadClients()
        Dim cl As Client
        Dim rd As SessionReader

        rd = Program.Session.ExecuteReader("select * from dbo.Clients " & mdlSQL.GetFilter(c_filter) & " order by clName", False, Nothing)

        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        Do While rd.Read
            cl = New Client(rd)
            ' Clients whose type has no definition are skipped, so the grid can show fewer rows
            ' than the query returns.
            If Not cl.TypeDefinition Is Nothing Then
                With grdItems.DataRows.AddNew
                    .Tag = cl
                    .Cells("itmName").Value = cl.Name
                    .Cells("itmType").Value = cl.TypeDefinition.Name
                    .Cells("itmINN").Value = cl.INN
                    .Cells("itmKPP").Value = cl.KPP
                    .Cells("itmPhone").Value = cl.Phone
                End With
            End If
        Loop
        rd.Close()
        grdItems.EndInit()
    End Sub

    Public Sub SetAllowedClientTypes(ByVal ParamArray ct() As Integer)
        c_allowedtypes = ct
    End Sub
    Private Sub BuildClientTypes()
        Dim bvis As String = ""
        For Each o As ClientType In Program.ClientTypes
            If o.CanVisible Then
                If Not c_allowedtypes Is Nothing Then
                    If Not c_allowedtypes.Contains(o.ID) Then Continue For
                End If

                Dim mi As New ToolStripMenuItem(o.Name) With {.Tag = o}
                btnAdd.DropDownItems.Add(mi)
                ' A type can appear in the add menu yet be left out of search results when this
                ' right is missing; for example, allowed types 1 and 3 with the right only for 3
                ' give "clType in (3)".
                If Rights.GetRight("client_" & CStr(o.ID) & "_select") = "True" Then
                    bvis &= If(bvis = "", "", ",") & CStr(o.ID)
                End If
            End If
        Next
        ' With no permitted type, "clType in (NULL)" matches no rows, so searches return nothing
        ' rather than every client.
        If bvis = "" Then bvis = "NULL"
        c_filter(3) = "clType in (" & bvis & ")"
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "clID,clname,clFullName,clINN,clPhone")
        LoadClients()
        ' Adding is enabled only when a search finds nothing, so existing clients are offered
        ' first.
        If grdItems.DataRows.Count > 0 Then
            btnAdd.Enabled = False
            grdItems.Focus()
        Else
            btnAdd.Enabled = True
        End If
    End Sub

    Private Sub frmClientSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildClientTypes()
    End Sub
    Private Sub SelectIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column17.DoubleClick

        ' Each handled cell belongs to a grid row whose Tag holds the Client stored by
        ' LoadClients.
        c_selected = sender.ParentRow.Tag

        ' For client types 1, 3 and 5 a missing phone is requested, and the client is saved only
        ' if the number dialog reports success; the selection still goes ahead either way.
        If {1, 3, 5}.Contains(c_selected.Type) Then
            If c_selected.Phone = "" Then
                Dim cf As New frmClientCheckNumber
                cf.Label3.Text = "У выбранного клиента не указан контактный номер телефона. Пожалуйста, укажите его. Номер не будет использоваться для рекламных SMS рассылок."
                If cf.SetNumber(c_selected) Then
                    c_selected.Save()
                End If
            End If
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub btnAdd_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim ct As ClientType = e.ClickedItem.Tag
        ' The new client starts with ID 0 and the chosen type, and it becomes the selection only
        ' if Edit returns True.
        Dim cl As New Client(0, Nothing) With {.Type = ct.ID}

        If cl.Edit Then
            c_selected = cl
            If {1, 3, 5}.Contains(c_selected.Type) Then
                If c_selected.Phone = "" Then
                    Dim cf As New frmClientCheckNumber
                    cf.Label3.Text = "У выбранного клиента не указан контактный номер телефона. Пожалуйста, укажите его. Номер не будет использоваться для рекламных SMS рассылок."
                    If cf.SetNumber(c_selected) Then
                        c_selected.Save()
                    End If
                End If
            End If
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
End Class
