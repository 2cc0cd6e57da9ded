' Edits a contract in a modal dialog. Edit stores the contract and an optional order, fills the
' controls through LoadInfo and returns True only when btnSave saved the contract and set
' DialogResult to OK. The firm link and the linkage link change the contract in memory and then
' refresh their labels, while the title is copied from its text box only on save. The contract's
' AfterPreSave event is handled here to run the discount query.
Imports lordetra.ui

Public Class frmContractTypeInDolg
    Private WithEvents c_cont As Contract
    Private c_ord As Order

    ''' <summary>
    ''' The form keeps the caller's contract object itself, so RS and DocumentLink changes stay on
    ''' it even when the dialog is closed without saving.
    ''' </summary>
    Public Function Edit(ByRef c As Contract, ByRef ord As Order) As Boolean

        c_cont = c
        c_ord = ord
        CtrlContractAttachments1.SetContract(c_cont)
        LoadInfo()

        Return (Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function
    Private Sub RefreshFirm()
        ' An RS of 0 means no account is chosen; otherwise the label shows the firm name and the
        ' account's name, or its number when the name is empty.
        If c_cont.RS = 0 Then
            lnkFirm.Text = "не выбрано"
        Else
            Dim rs As New OrganisationRS(c_cont.RS, Nothing)
            Dim c As New Organisation(rs.Firm, Nothing)
            lnkFirm.Text = c.Name & ", " & If(rs.Name = "", rs.Number, rs.Name)
        End If
    End Sub
    Private Sub RefreshLinkage()


        lnkAssign.Visible = True

        ' A given order with an unlinked contract offers linking, a positive DocumentLink offers
        ' unlinking with the linked order's ID and date, and any other case hides the link.
        If Not c_ord Is Nothing AndAlso c_cont.DocumentLink = 0 Then
            lnkAssign.Text = "Привязать к текущей реализации"
        ElseIf c_cont.DocumentLink > 0 Then
            Dim ord As New Order(c_cont.DocumentLink, Nothing)
            lnkAssign.Text = "Отвязать от реализации №" & ord.ID & " от " & ord.Date.ToShortDateString
        Else
            lnkAssign.Visible = False
        End If

        ' Dated payment entries are allowed only while the contract is linked.
        payGraph.CanDated = c_cont.DocumentLink > 0

    End Sub
    Private Sub LoadInfo()

        payGraph.SetContract(c_cont)

        disMain.Contract = c_cont
        CtrlBonus1.Contract = c_cont

        RefreshFirm()

        txtTitle.Text = c_cont.Title

        RefreshLinkage()

        ' The bonus tab is kept only when the right's value is exactly the string "True".
        If soldaro.pos.Rights.GetRight("bonus_view") <> "True" Then
            Me.tabPrimary.TabPages.Remove(Me.tapBonus)
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        With c_cont
            .Title = txtTitle.Text
            If .Save(Nothing) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить договор", Nothing)
            End If
        End With
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub lnkAssign_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAssign.LinkClicked
        ' These are the same tests as in RefreshLinkage, so the click does what the label offers.
        ' For example, with order 15 and DocumentLink 0, DocumentLink becomes 15 and the label
        ' switches to unlinking.
        If Not c_ord Is Nothing AndAlso c_cont.DocumentLink = 0 Then
            c_cont.DocumentLink = c_ord.ID
        ElseIf c_cont.DocumentLink > 0 Then
            c_cont.DocumentLink = 0
        End If

        RefreshLinkage()
    End Sub
    Private Sub c_cont_AfterPreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_cont.AfterPreSave
        ' The cancel flag is never set, so this handler never stops a save.
        c_cont.DiscountsQuery()
    End Sub
    Private Sub lnkFirm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        Dim frm As New frmFirms
        Dim rs As OrganisationRS = frm.SelectRS()
        ' Nothing from SelectRS leaves the account unchanged.
        If Not rs Is Nothing Then
            c_cont.RS = rs.ID
            RefreshFirm()
        End If
    End Sub
End Class
