' Modal editor for a balanced contract, opened through Edit, which copies the contract's fields
' into controls, shows the dialog and reports whether it closed with OK. The form keeps the
' contract in c_cont and writes changes straight into it. The link labels update the settlement
' account and client at once, while btnOK copies the text fields, date and "canorder" choice
' before saving. Users without the "Create" right see everything read-only and cannot confirm.
Imports lordetra.ui

Public Class frmContractTypeBalanced

#Region "Свойства"

    Private c_cont As soldaro.shop.Contract

#End Region

    Public Function Edit(ByVal cont As Contract) As Boolean

        c_cont = cont

        calDate.Value = c_cont.Date
        txtTitle.Text = c_cont.Title
        txtInNumber.Text = c_cont.InNumber
        ' The combo box index is the stored "canorder" value itself, so the items must stay in the
        ' order 0, 1, 2 to match the checks in ContractTypeBalanced.
        cmbMoves.SelectedIndex = c_cont.GetEx("canorder", 0)

        CtrlContractAttachments1.SetContract(c_cont)
        RefreshFirm()
        RefreshGetter()

        If pos.Rights.GetRight("contract_" & c_cont.Type) <> "Create" Then
            txtInNumber.ReadOnly = True
            calDate.Enabled = False
            txtTitle.ReadOnly = True
            lnkClient.Enabled = False
            lnkRS.Enabled = False
            cmbMoves.Enabled = False
            btnOK.Enabled = False
        End If

        ' Returns True only when btnOK succeeded and set DialogResult to OK; closing the form any
        ' other way yields False.
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function

#Region "Клиент и Расчетный счет"

    Private Sub RefreshFirm()

        If c_cont.RS = 0 Then

            lnkRS.Text = "не выбрано"

        Else

            Dim rs As New OrganisationRS(c_cont.RS)
            Dim f As New Organisation(rs.Firm)

            ' Shows the firm name followed by the account name, or the account number when the
            ' name is blank.
            lnkRS.Text = f.Name & ", " & If(rs.Name = "", rs.Number, rs.Name)

        End If

    End Sub

    Private Sub lnkRS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRS.LinkClicked

        Dim f As New frmFirms
        Dim rs As OrganisationRS = f.SelectRS
        ' Cancelling the picker leaves the contract unchanged.
        If rs Is Nothing Then Return

        c_cont.RS = rs.ID
        RefreshFirm()

    End Sub

    Private Sub RefreshGetter()

        If c_cont.Client > 0 Then
            Dim c As New Client(c_cont.Client)
            lnkClient.Text = c.Name & " ИНН: " & c.INN
        Else
            lnkClient.Text = "Не выбран"
        End If

    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked

        Dim f As New frmClientList
        Dim c As Client = f.SelectClient()
        If c Is Nothing Then Return

        c_cont.Client = c.ID
        ' The chosen client becomes both Client and Getter.
        c_cont.Getter = c.ID
        RefreshGetter()

    End Sub

#End Region

#Region "Функции формы"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        With c_cont

            .Title = txtTitle.Text
            .InNumber = txtInNumber.Text
            .Date = calDate.Value
            .Outputed = calDate.Value
            .SetEx("canorder", cmbMoves.SelectedIndex)

            ' The form closes with OK only after saving and, for a contract not yet signed, after
            ' signing it. If signing fails, the dialog stays open.
            If .Save Then
                If .Signed = Nothing Then
                    If .SetSigned(True) Then
                        DialogResult = windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    DialogResult = windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            Else
                UI.Error("Не удалось сохранить документ")
            End If

        End With

    End Sub

    Private Sub frmContractTypeBalanced_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

End Class
