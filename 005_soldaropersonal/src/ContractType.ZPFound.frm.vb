' Lets the user set which division or warehouse a contract is assigned to, and which settlement
' account (RS) it uses, in a modal dialog. Edit keeps the contract in c_cont and fills the two
' link labels through LoadInfo and RefreshRS. Picking a target copies RS and Client from another
' contract and then sets Assign. OK only closes the dialog after Assign is non-zero and Save
' succeeds, so Edit returns True only for a saved contract.
Imports soldaro.shop
Public Class frmContractTypeZPFound
    Private c_cont As Contract
    Public Function Edit(ByVal cont As Contract) As Boolean
        c_cont = cont
        LoadInfo()
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        ' Assign holds either a Devision ID or a Warehouse ID, with 0 meaning unset. The Devision
        ' lookup is tried first, so an ID that matches both is shown as a division.
        Dim tdv As Integer = c_cont.Assign
        If tdv = 0 Then
            lnkFirm.Text = "Не указано"
        Else
            Dim d As New Devision(tdv)
            ' A Devision ID of 0 means no division was found, so the value is read as a warehouse
            ' ID.
            If d.ID = 0 Then
                Dim w As New Warehouse(tdv)
                lnkFirm.Text = w.Name
            Else
                Dim w As New Warehouse(d.Warehouse)
                lnkFirm.Text = w.Name & " / " & d.Name
            End If
        End If
        RefreshRS()
    End Sub
    Private Sub lnkFirm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        ' The selector can return either a Devision or a Warehouse, and both are read through the
        ' same late-bound members.
        Dim tSObj = New frmDevisionSelect().SelectAny({"otdSaleContract > 0"})
        If tSObj IsNot Nothing Then
            If TypeOf tSObj Is Devision Then
                Dim w As New Warehouse(CInt(tSObj.Warehouse))
                With c_cont
                    .Title = w.Name & " / " & tSObj.Name
                    ' RS and Client come from the division's SaleContract, which overwrites any
                    ' account chosen earlier through lnkRS.
                    Dim c As New Contract(CType(tSObj, Devision).SaleContract)
                    .RS = c.RS
                    .Client = c.Client
                End With
            Else
                Dim w As Warehouse = tSObj
                Dim f As New frmSelectContract
                f.Text = "Укажите кассу"
                With f
                    .SetCondition("contType = 0") 'Касса
                    Dim c As Contract = .SelectContract
                    ' Cancelling the contract choice leaves c_cont completely unchanged.
                    If c Is Nothing Then Exit Sub
                    With c_cont
                        .Title = w.Name
                        .RS = c.RS
                        .Client = c.Client
                    End With
                End With
            End If
            ' Assign is set for both branches using whichever object's ID was selected.
            c_cont.Assign = tSObj.ID

            LoadInfo()
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If c_cont.Assign = 0 Then
            taa.ui.UI.Warning("Укажите подразделение")
            Return
        End If
        ' If Save fails, the dialog stays open, but the edits are still held in c_cont.
        If c_cont.Save() Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            taa.ui.UI.Alert("Не удалось сохранить договор")
        End If
    End Sub

    Private Sub RefreshRS()
        ' Any RS of zero or below shows the "not specified" text.
        If c_cont.RS > 0 Then
            Dim r As New OrganisationRS(c_cont.RS)
            Dim f As New Organisation(r.Firm)
            lnkRS.Text = f.Name & " / " & r.Name
        Else
            lnkRS.Text = "Не указан"
        End If
    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim r As OrganisationRS = New frmFirms().SelectRS
        If r IsNot Nothing Then
            c_cont.RS = r.ID
            RefreshRS()
        End If
    End Sub
End Class
