' Runs a two-page wizard that creates a new incoming ware document for a client contract. The
' first page searches clients, and the second lists the chosen client's current invoice-type
' contracts or lets the user add one. A client picked by Enter, double-click or moving forward is
' stored in c_selectedclient, the add-contract menu is rebuilt, and the contracts are reloaded.
' Every path that settles on a contract ends in CreateInvoiceFor, which saves and opens the
' document and closes the form with OK. RefreshContractTypes must run before LoadContracts because
' the contract filter reads c_allowedcontracts.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports soldaro.services
Imports Xceed.Grid

Public Class frmCreateInvoice
    ''' <summary>
    ''' Condition slots passed to GetFilter: the search button sets slot 1, and nothing in this
    ''' class changes slot 0.
    ''' </summary>
    Private c_clientfilter() As String = {"", ""}
    Private c_selectedclient As Client
    ''' <summary>
    ''' Comma-separated IDs of the invoice-type contract types, rebuilt by RefreshContractTypes;
    ''' types 3 and 7 give "3, 7".
    ''' </summary>
    Private c_allowedcontracts As String = ""

    Private Sub LoadClients()
        Dim reader As SessionReader = Program.Session.ExecuteReader("select clID, clName, clType, clINN from Clients " _
                                                                & mdlSQL.GetFilter(c_clientfilter) _
                                                                & " order by clName", False, Nothing)
        grdClients.BeginInit()

        'Заполнение данными
        grdClients.DataRows.Clear()
        While reader.Read()
            Dim row As DataRow = grdClients.DataRows.AddNew()
            ' The client ID kept in the tag is what SetClientFromRow later reads back with CInt.
            row.Tag = reader.Item("clID")
            Dim cltype As ClientType = Program.ClientTypes.Item(CStr(reader.Item("clType")))
            row.Cells("clName").Value = CStr(reader.Item("clName"))
            row.Cells("clType").Value = cltype.Name
            row.Cells("clINN").Value = CStr(reader.Item("clINN"))
            row.EndEdit()
        End While
        reader.Close()

        grdClients.EndInit()
    End Sub

    Private Sub btnClSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClSearch.Click
        c_clientfilter(1) = mdlSQL.GetSearchConditionByMultyField(txtClientSearch.Text, "clname,clFullName,clINN")
        LoadClients()
        ' The Next button is enabled only when the search found at least one client, and focus
        ' moves to the results.
        If grdClients.DataRows.Count > 0 Then
            grdClients.Focus()
            wipClient.AllowNext = True
        Else
            wipClient.AllowNext = False
        End If
    End Sub

    Private Sub txtClientSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClientSearch.KeyPress
        ' Enter runs the search; marking the key handled stops the character from reaching the
        ' text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnClSearch.PerformClick()
        End If
    End Sub

    Private Sub frmCreateInvoice_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtClientSearch.Focus()
    End Sub

    Private Sub RefreshContractTypes()
        mnuAddContract.DropDownItems.Clear()
        c_allowedcontracts = ""

        For Each ct As ContractType In Program.ContractTypes
            If ct.ContractApplication = ContractType.ContractApplications.caInvoices Then
                With mnuAddContract.DropDownItems.Add(ct.Name)
                    .Tag = ct
                End With
                ' Only the first ID is added without a leading separator, so the list never starts
                ' with a comma.
                c_allowedcontracts &= If(c_allowedcontracts = "", "", ", ") & CStr(ct.ID)
            End If
        Next
    End Sub

    Private Sub LoadContracts()
        Dim conds(2) As String

        ' With no invoice types, "1 = 0" makes the query return nothing instead of building an
        ' empty "in ()" list.
        conds(0) = If(c_allowedcontracts = "", "1 = 0", "contType in (" & c_allowedcontracts & ")")
        conds(1) = "contClient = " & CStr(c_selectedclient.ID)
        ' A contract without an end date is treated as ending far in the future, so open-ended
        ' contracts stay listed; dated ones show only while their end is after now.
        conds(2) = "isnull(contEndDate, '01.01.2100') > getdate()"
        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from shop_ClientContracts " & mdlSQL.GetFilter(conds), False, Nothing)
        grdContracts.BeginInit()

        grdContracts.DataRows.Clear()
        While reader.Read()
            Dim cont As Contract

            cont = New Contract(reader)
            ' The type is checked again through the contract's own definition, so only invoice
            ' contracts get rows, each tagged with its Contract object.
            If cont.GetDefinition().ContractApplication = ContractType.ContractApplications.caInvoices Then
                With grdContracts.DataRows.AddNew()
                    .Tag = cont
                    .Cells("contNumber").Value = CStr(reader.Item("contID"))
                    .Cells("contDate").Value = CDate(reader.Item("contDate"))
                    ' A null end date leaves the "till" cell blank.
                    If Not IsDBNull(reader.Item("contEndDate")) Then _
                        .Cells("contTill").Value = CDate(reader.Item("contEndDate"))
                    .Cells("contType").Value = Program.ContractTypes(CStr(reader.Item("contType"))).Name
                    .Cells("contFirm").Value = CStr(reader.Item("orgName"))

                    .EndEdit()
                End With
            End If
        End While
        reader.Close()

        grdContracts.EndInit()
    End Sub

    Private Sub SetClientFromRow(ByVal r As DataRow)
        ' Rebuilds the selected client from the row tag, then refreshes the types before loading
        ' contracts, since LoadContracts depends on c_allowedcontracts.
        c_selectedclient = New Client(CInt(r.Tag), Nothing)
        grdContracts.Focus()
        RefreshContractTypes()
        LoadContracts()
    End Sub

    Private Sub MeasureClientAction(ByVal r As DataRow)
        SetClientFromRow(r)
        wizPrimary.SelectedPage = wipContracts
    End Sub

    ''' <summary>
    ''' With Option Strict Off, sender.ParentRow is resolved at run time from the grid cell that
    ''' raised the event.
    ''' </summary>
    Private Sub SelectClientHandle(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles celldataRowTemplate1Column1.KeyPress, celldataRowTemplate1Column11.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            MeasureClientAction(sender.ParentRow)
        End If
    End Sub

    Private Sub SelectClientMouseHandler(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles celldataRowTemplate1Column1.DoubleClick
        MeasureClientAction(sender.ParentRow)
    End Sub

    Private Sub wipClient_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) _
    Handles wipClient.PageValidating
        ' Leaving the client page without a selected row is refused; otherwise the contract list
        ' is reloaded for the selected row.
        If grdClients.SelectedRows.Count = 0 Then
            e.Valid = False
        Else
            SetClientFromRow(grdClients.SelectedRows.Item(0))
        End If
    End Sub

    Private Sub mnuAddContract_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuAddContract.DropDownItemClicked
        Dim ct As ContractType = e.ClickedItem.Tag
        ' A new contract with ID 0 is set to the selected client and the clicked type, and its
        ' title includes the current year.
        Dim cont As New Contract(0, Nothing)
        With cont
            .Client = c_selectedclient.ID
            .Type = ct.ID
            .Title = "Договор поставки " & CStr(Today.Year)
            ' Types that can be configured go through Config instead of a plain Save; the document
            ' is created only when either one returns True.
            If ct.CanConfig Then
                If ct.Config(Nothing, cont) Then CreateInvoiceFor(cont)
            Else
                If .Save(Nothing) Then CreateInvoiceFor(cont)
            End If
        End With
    End Sub

    Private Sub CreateInvoiceFor(ByVal cont As Contract)
        Dim doc As New WareDocument(0, Nothing)
        With doc
            .Client = cont.Client
            .Contract = cont.ID

            ' After a successful save, the OK result tells wipContracts_PageValidating that the
            ' document was made.
            If .Save(Nothing) Then
                .OpenMe()
                DialogResult = DialogResult.OK
                Close()
            Else
                lordetra.ui.UI.Error("Не удалось сохранить изменения в новом приходном документе", Nothing)
            End If
        End With
    End Sub

    Private Sub SelectContByMouse(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, _
            celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick
        Dim cont As Contract = sender.ParentRow.Tag
        CreateInvoiceFor(cont)
    End Sub

    Private Sub wipContracts_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContracts.PageValidating
        ' Going back is never blocked; only moving forward needs a selected contract.
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If grdContracts.SelectedRows.Count = 0 Then
                lordetra.ui.UI.Warning("Создайте договор, на основании которого сформировано поступление", Nothing)
                e.Valid = False
            Else
                Dim cont As Contract = grdContracts.SelectedRows.Item(0).Tag

                CreateInvoiceFor(cont)
                ' A failed save leaves DialogResult unset, so the wizard stays on the contracts
                ' page.
                If DialogResult <> DialogResult.OK Then e.Valid = False
            End If
        End If
    End Sub
End Class
