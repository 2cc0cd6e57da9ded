' Gathers filter choices for a summary report of external documents and opens that report in a
' window. On load, the status and format boxes select their first entries, the organisation box is
' filled, and the contract types the user may see are grouped under three tree roots. Checking a
' node sets the same check on its direct children. On OK, the choices become four SQL condition
' strings, which mdlSQL.GetFilter merges into the report's "cond" parameter.
Imports soldaro.pos
Imports soldaro.shop
Imports soldaro.services
Imports taa.ui
Imports taa.ui.controls
Imports soldaro.device.client
Imports soldaro.exceed

Public Class frmExternalDocumentsTotals

    Private Sub BuildTypeTree()
        Dim g1 As New TreeNode("Реализация") With {.Tag = 0}
        Dim g2 As New TreeNode("Реализация (служебное)") With {.Tag = 2}
        Dim g3 As New TreeNode("Поставки") With {.Tag = 1}

        ' This first group takes every application value except supplies and service sales, so it
        ' also collects any other application type.
        For Each ct As ContractType In (From i As ContractType In ContractTypes Where i.ContractApplication <> ContractType.ContractApplications.Поставки And i.ContractApplication <> ContractType.ContractApplications.Реализация_Служебное Order By i.Name)
            ' A contract type is hidden only when its right string equals "False" exactly.
            If Rights.GetRight("contract_" & ct.ID) = "False" Then Continue For
            g1.Nodes.Add(New TreeNode(ct.Name) With {.Tag = ct})
        Next
        For Each ct As ContractType In (From i As ContractType In ContractTypes Where i.ContractApplication = ContractType.ContractApplications.Реализация_Служебное Order By i.Name)
            If Rights.GetRight("contract_" & ct.ID) = "False" Then Continue For
            g2.Nodes.Add(New TreeNode(ct.Name) With {.Tag = ct})
        Next
        For Each ct As ContractType In (From i As ContractType In ContractTypes Where i.ContractApplication = ContractType.ContractApplications.Поставки Order By i.Name)
            If Rights.GetRight("contract_" & ct.ID) = "False" Then Continue For
            g3.Nodes.Add(New TreeNode(ct.Name) With {.Tag = ct})
        Next


        treeModes.Nodes.AddRange(New TreeNode() {g1, g2, g3})

        treeModes.ExpandAll()
    End Sub

    Private Sub BuildOrgs()
        For Each org As Organisation In shop.Organisation.GetOrgs(True, True)
            cmbFirm.Items.Add(org)
        Next
        ' Index 0 must exist, so GetOrgs has to return at least one organisation.
        cmbFirm.SelectedIndex = 0
    End Sub

    Private Sub frmExternalDocumentsTotals_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbStatus.SelectedIndex = 0
        cmbFormat.SelectedIndex = 0
        BuildOrgs()
        BuildTypeTree()
    End Sub
    ''' <summary>
    ''' Setting a child's Checked raises AfterCheck again. While this flag is set, those nested
    ''' calls return at once, so only the direct children of the clicked node change.
    ''' </summary>
    Dim c_chevkbatch As Boolean = False
    Private Sub treeModes_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles treeModes.AfterCheck
        If c_chevkbatch Then Return
        c_chevkbatch = True
        Dim vals As Boolean = e.Node.Checked
        For Each node As TreeNode In e.Node.Nodes
            node.Checked = vals
        Next

        c_chevkbatch = False
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim filters() As String = {"", "", "", ""}
        ' Index 0 keeps applied documents and index 1 keeps unapplied ones. Any other index adds
        ' no status condition.
        Select Case cmbStatus.SelectedIndex
            Case 0
                filters(0) = "indApplyed is not null"
            Case 1
                filters(0) = "indApplyed is null"
            Case Else
                filters(0) = ""
        End Select
        ' Adding 23:59:59 to the end date keeps documents stamped during the last day. Both dates
        ' come from ToShortDateString, so their format follows the current culture.
        filters(1) = "indDate between '" & calBegin.Value.ToShortDateString & "' and '" & calEnd.Value.ToShortDateString & " 23:59:59'"

        ' SelectedItem is typed Object, so ID is resolved late-bound at run time.
        filters(2) = "orgID = " & cmbFirm.SelectedItem.ID

        Dim types1 As String = ""
        For Each g As TreeNode In treeModes.Nodes
            For Each d As TreeNode In g.Nodes
                ' Only second-level nodes are read, so a root's integer Tag is never used. For
                ' example, checked types 3 and 7 give "3,7".
                If d.Checked Then types1 &= If(types1 = "", "", ",") & d.Tag.ID
            Next
        Next
        If types1 <> "" Then
            filters(3) = "contType in (" & types1 & ")"
        Else
            UI.Warning("Укажите хотябы один вид договора, по которому необходимо сформировать сводку", Nothing)
            Exit Sub
        End If
        Me.Close()

        ' The form closes before the report loads, and DoEvents lets that close be processed
        ' first.
        Application.DoEvents()

        Dim frm As New services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("cond", mdlSQL.GetFilter(filters)))
        ' A format index other than 0 or 1 loads no report, but the window is still shown.
        Select Case cmbFormat.SelectedIndex
            Case 0
                frm.LoadReport(".\reports\repExternalDocumentsPivot.rpt", Database.Session, params)
            Case 1
                frm.LoadReport(".\reports\repExternalDocumentsPivotNDS.rpt", Database.Session, params)
        End Select

        frm.MdiParent = pos.Program.PrimaryWindow
        frm.Show()
    End Sub

End Class
