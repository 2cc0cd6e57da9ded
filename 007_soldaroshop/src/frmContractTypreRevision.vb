' Dialog that shows a contract's warehouse and division, its firm requisites and its balance, lets
' the user pick other requisites, and saves the contract. Edit stores the contract, fills the
' labels through LoadInfo and shows the form modally over the main window. It returns True only
' when btnSave saved the contract and set DialogResult to OK.
Imports soldaro.pos
Imports lordetra.ui

Public Class frmContractTypreRevision

    Private c_contract As Contract

    Public Function Edit(ByVal c As Contract) As Boolean

        c_contract = c

        LoadInfo()

        Return (ShowDialog(UI.PrimaryWindow) = DialogResult.OK)

    End Function

    Private Sub LoadInfo()

        ' Assign holds the division ID, and the division in turn names its warehouse.
        Dim d As New Devision(c_contract.Assign)
        Dim w As New Warehouse(d.Warehouse)

        Label2.Text = w.Name & " / " & d.Name

        RefreshFirm()


        Label4.Text = FormatNumber(c_contract.GetBalance, 2)


    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Close()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        With c_contract
            ' The contract title is overwritten with the warehouse / division text built in
            ' LoadInfo.
            .Title = Label2.Text
            ' If Save fails, the dialog stays open.
            If .Save Then

                DialogResult = Windows.Forms.DialogResult.OK
                Close()

            End If
        End With

    End Sub

    Private Sub RefreshFirm()

        ' RS 0 means no requisites are chosen. Otherwise the label shows the firm name and the
        ' requisites name, or their number when the name is empty.
        If c_contract.RS = 0 Then

            lnkFirm.Text = "не выбрано"

        Else

            Dim rs As New OrganisationRS(c_contract.RS)
            Dim firm As New Organisation(rs.Firm)

            lnkFirm.Text = firm.Name & ", " & If(rs.Name = "", rs.Number, rs.Name)

        End If

    End Sub

    Private Sub lnkFirm_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked

        Dim f As New frmFirms
        Dim rs As OrganisationRS

        ' Without the cont_withoutauth right, invoice and works contracts limit the list to firms
        ' the current SQL login holds a current ManagerAuthority entry for, or open firms owned by
        ' the current manager. Quotes in the manager name are doubled for the SQL literal.
        ' Realisation contracts get no filter.
        If Rights.GetRight("cont_withoutauth") = "False" Then
            Select Case c_contract.GetDefinition.ContractApplication

                Case ContractType.ContractApplications.caInvoices, ContractType.ContractApplications.caWorks

                    f.SetCondition("([orgID] in (select [mauFirm] from [dbo].[ManagerAuthority] where [mauManager] = suser_sname() and getdate() between [mauDate] and [mauEndDate])) or ([orgOwner] = '" & Replace(ManagersService.CurrentManager.FullName, "'", "''") & "') and (getdate() < [orgClosed] or [orgClosed] is null)")

                Case ContractType.ContractApplications.caRealisation

            End Select
        End If

        rs = f.SelectRS
        If Not rs Is Nothing Then

            Dim cFirm As New Organisation(rs.Firm)
            ' A firm flagged DiscardNew is refused with a warning, and the contract's RS stays
            ' unchanged.
            If cFirm.DiscardNew Then

                UI.Warning("Установлен запрет на формирование новых договоров по выбранному предприятию."): Exit Sub

            Else
                c_contract.RS = rs.ID
                RefreshFirm()

            End If

        End If

    End Sub

End Class
