''' <summary>
''' Return of unspent cash against a posted expense operation (type 6): the expense gives the cash
''' contract, the expense group and the person responsible.
''' </summary>
Public Class frmKKMOperationOutReturn
    ''' <summary>
    ''' WithEvents lets the operation's OnCompletedChanged event reapply the lock state.
    ''' </summary>
    Private WithEvents c_ko As KKMOperations
    Private c_loading As Boolean

    Public Function Edit(ko As KKMOperations) As Boolean
        c_ko = ko
        ' c_loading stops Values_Changed while the controls are filled; otherwise setting numSum
        ' would write the still-empty description and default date back into the operation.
        c_loading = True
        numSum.Value = CDec(ko.Sum)
        txtDescription.Text = ko.Description
        calDate.Value = ko.Date
        RefreshOut()
        RefreshLockState()
        c_loading = False
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub RefreshOut()
        ' An empty Link means that no expense is chosen yet.
        If c_ko.Link = Guid.Empty Then
            lnkOut.Text = "не выбрана"
        Else
            Dim o As New KKMOperations(c_ko.Link)
            lnkOut.Text = "№" & o.ID & " от " & o.Date.ToShortDateString & " на сумму " & FormatNumber(o.Sum, 2) & " (" & o.Description & ")"
        End If
    End Sub

    Private Sub RefreshLockState()
        ' An accepted operation cannot be edited or saved; un-accepting is offered only while it
        ' is not signed.
        Dim locked = c_ko.IsAccepted
        btnSave.Enabled = Not locked
        btnAccept.Visible = Not locked
        btnUnAccept.Visible = locked And Not c_ko.IsSigned
        lnkOut.Enabled = Not locked
        numSum.Enabled = Not locked
        txtDescription.ReadOnly = locked
        calDate.Enabled = Not locked
    End Sub

    Private Sub lnkOut_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOut.LinkClicked
        ' The chosen expense supplies the contract, DDS, manager and payment type, so the return
        ' carries the same values as the expense it returns.
        Dim o = New frmOutSelect().GetCashOut()
        If o Is Nothing Then Return
        With c_ko
            .Link = o.GUID
            .KKMContract = o.KKMContract
            .DDS = o.DDS
            .Manager = o.Manager
            .KKMPaymentType = o.KKMPaymentType
        End With
        RefreshOut()
    End Sub

    ''' <summary>
    ''' Each change writes all three fields back, so the operation always matches the controls.
    ''' </summary>
    Private Sub Values_Changed(sender As Object, e As EventArgs) Handles numSum.ValueChanged, txtDescription.TextChanged, calDate.ValueChanged
        If c_loading Then Return
        c_ko.Sum = numSum.Value
        c_ko.Description = txtDescription.Text
        c_ko.Date = calDate.Value
    End Sub

    Private Sub c_ko_OnCompletedChanged() Handles c_ko.OnCompletedChanged
        RefreshLockState()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Reading Value also takes in a number still being typed in the box, which may not yet
        ' have raised ValueChanged.
        c_ko.Sum = numSum.Value
        If c_ko.Save() Then
            DialogResult = DialogResult.OK
        Else
            taa.ui.UI.Error(Database.Session.LastException)
        End If
    End Sub
    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        c_ko.Sum = numSum.Value
        ' The lock state is not refreshed here; the OnCompletedChanged handler does that.
        c_ko.Complete()
    End Sub
    Private Sub btnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        c_ko.UnComplete()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
