' Lets the user edit a contract's title, bank account and recipient client in a modal dialog. Edit
' stores the contract, fills the controls and returns True only after a successful save. Each
' control writes straight into c_contract, and the two Refresh methods redraw the link labels from
' it.
Imports lordetra.ui

Public Class frmContractTypeSaldoClose
    Dim c_contract As Contract
    Public Function Edit(ByVal c As Contract) As Boolean
        ' c_contract must be set before LoadInfo, because every handler and Refresh method reads
        ' it.
        c_contract = c
        LoadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub RefreshFirm()
        ' An RS of 0 means no account is chosen; otherwise the account number is shown when its
        ' name is empty.
        If c_contract.RS = 0 Then
            lnkRS.Text = "не выбрано"
        Else
            Dim rs As OrganisationRS = New OrganisationRS(c_contract.RS)
            Dim obj As Organisation = New Organisation(rs.Firm)
            lnkRS.Text = obj.Name & ", " & If(rs.Name = "", rs.Number, rs.Name)
        End If
    End Sub
    Private Sub LoadInfo()
        ctrlDiscount.Contract = c_contract
        txtName.Text = c_contract.Title
        RefreshFirm()
        RefreshGetter()
    End Sub
    Private Sub lnkRS_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked
        Dim frm As frmFirms = New frmFirms()
        Dim rs As OrganisationRS = frm.SelectRS()
        If rs IsNot Nothing Then
            c_contract.RS = rs.ID
            RefreshFirm()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        c_contract.Title = txtName.Text
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_contract.Save() Then
            ' Setting OK here is what makes Edit return True.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось сохарнить изменения")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Edit then returns False, but edits already written to c_contract stay in that object.
        Me.Close()
    End Sub

    Private Sub RefreshGetter()
        ' A Getter of 0 or below shows the "same" label without loading a client.
        If c_contract.Getter > 0 Then
            Dim cl As Client = New Client(c_contract.Getter)
            lnkGetter.Text = cl.Name & " ИНН: " & cl.INN
        Else
            lnkGetter.Text = "Тот же"
        End If
    End Sub

    Private Sub lnkGetter_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetter.LinkClicked
        Dim frm As New frmClientList
        Dim c As Client = frm.SelectClient()
        If c IsNot Nothing Then
            c_contract.Getter = c.ID
            RefreshGetter()
        End If
    End Sub
End Class
