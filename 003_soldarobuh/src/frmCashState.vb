' Shows a grid of cash balances by firm and lets the user open a contract's movements from it. On
' load, the form joins every organisation ID into a comma-separated list, fills the firm combo,
' and fills the grid once through the buh_cashstate procedure. Changing the combo reloads the
' grid, but only after loading has finished. Double-clicking a grid cell opens the contract
' details window and closes this form.
Imports soldaro.pos
Imports soldaro.shop

Public Class frmCashState
    ''' <summary>
    ''' Stays True until the first load finishes, so the combo change event raised while the form is
    ''' being set up does not start a second query.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Comma-separated list of all organisation IDs built in Load; for example, IDs 3 and 7 give
    ''' "3,7".
    ''' </summary>
    Private c_firms As String = ""

    Private Sub LoadItems()
        Dim v_firm As String = "null"
        ' Only an index above 0 sends a single firm's ID; index 0 or no selection sends the whole
        ' c_firms list.
        If cmbFirm.SelectedIndex > 0 Then
            v_firm = cmbFirm.SelectedItem.ID
        Else
            v_firm = c_firms
        End If

        ' Single quotes are doubled so the value stays inside the SQL string literal; the callback
        ' rebuilds the grid from scratch each time it runs.
        Database.Session.ExecuteReader(String.Format("exec dbo.buh_cashstate '{0}'", Replace(v_firm, "'", "''")), Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                      If e.IsOk Then
                                                                                          ' BeginInit/EndInit wrap the clear and refill so the
                                                                                          ' grid is updated as one batch.
                                                                                          grdItems.BeginInit()
                                                                                          grdItems.DataRows.Clear()
                                                                                          Do While e.Read
                                                                                              Dim row As Xceed.Grid.DataRow
                                                                                              row = grdItems.DataRows.AddNew
                                                                                              ' The row Tag keeps the raw resID value alongside
                                                                                              ' the integer shown in the itmID cell.
                                                                                              row.Tag = e.Values("resID")
                                                                                              row.Cells("itmGroup").Value = CStr(e.Values("resGroup"))
                                                                                              row.Cells("itmFirm").Value = CStr(e.Values("resFirm"))
                                                                                              row.Cells("itmTitle").Value = CStr(e.Values("resDescription"))
                                                                                              row.Cells("itmID").Value = CInt(e.Values("resID"))
                                                                                              row.Cells("itmBalance").Value = CDbl(e.Values("resBalance"))
                                                                                              row.EndEdit()
                                                                                          Loop
                                                                                          grdItems.EndInit()
                                                                                      Else
                                                                                          taa.ui.UI.Error(Database.Session.LastException, Nothing)
                                                                                      End If
                                                                                  End Sub, 60)
    End Sub

    Private Sub frmCashState_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        services.ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmBalance")

        For Each org As shop.Organisation In shop.Organisation.GetOrgs(True, True)
            c_firms &= If(c_firms = "", "", ",") & org.ID
            cmbFirm.Items.Add(org)
        Next
        ' This assignment raises SelectedIndexChanged, which returns early because c_loading is
        ' still True.
        cmbFirm.SelectedIndex = 0

        ' Ensures the procedure receives a non-empty list when there are no organisations.
        If c_firms = "" Then c_firms = "-1"

        LoadItems()
        c_loading = False
    End Sub

    Private Sub cmbFirm_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFirm.SelectedIndexChanged
        If c_loading Then Exit Sub

        LoadItems()
    End Sub

    Private Sub OpenIO(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column12.DoubleClick
        ' Empty cells are ignored; otherwise the cell value is converted to an integer and used as
        ' the contract ID.
        If sender.Value Is Nothing Then
            Exit Sub
        End If
        Dim contract As soldaro.shop.Contract = New Contract(CInt(sender.Value), Nothing)

        Dim cd As frmContractDetails = New frmContractDetails()
        With cd
            .ShowMovings(contract)
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()

            Me.Close()
        End With
    End Sub
End Class
