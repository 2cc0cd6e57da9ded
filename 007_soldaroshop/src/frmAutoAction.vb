Imports lordetra.ui
Public Class frmAutoAction
    ''' <summary>
    ''' Action being edited. Edit assigns it, the link handlers write model, complectation and
    ''' contract into it as soon as a choice is made, and btnOK copies the remaining fields into it
    ''' before Save.
    ''' </summary>
    Private c_action As AutoActions


    ''' <summary>
    ''' Returns True only when btnOK saved successfully, because only that path sets DialogResult to
    ''' OK before closing.
    ''' </summary>
    Public Function Edit(ByVal a As AutoActions) As Boolean
        c_action = a
        LoadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' A complectation takes precedence and also shows its model's title and number. When both ids
    ''' are 0, the label keeps its previous text.
    ''' </summary>
    Private Sub RefreshModel()
        With c_action
            If .Complect <> 0 Then
                Dim cmp As New AutoComplects(.Complect, Nothing)
                Dim m As New AutoModels(cmp.Model, Nothing)
                lnkMarkModel.Text = m.Title & " " & m.Number & " / " & cmp.Title
            ElseIf .Model <> 0 Then
                Dim m As New AutoModels(.Model, Nothing)
                lnkMarkModel.Text = m.Title & " " & m.Number
            End If
        End With
    End Sub

    Private Sub RefreshContract()
        With c_action
            ' Combo index 0 means no contract. Otherwise the index is ReturnMode + 1, so
            ' ReturnMode 0 shows as index 1. btnOK reverses this with index - 1.
            If .RetContract = 0 Then
                lnkContract.Text = "договор не указан"
                cmbRetMode.SelectedIndex = 0
            Else
                Dim contractObj As New Contract(.RetContract, Nothing)
                lnkContract.Text = contractObj.GetDefinition().Name & " №" & contractObj.ID & _
                        If(contractObj.InNumber <> "", " (" & contractObj.InNumber & ")", "")
                cmbRetMode.SelectedIndex = .ReturnMode + 1
            End If
        End With
    End Sub

    Private Sub LoadInfo()
        With c_action
            txtTitle.Text = .Title
            ' Year 0 means no year is set. numYear still gets the current year so the disabled
            ' control holds a valid value.
            If .Year = 0 Then
                chkYear.Checked = False
                numYear.Value = Today.Year
            Else
                chkYear.Checked = True
                numYear.Value = .Year
            End If

            cmbDiscMode.SelectedIndex = .Mode
            numDiscValue.Value = .Sum

            ' Setting cmbRetMode's index here raises its SelectedIndexChanged when the index
            ' changes, which enables or disables the return sum and contract link.
            RefreshContract()

            RefreshModel()

            numRetSum.Value = .ReturnSumm

            calBegin.Value = .Begin
            calEnd.Value = .End
        End With
    End Sub

    Private Sub chkYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYear.CheckedChanged
        numYear.Enabled = chkYear.Checked
    End Sub

    Private Sub cmbRetMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRetMode.SelectedIndexChanged
        ' Return sum is editable for any mode except index 0 (no contract) and index 3.
        numRetSum.Enabled = cmbRetMode.SelectedIndex > 0 And cmbRetMode.SelectedIndex <> 3
        lnkContract.Enabled = cmbRetMode.SelectedIndex > 0
    End Sub

    Private Sub cmbDiscMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDiscMode.SelectedIndexChanged
        ' Discount mode index 2 disables the discount value.
        numDiscValue.Enabled = cmbDiscMode.SelectedIndex <> 2
    End Sub

    Private Sub lnkMarkModel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMarkModel.LinkClicked
        ' The selector starts from the current complectation if one is set, otherwise from the
        ' model id.
        Dim obj As Object = (New frmAutoComplectationSelect).SelectModelComplect(If(c_action.Complect > 0, c_action.Complect, c_action.Model))

        If Not obj Is Nothing Then
            ' Only one of Model/Complect is kept nonzero, so RefreshModel takes the matching
            ' branch.
            If TypeOf (obj) Is AutoComplects Then
                c_action.Model = 0
                c_action.Complect = obj.ID
            ElseIf TypeOf (obj) Is AutoModels Then
                c_action.Model = obj.ID
                c_action.Complect = 0
            End If

            RefreshModel()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_action
            .Title = txtTitle.Text
            If chkYear.Checked Then
                .Year = numYear.Value
            Else
                .Year = 0
            End If
            .Sum = numDiscValue.Value
            .Mode = cmbDiscMode.SelectedIndex
            .ReturnMode = cmbRetMode.SelectedIndex - 1
            .ReturnSumm = numRetSum.Value
            ' The short-date round trip drops the time. Begin becomes the start of its day and End
            ' becomes 23:59:59, so the whole end day is included; an end of 15:30 becomes 23:59:59
            ' that day.
            .Begin = CDate(calBegin.Value.ToShortDateString)
            .End = CDate(calEnd.Value.ToShortDateString & " 23:59:59")
            ' On failure the form stays open with the user's input intact.
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        Dim obj As Contract = (New frmSelectContract).SelectContract()

        If Not obj Is Nothing Then
            c_action.RetContract = obj.ID
            ' ReturnMode is taken from the combo first, because RefreshContract resets the combo
            ' to ReturnMode + 1 and would otherwise lose the user's selection.
            c_action.ReturnMode = cmbRetMode.SelectedIndex - 1
            RefreshContract()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens this form's help topic.
        soldaro.pos.Help.ShowTopic(6)
    End Sub
End Class
