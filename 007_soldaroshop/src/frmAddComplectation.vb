' Dialog for editing a car complectation record, either an existing one passed to Edit or a new
' one that CreateComplectation saves before showing the form. Both entry points bind the same
' record to two settings controls, ctrlSettings with argument 0 and ctrlComplect with argument 1.
' Change events from those controls rebuild the description text from selected parameter values.
' The OK button validates the fields, copies them back into the record and saves it, and the
' dialog closes with OK only if that save succeeds.
Imports soldaro.pos
Public Class frmAddComplectation

    Private c_compl As AutoComplects

    Public Function Edit(ByVal compl As AutoComplects) As Boolean
        c_compl = compl
        ' The right must equal the string "True" exactly; any other value makes the name read-only
        ' and disables price and active editing.
        txtName.ReadOnly = Rights.GetRight("auto_price_change") <> "True"
        numSalePrice.Enabled = Rights.GetRight("auto_price_change") = "True"
        chkActive.Enabled = Rights.GetRight("auto_price_change") = "True"

        With c_compl
            ' Refreshing the model link first needs c_compl already set, which happened just
            ' above.
            RefreshCarModel()
            txtName.Text = .Title
            txtFull.Text = .FullTitle
            numSalePrice.Value = .SalePrice
            txtDescription.Text = .Description
            chkActive.Checked = .Active
            ctrlSettings.EditSettings(c_compl, 0)
            ctrlComplect.EditSettings(c_compl, 1)
        End With
        If ShowDialog(taa.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then Return True Else Return False
    End Function

    Public Function CreateComplectation(ByVal mdl As AutoModels) As AutoComplects
        ' The new record is stored immediately so the settings controls below receive a record
        ' that already exists in storage.
        c_compl = New AutoComplects

        ' Cancel is disabled because the record has already been saved at this point.
        btnCancel.Enabled = False

        With c_compl
            .Model = mdl.ID
            chkActive.Checked = .Active
            ' On a failed save the error is shown and Nothing is returned without opening the
            ' dialog.
            If Not .Save Then
                taa.ui.UI.Error(Program.Session.LastException)
                Return Nothing
            End If
        End With

        ctrlSettings.EditSettings(c_compl, 0)
        ctrlComplect.EditSettings(c_compl, 1)

        ' Both branches return the record, which was already saved above.
        If ShowDialog(taa.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_compl
        Else
            Return c_compl
        End If
    End Function

    Private Sub RefreshCarModel()
        If c_compl.CarModification > 0 Then
            Dim m As New soldaro.pos.CarModification(c_compl.CarModification)
            lnkModel.Text = m.Title
        Else
            lnkModel.Text = "Не выбрана"
        End If
    End Sub

    Private Function CheckData() As Boolean
        Dim err As Boolean = False
        ' Each failed check sets its own error marker, so all invalid fields are flagged in one
        ' pass rather than only the first.
        If txtName.Text.Trim = "" Then
            err = True
            errProv.SetError(txtName, "Укажите наименование комплектации")
        End If
        If txtFull.Text.Trim = "" Then
            err = True
            errProv.SetError(txtFull, "Укажите полное (для клиентов) наименование комплектации")
        End If
        ' Any price below 250000 is rejected.
        If numSalePrice.Value < 250000 Then
            err = True
            errProv.SetError(numSalePrice, "Не указана текущая розничная цена")
        End If
        Return Not err
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Exit Sub
        With c_compl
            .Title = txtName.Text.Trim
            .FullTitle = txtFull.Text.Trim
            .SalePrice = numSalePrice.Value
            .Active = chkActive.Checked
            If .Save Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                taa.ui.UI.Error("Не удалось сохранить изменения")
            End If
        End With
    End Sub

    ''' <summary>
    ''' CStr follows the current culture, so a comma decimal separator is turned into a dot, e.g.
    ''' 1.6 formatted as "1,6" becomes "1.6".
    ''' </summary>
    Private Function GetDotedNumber(ByVal src As Double) As String
        Dim res As String = CStr(src)
        res = res.Replace(",", ".")
        Return res
    End Function

    Private Sub RefreshDescription()
        Dim desc As String = ""
        Dim eng_volume As String = ctrlSettings.GetValue(39)
        ' Parameter 39 is divided by 1000 and rounded to one decimal, e.g. "1598" gives 1.598,
        ' then 1.6, then "1.6"; an empty value yields "0".
        desc = GetDotedNumber(Math.Round(CDbl(IIf(eng_volume = "", 0, eng_volume)) / 1000, 1, MidpointRounding.AwayFromZero))

        Dim eng_m As String = ctrlSettings.GetValue(38)

        Dim eng_khod As String = ctrlSettings.GetValue(90)
        If eng_khod <> "" Then desc = desc & " / " & eng_khod & " кл."

        ' The first character of parameter 38 is lowercased, and parameter 41 follows it inside
        ' the brackets.
        desc = desc & " (" & Mid(eng_m, 1, 1).ToLower() & Mid(eng_m, 2) & ", " & ctrlSettings.GetValue(41) & " л.с.)"
        desc = desc & " " & ctrlSettings.GetValue(45)

        ' The abbreviation is appended directly after parameter 45 with no space; any other value
        ' adds nothing.
        Select Case ctrlSettings.GetValue(44)
            Case "Механическая"
                desc = desc & "МТ"
            Case "Автоматическая"
                desc = desc & "АТ"
            Case "Роботизированная"
                desc = desc & "АМТ"
        End Select
        Dim privod As String = ctrlSettings.GetValue(46)
        desc = desc & " (" & Mid(privod, 1, 1).ToLower() & Mid(privod, 2) & " привод)"

        Dim mkpp As String = ctrlComplect.GetValue(87)
        ' Parameter 87 is appended only when it is neither empty nor "Нет".
        If ((mkpp <> "") And (mkpp <> "Нет")) Then desc = desc & " " & Mid(mkpp, 1, 1).ToLower() & Mid(mkpp, 2)

        c_compl.Description = desc
        txtDescription.Text = desc
    End Sub

    Private Sub ctrlSettings_ValueChanged(ByVal v As soldaro.shop.AutoSettingsValues) Handles ctrlSettings.ValueChanged
        ' Only these parameters feed the description, so changes to others skip the rebuild.
        If New Integer() {38, 39, 41, 45, 46, 44, 90}.Contains(v.Param) Then
            RefreshDescription()
        End If
    End Sub

    Private Sub ctrlComplect_ValueChanged(ByVal v As soldaro.shop.AutoSettingsValues) Handles ctrlComplect.ValueChanged
        If New Integer() {87}.Contains(v.Param) Then
            RefreshDescription()
        End If
    End Sub

    ''' <summary>
    ''' Bulk value changes rebuild the description unconditionally.
    ''' </summary>
    Private Sub ctrlSettings_ValuesChanged() Handles ctrlSettings.ValuesChanged
        RefreshDescription()
    End Sub

    Private Sub ctrlComplect_ValuesChanged() Handles ctrlComplect.ValuesChanged
        RefreshDescription()
    End Sub

    Private Sub lnkModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkModel.Click
        Dim mf As New soldaro.pos.frmModelSelect
        Dim r As Object = mf.SelectModification
        ' When the selector returns Nothing, the current modification is left unchanged.
        If r IsNot Nothing Then
            c_compl.CarModification = r.ID
            RefreshCarModel()
        End If

    End Sub
End Class
