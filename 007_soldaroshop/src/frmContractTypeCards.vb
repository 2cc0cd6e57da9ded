' Shows a dialog for editing one contract: its title, numbers, dates, linked settlement account,
' acquiring bank, a per-card-type commission grid and extra settings stored through GetEx/SetEx.
' EditContract loads the contract into the controls, then shows the form modally. The OK button
' validates, writes the controls and grid back into the contract, saves it and marks it signed.
' The c_loading flag keeps the document-mode handler from writing while LoadInfo fills the
' controls.
Imports lordetra.ui
Imports lordetra.services
Imports soldaro.store

Public Class frmContractTypeCards
    Private WithEvents c_contract As Contract
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so the SelectedIndex changes LoadInfo makes do not go
    ''' through cmbDocsMode_SelectedIndexChanged.
    ''' </summary>
    Private c_loading As Boolean = True


    ''' <summary>
    ''' Открываем карточку для указанного контракта
    ''' </summary>
    Public Function EditContract(c As Contract) As Boolean

        c_contract = c
        LoadInfo()
        c_loading = False
        ' Returns True only when btnOK_Click set DialogResult.OK, which happens after both Save
        ' and SetSigned succeed; Cancel or closing the window returns False.
        Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK

    End Function


    ''' <summary>
    ''' Обновление строки с названием организации и расчетного счета
    ''' </summary>
    Private Sub RefreshRS()
        ' An RS of 0 means no account is linked; otherwise the account is loaded by ID and its
        ' Firm gives the organisation name shown before the slash.
        If c_contract.RS = 0 Then
            lnkRS.Text = "не указан"
        Else
            Dim r As New OrganisationRS(c_contract.RS, Nothing)
            Dim f As New Organisation(r.Firm, Nothing)
            lnkRS.Text = f.Name & " / " & r.Name
        End If
    End Sub

    Private Sub RefreshBank()
        If c_contract.Client = 0 Then
            lnkBank.Text = "Не указан"
        Else
            Dim client As New Client(c_contract.Client, Nothing)
            lnkBank.Text = client.Name
        End If
    End Sub


    Private Sub LockIfOrders()

        ' Once the contract has any completed order, the bank, account and date can no longer be
        ' changed here, and Label12 is shown.
        Dim n As Integer = c_contract.GetCompletedOrdersCount()
        If n > 0 Then
            lnkBank.Enabled = False
            lnkRS.Enabled = False
            calDate.Enabled = False
            Me.Label12.Visible = True
        End If

    End Sub


    Private Sub SaveComissions()

        ' LoadInfo has already created this node, so a normal save takes the Else path: the old
        ' items are cleared and one item per grid row is written, with both values stored as
        ' attribute strings.
        If c_contract.Ex("data")("comissions") Is Nothing Then
            c_contract.Ex("data").AppendChild(c_contract.Ex.CreateElement("comissions"))
            Exit Sub
        Else
            c_contract.Ex("data")("comissions").InnerXml = ""
        End If
        For Each r As Xceed.Grid.DataRow In Me.grdCommission.DataRows
            Dim el As System.Xml.XmlElement = c_contract.Ex.CreateElement("item")
            el.SetAttribute("cardtype", CType(r.Cells("itmCardType").Value, String))
            el.SetAttribute("comission", CType(r.Cells("itmComission").Value, String))
            c_contract.Ex("data")("comissions").AppendChild(el)
        Next
    End Sub

    Private Sub LoadComissions()
        If c_contract.Ex("data")("comissions") Is Nothing Then
            c_contract.Ex("data").AppendChild(c_contract.Ex.CreateElement("comissions"))
            Exit Sub
        Else

            Me.grdCommission.DataRows.Clear()

            ' An empty commission attribute leaves the cell blank rather than failing in CDbl.
            For Each el As System.Xml.XmlElement In c_contract.Ex("data")("comissions")
                With Me.grdCommission.DataRows.AddNew
                    .Cells("itmCardType").Value = el.GetAttribute("cardtype")
                    If el.GetAttribute("comission") <> "" Then .Cells("itmComission").Value = CDbl(el.GetAttribute("comission"))
                    .EndEdit()
                End With
            Next
        End If

    End Sub


    Private Sub LoadInfo()
        Dim c As Contract = c_contract
        lblNumber.Text = c.ID
        txtTitle.Text = c.Title
        txtNumber.Text = c.InNumber
        calDate.Value = c.Date
        ' A missing end date leaves the picker unchecked, and btnOK_Click then stores Nothing
        ' again.
        If c.EndDate <> Nothing Then
            calEnd.Value = c.EndDate
        Else
            calEnd.Checked = False
        End If
        disPrimary.Contract = c_contract
        numComission.Value = CDec(c.GetEx("comission", 0))
        numPayOffset.Value = CDec(c.GetEx("payoffset", 0))
        txtTerminals.Text = c.GetEx("terminals", "")
        chkOnlyIntegrated.Checked = CBool(c.GetEx("integrated", False))
        RefreshRS()
        RefreshBank()
        LockIfOrders()
        LoadComissions()

        ' New contracts default to document mode 1. Existing contracts with no stored mode get 0,
        ' and that value is written back. These SetEx calls run while c_loading is still True.
        If c.IsNew Then
            Me.cmbDocsMode.SelectedIndex = 1
            c.SetEx("docmode", 1)
        Else
            If c.GetEx("docmode", "") = "" Then
                Me.cmbDocsMode.SelectedIndex = 0
                c.SetEx("docmode", 0)
            Else
                cmbDocsMode.SelectedIndex = CInt(c.GetEx("docmode", 0))
            End If

        End If


    End Sub

    Private Sub cmbDocsMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDocsMode.SelectedIndexChanged
        If c_loading Then Exit Sub
        c_contract.SetEx("docmode", Me.cmbDocsMode.SelectedIndex)
    End Sub


    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim form As New frmFirms
        Dim rs As OrganisationRS

        rs = form.SelectRS()
        If rs IsNot Nothing Then
            c_contract.RS = rs.ID
            RefreshRS()
        End If
    End Sub

    Private Sub lnkBank_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBank.LinkClicked
        Dim form As New frmClientList
        Dim c As Client

        c = form.SelectClient()
        If c IsNot Nothing Then
            c_contract.Client = c.ID
            RefreshBank()
        End If
    End Sub


    ''' <summary>
    ''' Updates the displayed ID when the contract raises Created.
    ''' </summary>
    Private Sub c_contract_Created(ByVal sender As Object) Handles c_contract.Created
        lblNumber.Text = c_contract.ID
    End Sub

    Private Function CheckData() As Boolean
        Dim hasError As Boolean = False
        errprov.Clear()
        ' A title must be at least three characters long; for example, "AB" (length 2) is
        ' rejected. All three checks run, so every missing field is flagged at once.
        If txtTitle.Text.Length <= 2 Then
            errprov.SetError(txtTitle, "Не указан номер договора с банком-эквайером")
            hasError = True
        End If
        If c_contract.RS = 0 Then
            errprov.SetError(lnkRS, "Не указан номер связанного расчетного счета")
            hasError = True
        End If
        If c_contract.Client = 0 Then
            errprov.SetError(lnkBank, "Не указан банк-эквайер")
            hasError = True
        End If
        Return Not hasError

    End Function
  

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Exit Sub

        ' Commissions are written into the contract's extra data before Save, so they are
        ' persisted in the same call.
        SaveComissions()

        With c_contract
            If calEnd.Checked Then
                .EndDate = calEnd.Value
            Else
                .EndDate = Nothing
            End If
            .Title = txtTitle.Text
            .Date = calDate.Value
            .InNumber = txtNumber.Text
            'Проверим подпись
            If .Signed = Nothing Then .Outputed = Now
            .SetEx("terminals", txtTerminals.Text)
            .SetEx("comission", numComission.Value)
            .SetEx("payoffset", numPayOffset.Value)
            .SetEx("integrated", chkOnlyIntegrated.Checked)


            ' If Save succeeds but SetSigned returns False, the dialog stays open without a
            ' message and EditContract will not return True.
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения в контракте", Nothing)
            Else

                If .SetSigned(True) Then
                    DialogResult = DialogResult.OK
                    Close()
                End If

            End If

        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub DeleteHandle_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp
        Dim cell As Xceed.Grid.Cell = CType(sender, Xceed.Grid.Cell)

        ' Delete only removes the row when the cell is not in edit mode, so Delete still works
        ' inside a cell editor.
        If cell.IsBeingEdited Then Return

        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            cell.ParentRow.Remove()
        End If
    End Sub

End Class
