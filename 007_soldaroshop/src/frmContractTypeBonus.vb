' Edits the bonus-related settings of one contract in a modal dialog. Edit stores the contract,
' LoadInfo fills the client link, balance, discounts control and three check boxes from the
' contract's extended values, and then the dialog is shown. The check box handlers write each
' change straight to the contract object in memory, and only the Save button persists them.
' Selecting the links tab lists the contracts that a stored procedure returns for this contract.
' Double-clicking a row configures that contract and reloads the list.
Imports DevExpress.Utils.Menu

Public Class frmContractTypeBonus
    Private WithEvents c_cont As Contract
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stays True until LoadInfo finishes, so assigning Checked while loading raises CheckedChanged
    ''' but the handlers exit before calling SetEx.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' Returns True only when Save succeeded and set DialogResult to OK. Closing any other way
    ''' returns False, but SetEx changes already made stay on the passed contract object.
    ''' </summary>
    Public Function Edit(ByVal c As Contract) As Boolean
        Me.c_cont = c
        LoadInfo()
        Return Me.ShowDialog(taa.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function


    Private Sub RefreshClient()
        Dim bcl As New Client(c_cont.Client)
        lnkClientOpen.Text = bcl.Name
    End Sub

    Private Sub RefreshBalance()
        lblBalance.Text = FormatNumber(c_cont.GetBalance, 2)

    End Sub
    Private Sub LoadInfo()
        RefreshClient()
        RefreshBalance()
        CtrlContractDiscounts1.Contract = c_cont
        chkLockMoney.Checked = c_cont.GetEx("lockmoney", False)
        chkLockOut.Checked = c_cont.GetEx("lockgoods", False)
        chkNotify.Checked = c_cont.GetEx("bonusnotify", False)
        c_loading = False
    End Sub

    Private Sub lnkClientOpen_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClientOpen.LinkClicked
        Dim bcl As New Client(c_cont.Client)
        If bcl.Edit() Then
            RefreshClient()
        End If

    End Sub

    Private Sub chkLockMoney_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockMoney.CheckedChanged
        If c_loading Then Exit Sub
        With c_cont
            .SetEx("lockmoney", chkLockMoney.Checked)
        End With
    End Sub

    Private Sub chkLockOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockOut.CheckedChanged
        If c_loading Then Exit Sub
        With c_cont
            .SetEx("lockgoods", chkLockOut.Checked)
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A failed save shows an error and leaves the dialog open, so the user can retry or close
        ' without saving.
        If c_cont.Save Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            taa.ui.UI.Error("Не удалось сохранить изменения")
        End If
    End Sub

    Private Sub chkNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotify.CheckedChanged
        If c_loading Then Exit Sub
        With c_cont
            .SetEx("bonusnotify", chkNotify.Checked)
        End With
    End Sub

    Private Sub tabPrimary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPrimary.SelectedIndexChanged
        If Me.tabPrimary.SelectedTab Is tapLinks Then
            ' A new contract is not queried, so the grid keeps whatever rows it already held.
            If c_cont.IsNew Then Exit Sub
            ' The contract ID is concatenated into the command text. Each result row must carry
            ' what Contract(sr) reads, plus the clName, cubBalance and pioBalance columns.
            Dim sr As soldaro.services.SessionReader = Program.Session.ExecuteReader("exec dbo.contract_bonuslinks " & c_cont.ID)
            ' Clearing before reading makes every visit to the tab a full reload instead of
            ' appending duplicates.
            grdLinks.DataRows.Clear()
            While sr.Read
                Dim cont As New Contract(sr)
                Dim dRow As Xceed.Grid.DataRow = grdLinks.DataRows.AddNew()
                ' The Tag keeps the ID so OpenContr can rebuild the contract from whichever cell
                ' was double-clicked.
                dRow.Tag = cont.ID
                dRow.Cells("contTitle").Value = cont.Title
                dRow.Cells("contID").Value = cont.ID
                dRow.Cells("contType").Value = cont.GetDefinition.Name
                dRow.Cells("contClient").Value = CStr(sr.Item("clName"))
                ' Null or zero balances leave the cell empty. For example, a cubBalance of -150
                ' shows -150 in OrangeRed, and 0 shows nothing.
                If Not IsDBNull(sr.Item("cubBalance")) Then
                    If sr.Item("cubBalance") <> 0 Then
                        dRow.Cells("contBalance").Value = CType(sr.Item("cubBalance"), Double)
                        If dRow.Cells("contBalance").Value < 0 Then CType(dRow.Cells("contBalance"), Xceed.Grid.Cell).ForeColor = Color.OrangeRed
                    End If
                End If
                If Not IsDBNull(sr.Item("pioBalance")) Then
                    If sr.Item("pioBalance") <> 0 Then
                        dRow.Cells("contFull").Value = CType(sr.Item("pioBalance"), Double)
                        If dRow.Cells("contFull").Value < 0 Then CType(dRow.Cells("contFull"), Xceed.Grid.Cell).ForeColor = Color.OrangeRed
                    End If
                End If

                dRow.EndEdit()
                dRow = Nothing
            End While
            sr.Close()
        End If
    End Sub

    Private Sub OpenContr(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick
        ' The sender is used late-bound here, and ParentRow.Tag is the ID stored when the row was
        ' filled.
        Dim cont As New Contract(CInt(sender.ParentRow.Tag))
        ' When Config returns True, the tab handler is called directly to re-run the query. It
        ' reloads only if the links tab is still the selected one.
        If cont.GetDefinition.Config(Nothing, cont) Then
            tabPrimary_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub
End Class
