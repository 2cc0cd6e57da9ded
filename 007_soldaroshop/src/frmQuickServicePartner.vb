' A modal dialog edits a QuickServicePartners object. Edit stores the object, fills the controls
' through LoadInfo and shows the form, returning True only when a successful Save closes it with
' OK. The contract link and the cash-out button write Contract to the object at once, so Edit puts
' the old value back on cancel.
Imports System.Windows.Forms
Imports lordetra.ui
Imports soldaro.pos

Public Class frmQuickServicePartner

    Private c_partn As QuickServicePartners

    Public Function Edit(ByVal p As QuickServicePartners) As Boolean
        c_partn = p
        ' The contract is kept because the link and cash-out handlers change it on the object
        ' before OK is pressed.
        Dim oldContract = p.Contract
        LoadInfo()
        If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then Return True
        ' Only Contract needs restoring, since the other fields are copied back only in
        ' BtnOK_Click.
        c_partn.Contract = oldContract
        Return False
    End Function

    Private Sub LoadInfo()
        For Each t In {txtTitle, txtName, txtAddress}
            soldaro.services.TextServices.AddTextServices(t)
        Next

        With c_partn
            txtTitle.Text = .Title
            chkActive.Checked = .Active
            txtName.Text = .Name
            txtOGRN.Text = .OGRN
            txtAddress.Text = .Address
            txtPhone.Text = .Phone
            txtMail.Text = .Email
            txtWeb.Text = .Site

            RefreshCont()

        End With
    End Sub

    Private Sub RefreshCont()
        ' A positive value is loaded as a contract ID and shown as its definition name and number.
        ' Zero or less shows a fixed cash-out label.
        If c_partn.Contract > 0 Then
            Dim cont As New Contract(c_partn.Contract, Nothing)
            lnkCont.Text = cont.GetDefinition.Name & " №" & cont.ID
        Else
            lnkCont.Text = "Выдача из кассы"
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_partn
            .Title = txtTitle.Text
            .Active = chkActive.Checked
            .Name = txtName.Text
            .OGRN = txtOGRN.Text
            .Phone = txtPhone.Text
            .Email = txtMail.Text
            .Site = txtWeb.Text
            .Address = txtAddress.Text.Trim

            ' If the save fails, the dialog stays open with the error shown so the user can retry.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub LnkCont_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles lnkCont.Click

    End Sub

    Private Sub lnkCont_MouseUp(sender As Object, e As MouseEventArgs) Handles lnkCont.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim cont = (New frmSelectContract).SelectContract()
            ' Nothing means the selection was cancelled, so the contract stays unchanged.
            If Not (cont Is Nothing) Then
                c_partn.Contract = cont.ID
                RefreshCont()
            End If
        End If
    End Sub

    Private Sub BtnCashOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCashOut.Click
        ' Zero is the value that RefreshCont shows as the cash-out label.
        c_partn.Contract = 0
        RefreshCont()
    End Sub

End Class
