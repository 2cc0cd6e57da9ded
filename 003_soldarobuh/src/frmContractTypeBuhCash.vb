Imports soldaro.shop

''' <summary>
''' Settings of a cash-holding contract (accounting cash 147; cash in transit 146 and safe 144 use
''' it too): its title and the firm's account it belongs to.
''' </summary>
Public Class frmContractTypeBuhCash
    Private c_contract As Contract

    ''' <summary>
    ''' Only the title is copied in on save, but an account picked through the link goes straight
    ''' into the passed contract, so it stays changed in memory even when the dialog is closed
    ''' without saving.
    ''' </summary>
    Public Function Edit(c As Contract) As Boolean
        c_contract = c
        txtName.Text = c.Title
        RefreshRS()
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub RefreshRS()
        ' RS 0 means that no account is chosen yet.
        If c_contract.RS = 0 Then
            lnkRS.Text = "не выбрано"
        Else
            Dim rs As New OrganisationRS(c_contract.RS)
            ' The account is shown after its firm's name, by its own name or, when that is empty,
            ' by its number.
            lnkRS.Text = New Organisation(rs.Firm).Name & ", " & If(rs.Name = "", rs.Number, rs.Name)
        End If
    End Sub

    Private Sub lnkRS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim rs = New frmFirms().SelectRS()
        If rs IsNot Nothing Then
            c_contract.RS = rs.ID
            RefreshRS()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        c_contract.Title = txtName.Text
        ' A failed save keeps the dialog open so the user can retry or close it.
        If c_contract.Save() Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error("Не удалось сохранить изменения")
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class

''' <summary>
''' Adds no members: it behaves exactly like frmContractTypeBuhCash under its own type name.
''' </summary>
Public Class frmContractTypeCashTransit
    Inherits frmContractTypeBuhCash
End Class

Public Class frmContractTypeSafe
    Inherits frmContractTypeBuhCash
End Class
