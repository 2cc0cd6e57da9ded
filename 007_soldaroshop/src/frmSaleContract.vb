' Edits a Contract in a modal dialog: Edit copies the contract into the controls, shows the firm
' of its settlement account, and returns True only when Save succeeds. The save button validates
' through SetData, writes the title and dates back, and persists with Save. The docmode extra
' value is written to the contract as soon as the combo changes, while c_loading keeps the loading
' phase from triggering that write.
Imports lordetra.ui

Public Class frmSaleContract
    Private c_cont As Contract
    ''' <summary>
    ''' Stays True until Edit has filled the controls.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Function Edit(ByVal c As Contract) As Boolean
        c_cont = c
        LoadInfo()
        LoadRs()
        c_loading = False
        Return (ShowDialog(UI.PrimaryWindow) = DialogResult.OK)
    End Function


    Private Sub LoadInfo()
        With c_cont
            txtTitle.Text = .Title
            calDate.Value = .Date
            disPrimary.Contract = c_cont

            'Режим контракта
            If (.Client = 0) Then .Client = 100000

            'Документы
            If (.EndDate = Nothing) OrElse (.EndDate.Year >= 2099) Then
                ' Open-ended contracts carry a year of 2099 or later; SetData stores 01.01.2100
                ' when the box is unchecked.
                calEnd.Checked = False
            Else
                calEnd.Checked = True
                calEnd.Value = .EndDate
            End If
            If (.IsNew) Then
                ' New contracts default to docmode 1; existing ones lacking the value are set to
                ' 0.
                cmbDocsMode.SelectedIndex = 1
                .SetEx("docmode", 1)
            Else
                If (.GetEx("docmode", "") = "") Then
                    'Просто торг12 при максимальной совместимости
                    cmbDocsMode.SelectedIndex = 0
                    .SetEx("docmode", 0)
                Else 'По настройке
                    cmbDocsMode.SelectedIndex = CInt(.GetEx("docmode", 0))
                End If
            End If

        End With
    End Sub

    Private Sub cmbDocsMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDocsMode.SelectedIndexChanged
        If (c_loading) Then Return
        c_cont.SetEx("docmode", CStr(cmbDocsMode.SelectedIndex))
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub


    Private Function SetData() As Boolean
        If (txtTitle.Text = "") Then
            errProv.SetError(txtTitle, "Не указано наименование договора")
            Return False
        Else
            errProv.SetError(txtTitle, "")
        End If

        ' RS of 0 means no settlement account was chosen, which blocks saving.
        If (c_cont.RS = 0) Then
            errProv.SetError(lnkFirm, "Не указан расчетный счет для расчетов")
            Return False
        Else
            errProv.SetError(lnkFirm, "")
        End If

        With c_cont
            .Title = txtTitle.Text
            ' Signed contracts keep their date.
            If (Not .IsSigned) Then .Date = calDate.Value.ToShortDateString
            If (calEnd.Checked) Then .EndDate = calEnd.Value Else .EndDate = "01.01.2100"

        End With


        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If Not SetData() Then Return

        ' On failure the dialog stays open after the alert.
        If (c_cont.Save(Nothing)) Then
            DialogResult = DialogResult.OK
            Close()
        Else
            UI.Alert("Не удалось сохранить данные контракта", Nothing)
        End If
    End Sub

    Private Sub LoadRs()
        ' With RS 0 the label keeps its previous text.
        If (c_cont.RS > 0) Then
            Dim rs As New OrganisationRS(c_cont.RS, Nothing)
            Dim f As New Organisation(rs.Firm, Nothing)
            lnkFirm.Text = f.Name
        End If
    End Sub

    Private Sub lnkFirm_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
        Dim d As New frmFirms
        Dim rs As OrganisationRS

        ' When SelectRS returns Nothing, RS and the label stay unchanged.
        rs = d.SelectRS
        If (rs IsNot Nothing) Then
            c_cont.RS = rs.ID
            LoadRs()
        End If
    End Sub
End Class
