''' <summary>
''' Lets the user pick direct-order entries from a browser control and add them to a shop order,
''' shown as a modal dialog. Browse stores the order, points the browser at the order's contract (or
''' at contract 0 when the order has no items), keeps only rows with positive ioCount and opens the
''' dialog. The browser's InsertItem event then either adds one to a matching existing line or
''' builds a new line. The two checkboxes change the browser's contract and filter and reload it,
''' but only after Load has cleared the loading flag.
''' </summary>
Public Class frmDirectBrowser

    ''' <summary>
    ''' Order being edited. Browse sets it and every handler reads it, so Browse must run before any
    ''' event fires.
    ''' </summary>
    Private c_order As soldaro.shop.Order
    ''' <summary>
    ''' Stays True until the Load handler ends, so checkbox events raised during setup are ignored.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub Browse(ByVal ord As soldaro.shop.Order)
        c_order = ord

        Dim co As New soldaro.shop.Contract(c_order.Contract, Nothing)

        ' An order with no items gets contract 0, the same value the all-contracts checkbox sets
        ' when checked.
        If c_order.Items.Count = 0 Then
            browser.Contract = 0
        Else
            browser.Contract = c_order.Contract
        End If


        ' This is the same condition the ready-to-output checkbox applies when checked.
        browser.SetCondition("[ioCount] > 0")

        browser.ReloadItems()
        ShowDialog(pos.Program.PrimaryWindow)

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        browser.DoSearch(txtSearch.Text)
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter in the search box runs the search and is marked handled so the key goes no
        ' further.
        If e.KeyChar = vbCr Then
            e.Handled = True
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub browser_InsertItem(ByVal de As DirectOrderEntry) Handles browser.InsertItem
        Dim oe As soldaro.shop.OrderEntry = Nothing
        ' Finds the first unmarked service line that already carries this entry's directid. A
        ' match means the entry was added before, so only its count grows by one.
        For Each i As soldaro.shop.OrderEntry In c_order.Items
            If i.GoodData.Type = soldaro.shop.Good.Types.service AndAlso i.GetEx("directid", 0) = de.ID And Not i.IsMarked Then
                oe = i : Exit For
            End If
        Next
        If Not oe Is Nothing Then
            oe.Count += 1
            c_order.ChangeItem(oe)
        Else
            ' The new line takes its good data, code and unit from this fixed good, and its name,
            ' article and prices from the direct entry. The stored directid is what lets later
            ' inserts find this line again.
            Dim gd As New soldaro.shop.GoodData(500019)
            oe = New soldaro.shop.OrderEntry
            With oe
                .SetEx("directid", de.ID)
                .SetEx("directorder", de.Order)
                .SetEx("vegid", de.GetEx("vegid", ""))
                .SetEx("is_marked", de.GetEx("is_maked", "False"))
                .Order = c_order.ID
                .Parent = c_order
                .GoodData = gd
                .Name = de.Name
                .Code = gd.Code
                .Art = de.Art
                .Count = 1
                .Ed = gd.Ed
                .PrintVisible = True
                .Visible = True
                .Price = de.Price
                .SalePrice = de.SalePrice
                .DiscountedPrice = de.PayPrice
                .PayCoeficent = 1
                .WHMove = False
            End With
            ' If CanAddItem rejects the line, nothing is added and no message is shown.
            If c_order.CanAddItem(oe) Then
                Dim do1 As New DirectOrder(de.Order, Nothing)
                ' A contract change is allowed only on an empty order. For example, an order on
                ' contract 5 that already has items, with an entry ordered on contract 7, shows
                ' the error and returns.
                If (c_order.Contract <> do1.Contract) Then
                    If (c_order.Items.Count > 0) Then
                        lordetra.ui.UI.Error(String.Format(
                            "Позиция была заказана на договор {0}, а реализация по договору {1} и уже содержит другой товар. Необходима пустая реализация.",
                            do1.Contract, c_order.Contract), Nothing)
                        Return
                    End If
                    Dim old_contract_id = c_order.Contract
                    Dim old_contract As New soldaro.shop.Contract(do1.Contract)
                    With c_order
                        .Contract = do1.Contract
                        ' If the save fails, the old contract is restored in memory, so the order
                        ' keeps its original contract.
                        If Not .Save() Then
                            .Contract = old_contract_id
                            lordetra.ui.UI.Error("Ошибка при смене договора", Nothing)
                            Return
                        End If
                    End With
                End If
                c_order.AddItem(oe)
            End If
        End If
    End Sub

    Private Sub chkAllContracts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllContracts.CheckedChanged
        If c_loading Then Return

        If chkAllContracts.Checked Then
            browser.Contract = 0
        Else
            browser.Contract = c_order.Contract
        End If


        browser.ReloadItems()
    End Sub

    Private Sub frmDirectBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checkbox is shown only to users who have the direct_crosscontract right.
        chkAllContracts.Visible = pos.Rights.GetRight("direct_crosscontract")
        c_loading = False
    End Sub

    Private Sub chkReadyToOutput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReadyToOutput.CheckedChanged
        If c_loading Then Return

        If chkReadyToOutput.Checked Then
            browser.SetCondition("[ioCount] > 0")
        Else
            ' An empty condition removes the ioCount filter.
            browser.SetCondition("")
        End If

        browser.ReloadItems()
    End Sub

    Private Sub chkReadyToOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReadyToOutput.Click

    End Sub

End Class
