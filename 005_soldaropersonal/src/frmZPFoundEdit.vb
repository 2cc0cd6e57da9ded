' Edits one FinanceZP record in a modal dialog and writes the changes back into the same object.
' Edit keeps the record, fills the month list, and copies the record into the controls before
' showing the form. A year or month of zero means "not set" and maps to an unchecked box.
' btnOK_Click copies the controls back, saves, and closes with OK only if Save succeeds.
Imports taa.ui
Imports soldaro.pos

Public Class frmZPFoundEdit
    Private c_zpi As FinanceZP

    '''<summary>Редактирование</summary>
    Public Function Edit(ByVal zpi As FinanceZP) As Boolean
        ' c_zpi is shared with btnOK_Click, which writes the edited values into this same object.
        c_zpi = zpi
        ' The months must be loaded before LoadInfo, because selecting Month - 1 needs the twelve
        ' items: Month 3 selects index 2.
        LoadMonths()
        LoadInfo()
        Return ShowDialog() = DialogResult.OK
    End Function

    '''<summary>Нагрузка информации</summary>
    Private Sub LoadInfo()
        With c_zpi
            If .Year > 0 Then
                chkYear.Checked = True
                numYear.Value = .Year
            End If
            If .Month > 0 Then
                chkMonth.Checked = True
                cmbMonth.SelectedIndex = .Month - 1
            End If
            calBegin.Value = .Begin
            If .End <> Nothing Then
                calEnd.Checked = True
                calEnd.Value = .End
            Else
                calEnd.Checked = False
            End If
            numValue.Value = .Value
            ' Simple mode edits Value through numValue and drops the extra tab. Other modes hide
            ' numValue and place the definition's own editor in tapEx. If that editor is Nothing,
            ' the tab is removed.
            If .GetDefinition.EditMode = ZPFound.EditModes.Simple Then
                lblAutoInfo.Visible = False
                Label5.Visible = True
                numValue.Visible = True
                tabPrimary.TabPages.Remove(tapEx)
            Else
                numValue.Visible = False
                Dim ctrl As Control = .GetDefinition.CreateEditor(c_zpi)
                If ctrl IsNot Nothing Then
                    Label5.Visible = False
                    lblAutoInfo.Visible = False
                    tapEx.Controls.Add(ctrl)
                    ctrl.BackColor = Color.Transparent
                    ctrl.Dock = DockStyle.Fill
                Else
                    tabPrimary.TabPages.Remove(tapEx)
                End If
            End If
            txtComment.Text = .Comment
            ' Author is the key into ManagersService.Managers.
            lblAuthor.Text = ManagersService.Managers(.Author).Name
            lblDate.Text = .CreateDate
        End With
    End Sub

    '''<summary>Нагрузка моисяцев</summary>
    Private Sub LoadMonths()
        For i As Integer = 1 To 12
            cmbMonth.Items.Add(MonthName(i, False))
        Next
    End Sub

    Private Sub chkYear_CheckedChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles chkYear.CheckedChanged
        numYear.Enabled = chkYear.Checked
    End Sub

    Private Sub chkMonth_CheckedChanged(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles chkMonth.CheckedChanged
        cmbMonth.Enabled = chkMonth.Checked
    End Sub

    '''<summary>Обработка изменения информации</summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles btnOK.Click
        With c_zpi
            If chkYear.Checked Then .Year = numYear.Value Else .Year = 0
            ' The selected index maps back to a month number, so index 2 becomes Month 3. An
            ' unchecked box stores 0.
            If chkMonth.Checked Then .Month = cmbMonth.SelectedIndex + 1 Else .Month = 0
            .Begin = calBegin.Value
            If calEnd.Checked Then .End = calEnd.Value Else .End = Nothing
            ' Value is written only in Simple mode, because numValue is hidden in the other modes.
            If c_zpi.GetDefinition.EditMode = ZPFound.EditModes.Simple Then
                .Value = numValue.Value
            End If
            .Comment = txtComment.Text
            ' On failure the dialog stays open with an error. DialogResult is set only on success,
            ' so Edit returns True only after a successful Save.
            If .Save(Nothing) Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    Private Sub frmZPFoundEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
