' Edits one credit program in a modal dialog. EditProgram stores the program, LoadInfo copies its
' fields and its "bonus…" extended values into the controls, and the dialog returns True only when
' OK passes validation and the save succeeds. btnOK_Click writes every control back onto the same
' object before saving. Choosing a bonus contract writes "bonuscontract" onto the program at once,
' so that value stays on the object even if the dialog is cancelled.
Imports taa.ui

''' <summary>
''' Программа кредитования
''' </summary>
Public Class frmCreditProgram
    ''' <summary>
    ''' Program being edited. EditProgram sets it before any other method reads it.
    ''' </summary>
    Private c_prog As CreditPrograms
    Public Function EditProgram(ByVal p As CreditPrograms) As Boolean
        c_prog = p
        LoadInfo()
        ' LoadInfo must run before ShowDialog because the controls are filled from c_prog.
        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadScope()
        For Each pti As PointType In (From pt As PointType In PointTypes Order By pt.Name)
            cmbScope.Items.Add(pti)
            If c_prog.Scope = pti.ID Then
                cmbScope.SelectedItem = pti
            End If
        Next
        ' If no point type's ID matches Scope, the first type in name order is selected, so saving
        ' replaces the old scope with that type's ID.
        If cmbScope.SelectedIndex = -1 Then
            cmbScope.SelectedIndex = 0
        End If
    End Sub

    Private Sub LoadInfo()
        With c_prog
            txtTitle.Text = .Title
            calBegin.Value = .Begin
            ' An unset end date means an open-ended program, shown by leaving calTill unchecked.
            If .End <> Nothing Then
                calTill.Value = .End
                calTill.Checked = True
            Else
                calTill.Checked = False
            End If
            numComission.Value = .Comission
            numMinPV.Value = .MinPercent
            numMaxSumm.Value = .MaxSumm
            Dim bm = .GetEx("bonusmode", "")
            ' Stored text "0" or empty maps to index 0, and "1" and "2" map to the same index. Any
            ' other value leaves the combo's selection unchanged.
            If bm = "" OrElse bm = "0" Then
                cmbBomusMode.SelectedIndex = 0
            ElseIf bm = "1" Then
                cmbBomusMode.SelectedIndex = 1
            ElseIf bm = "2" Then
                cmbBomusMode.SelectedIndex = 2
            End If
            ' A bonus value is loaded only when one is stored, otherwise the control keeps its
            ' current value.
            If .GetEx("bonusvalue", "") <> "" Then
                numBonusValue.Value = CDbl(.GetEx("bonusvalue", 0))
            End If
            RefreshBonusContract()
            LoadScope()
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the data is valid. Every check runs, so each failing control gets its own
    ''' error marker.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim rv As Boolean = False
        errprorv.Clear()
        If txtTitle.TextLength < 5 Then
            rv = True
            errprorv.SetError(txtTitle, "Не указано наименование программы")
        End If
        If numMaxSumm.Value = 0 Then
            rv = True
            errprorv.SetError(numMaxSumm, "Не указана максимальная сумма кредита")
        End If
        Dim c As New Contract(c_prog.Contract, Nothing)
        ' The program may not start before the date of the program's main contract.
        If calBegin.Value < c.Date Then
            rv = True
            errprorv.SetError(calBegin, "Дата начала дествия программы за пределами действия основного договора с банком")
        End If
        Return Not rv
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If CheckData() Then
            With c_prog
                .Title = txtTitle.Text
                .Begin = calBegin.Value
                If calTill.Checked Then
                    .End = calTill.Value
                Else
                    .End = Nothing
                End If
                .Comission = numComission.Value
                .MinPercent = numMinPV.Value
                .MaxSumm = numMaxSumm.Value
                ' PaymentOffset is reset to 0 on every save.
                .PaymentOffset = 0
                ' The mode is stored as its combo index in text, the same form that LoadInfo reads
                ' back.
                .SetEx("bonusmode", CStr(cmbBomusMode.SelectedIndex))
                .SetEx("bonusvalue", CStr(numBonusValue.Value))

                ' Scope becomes -1 when the selection is not a PointType.
                If TypeOf (cmbScope.SelectedItem) Is PointType Then
                    .Scope = cmbScope.SelectedItem.ID
                Else
                    .Scope = -1
                End If

                If .Save(Nothing) Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    UI.Error("Не удалось сохранить изменения из-за ошибки", Nothing)
                End If
            End With
        End If
    End Sub

    Private Sub cmbBomusMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBomusMode.SelectedIndexChanged
        ' The bonus value and bonus contract apply only to modes 1 and 2.
        numBonusValue.Enabled = cmbBomusMode.SelectedIndex > 0
        lnkBonusContract.Enabled = cmbBomusMode.SelectedIndex > 0
    End Sub

    Private Sub RefreshBonusContract()
        Dim cid As String = c_prog.GetEx("bonuscontract", "")
        If cid = "" Or cid = "0" Then
            lnkBonusContract.Text = "Не указан"
        Else
            Dim c As New Contract(CType(cid, Integer), Nothing)
            lnkBonusContract.Text = c.GetDefinition.Name & " №" & c.ID & " от " & c.Date.ToShortDateString
        End If

    End Sub

    Private Sub lnkBonusContract_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBonusContract.LinkClicked
        Dim c As Contract = New frmSelectContract().SelectContract
        If Not c Is Nothing Then
            ' The value is written to the program straight away, not when OK is pressed.
            c_prog.SetEx("bonuscontract", CType(c.ID, String))
            RefreshBonusContract()
        End If
    End Sub
End Class
