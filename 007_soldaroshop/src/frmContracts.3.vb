' Fills the contract form's type menu, grouped type tree and Move To menu from ContractTypes, the
' Rights lookups and warehouse/devision rows, and writes slots of c_filter. LoadAssigns picks a
' query by the cont_assign right and passes each reader to LoadAssign, which builds the submenus.
' Clicking a submenu item rewrites contAssign for the selected contracts and reloads the list.
Imports lordetra.ui
Imports soldaro.pos

Partial Public Class frmContracts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites c_filter slot 9; slots 4 and 5 belong to SetFilter.
    ''' </summary>
    Public Sub SetCondition(c As String)
        c_filter(9) = c
    End Sub

    Private Sub BuildTypes()
        ' Each item keeps its ContractType in Tag; types applied to invoices get an extra
        ' bracketed label so they stand apart.
        For Each cti As ContractType In From i As ContractType In ContractTypes Order By i.Name
            mnuChangeType.DropDownItems.Add(cti.Name & If(cti.ContractApplication = ContractType.ContractApplications.caInvoices, "(поставщики)", "")).Tag = cti
        Next
        ' Shown only when the right is exactly the string True; any other value hides the menu.
        mnuChangeType.Visible = Rights.GetRight("cont_changetype") = "True"
        mnuPrint.Visible = Rights.GetRight("cont_printreestr") = "True"
    End Sub

    Private Sub BuildTypeTree()
        treeModes.BeginUpdate()
        Dim groups As New Specialized.StringCollection
        ' Collects distinct group names in ascending order, so root nodes come out sorted by
        ' group.
        For Each cti As ContractType In From i As ContractType In ContractTypes Order By i.Group
            If Not groups.Contains(cti.Group) Then groups.Add(cti.Group)
        Next
        For Each group As String In groups
            Dim root As New TreeNode(group)
            root.Tag = New GroupEntry(group)
            For Each t As ContractType In From i As ContractType In ContractTypes Where i.Group = group Order By i.Name
                ' A type is hidden only when its right is exactly False, so types without that
                ' value stay listed.
                If Rights.GetRight("contract_" & t.ID) <> "False" Then
                    root.Nodes.Add(New TreeNode(t.Name) With {.Tag = t})
                End If
            Next
            ' Groups whose types were all hidden get no root node.
            If root.Nodes.Count > 0 Then treeModes.Nodes.Add(root)
        Next
        treeModes.EndUpdate()
        treeModes.ExpandAll()
        If treeModes.Nodes.Count > 0 Then treeModes.Nodes(0).EnsureVisible()
    End Sub

    Private Sub LoadAssign(reader As soldaro.services.Session.ReaderArgs)
        Dim whid = -1, root As ToolStripMenuItem = Nothing
        While reader.Read
            ' A new warehouse item starts whenever whID changes, so rows of one warehouse must
            ' arrive consecutively.
            If whid <> reader("whID") Then
                whid = reader("whID")
                Dim wh As New Warehouse(reader)
                root = New ToolStripMenuItem(wh.Name) With {.Tag = wh}
                mnuMoveTo.DropDownItems.Add(root)

                AddHandler root.DropDownItemClicked,
                    Sub(sender As Object, e As ToolStripItemClickedEventArgs)
                        Dim ids As String = GetSelectedIDS()
                        If ids <> "" Then
                            If UI.Question("Вы действительно хотите сменить привязку выбранных договоров?", Nothing) Then
                                ' The Tag holds the Devision from its row; a Nothing tag writes
                                ' NULL into contAssign.
                                Dim dev As Devision = CType(e.ClickedItem.Tag, Devision)
                                Program.Session.Execute("update [dbo].[Contract] set [contAssign] = " & If(dev Is Nothing, "NULL", dev.ID) & " WHERE [contID] in (" & ids & ")", False, Nothing)
                                ' The list is reloaded only when the update raised no exception;
                                ' otherwise that exception is shown.
                                If Program.Session.LastException Is Nothing Then
                                    LoadContracts()
                                Else
                                    UI.Error(Program.Session.LastException, Nothing)
                                End If
                            End If
                        End If
                    End Sub
            End If
            ' Every row, including each warehouse's first, adds one devision sub-item under the
            ' current warehouse item.
            Dim otd As New Devision(reader)
            Dim item = root.DropDownItems.Add(otd.Name)
            item.Tag = otd
        End While
    End Sub

    Private Sub LoadAssigns()
        ' With no the menu is hidden, tome lists only the current devision's warehouse, and any
        ' lists all; other values leave it visible but empty.
        If Rights.GetRight("cont_assign") = "no" Then
            mnuMoveTo.Visible = False
        ElseIf Rights.GetRight("cont_assign") = "tome" Then
            Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on otdWarehouse = whID where [whID] = " & DevisionServices.CurrentDevision.Warehouse & " order by whName", AddressOf LoadAssign, 60)
        ElseIf Rights.GetRight("cont_assign") = "any" Then
            Program.Session.ExecuteReader("select * from [dbo].[Warehouse] inner join devision on otdWarehouse = whID order by whName", AddressOf LoadAssign, 60)
        End If
    End Sub

    Private Sub SetFilter()
        Select Case Rights.GetRight("cont_defassign")
            Case "dev"
                ' dev shows contracts assigned to the current devision or managed by the current
                ' manager.
                c_filter(5) = "((contAssign is not null and contAssign = " & DevisionServices.CurrentDevision.ID & ") or contManager = " & ManagersService.CurrentManager.ID & ")"
            Case "wh"
                ' wh also matches contracts assigned to the warehouse ID or to any devision of it;
                ' other right values leave slot 5 unchanged.
                c_filter(5) = "((contAssign is not null and (contAssign = " & DevisionServices.CurrentDevision.Warehouse & " or contAssign in (select otdID from [dbo].[Devision] where otdWarehouse = " & DevisionServices.CurrentDevision.Warehouse & "))) or (contManager = " & ManagersService.CurrentManager.ID & "))"
        End Select
        ' Slot 4 is always set, limiting the list to the IDs GetVisibleTypes returns.
        c_filter(4) = "contType in (" & ContractType.GetVisibleTypes & ")"
    End Sub

End Class
