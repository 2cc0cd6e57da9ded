' Dialog for editing one Cars object. Edit stores the car, prepares the number and VIN boxes,
' fills the form through LoadInfo, then shows it modally. Each user change is turned into a
' history SQL statement and queued in c_batch through AddChange. A model pick is logged right
' away; the other fields are logged when OK is pressed. btnOK validates with SetData, copies the
' field values into the car, appends the car's SaveSQL last and runs the whole batch in one
' ExecuteCollection call. If any order already references the car, Lock restricts editing unless
' the user holds the car_change right.
Imports soldaro.services
Public Class frmAutomobile

    Dim c_loading As Boolean = True
    Private WithEvents c_car As Cars
    Dim c_batch As New Specialized.StringCollection

    ''' <summary>
    ''' Returns True only when btnOK saved the batch and closed with OK. c_car must be set before
    ''' LoadInfo, because every loading step reads it.
    ''' </summary>
    Public Function Edit(auto As Cars) As Boolean
        c_car = auto
        GosNumberTextbox(txtGosNumber)
        VinTextbox(txtVIN)
        LoadInfo()
        c_loading = False
        Return (Me.ShowDialog() = DialogResult.OK)
    End Function

    Private Sub LoadDocNameHistory()
        txtDocName.Properties.Items.Clear()
        ' Suggests the document names already used by cars of the same model. The list is cleared
        ' first so repeated calls do not add duplicates, and items are added only when the reader
        ' reports IsOk.
        Program.Session.ExecuteReader("select distinct carDocName from [dbo].[Cars] " _
                                       & "where carModel = " & c_car.Model & " " _
                                       & "order by carDocName", _
                                       Sub(e As soldaro.services.Session.ReaderArgs)
                                           If e.IsOk Then
                                               Do While e.Reader.Read
                                                   txtDocName.Properties.Items.Add(e.Reader("carDocName"))
                                               Loop
                                           End If
                                       End Sub, 60)
    End Sub

    ''' <summary>
    ''' Unless the right returns exactly the string "True", this locks only fields that already hold
    ''' a value. A number that is set becomes read-only and the unlink link appears. A VIN is locked
    ''' only when ValidateVIN accepts it. Fuel and gearbox are disabled only when their selected ID
    ''' is above 0, so an unset value can still be chosen. The model link and the year are always
    ''' disabled.
    ''' </summary>
    Private Sub Lock()
        If Rights.GetRight("car_change") = "True" Then Return 'Права позволяют редактировать
        If txtGosNumber.Text <> "" Then
            txtGosNumber.ReadOnly = True
            lnkSelled.Visible = True
        End If
        If (txtVIN.Text <> "") AndAlso ValidateVIN(txtVIN.Text) Then txtVIN.ReadOnly = True
        If txtDocName.Text <> "" Then txtDocName.ReadOnly = True
        lnkModel.Enabled = False
        numYear.Enabled = False
        If cmbFuel.SelectedItem.ID > 0 Then cmbFuel.Enabled = False
        If cmbKPP.SelectedItem.ID > 0 Then cmbKPP.Enabled = False
    End Sub

    ''' <summary>
    ''' The combos are filled before the values are assigned. If the stored fuel or gearbox ID
    ''' matches no item, index 0 is selected.
    ''' </summary>
    Private Sub LoadInfo()
        CtrlHistory1.setObject(c_car.GUID)
        For Each f In CarFuel.GetFuels
            cmbFuel.Items.Add(f)
            If f.ID = c_car.Fuel Then cmbFuel.SelectedItem = f
        Next
        If cmbFuel.SelectedIndex = -1 Then cmbFuel.SelectedIndex = 0

        For Each k In CarKPP.GetKPPs
            cmbKPP.Items.Add(k)
            If k.ID = c_car.KPP Then cmbKPP.SelectedItem = k
        Next
        If cmbKPP.SelectedIndex = -1 Then cmbKPP.SelectedIndex = 0

        LoadDocNameHistory()

        With c_car
            txtGosNumber.Text = c_car.GosNumber
            txtVIN.Text = c_car.VIN
            numYear.Value = c_car.Year
            lnkModel.Text = .Title
            txtDocName.Text = .DocName
            txtComment.Text = .Description
            chkActive.Checked = .Active
        End With

        Dim c As Integer = Program.Session.ExecuteScalar("select count(*) from Orders where ordCar = " & c_car.ID, False, Nothing)
        ' When the count is above 0, Lock decides whether lnkSelled is visible and the method
        ' returns. With a count of 0 the link is hidden and every field stays editable.
        If c > 0 Then Lock() : Return 'Еcли автомобиль встречается хотя бы в одном ордере

        lnkSelled.Visible = False
    End Sub

    Private Sub txtGosNumber_TextChanged(sender As Object, e As EventArgs) Handles txtGosNumber.TextChanged
        ' Gives live feedback while typing; the same check is enforced again in SetData.
        If CheckGosNumber(txtGosNumber.Text) Then
            With lblNumberValidate
                .ForeColor = SystemColors.ControlText
                .Text = "OK"
            End With
        Else
            With lblNumberValidate
                .ForeColor = Color.OrangeRed
                .Text = "Не верный формат номера"
            End With
        End If
    End Sub

    Private Sub txtVIN_TextChanged(sender As Object, e As EventArgs) Handles txtVIN.TextChanged
        ' Shows the current VIN length as a character counter.
        Label1.Text = txtVIN.Text.Length
    End Sub

    Private Sub lnkModel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkModel.LinkClicked
        Dim ms As New frmModelSelect
        ' Preselects the car's current modification in the picker, but only when one is set.
        If c_car.Modification > 0 Then ms.ctrlModel.SetModification(c_car.Modification)
        Dim c As Object = ms.SelectModification()
        ' If the picker returns Nothing, the car and the link stay unchanged. Otherwise the car's
        ' five model IDs and title are written at once rather than on OK. The change is logged
        ' with the old link text as the previous value.
        If c IsNot Nothing Then
            With c_car
                .Modification = c.ID
                .Title = c.ToString
                .Variation = ms.ctrlModel.SelectedVariation.ID
                .Model = ms.ctrlModel.SelectedModel.ID
                .Mark = ms.ctrlModel.SelectedMark.ID
            End With
            AddChange("Модель", lnkModel.Text, c.ToString, True)
            lnkModel.Text = c.ToString
        End If
    End Sub

    ''' <summary>
    ''' Runs every check instead of stopping at the first, so the error provider marks all problems
    ''' together. Duplicate checks exclude the car's own carID and double single quotes. The marker
    ''' "ОТСУТСТВУЕТ" skips the VIN duplicate check, so several cars may share it. At least one of
    ''' VIN or number is required, and the year 1900 is rejected. Nothing is written to the car
    ''' here.
    ''' </summary>
    Private Function SetData() As Boolean
        errProv.Clear()
        Dim err As Boolean = False
        If (txtGosNumber.Text <> "") And (Not CheckGosNumber(txtGosNumber.Text)) Then
            errProv.SetError(txtGosNumber, "Не верный формат регистрационного номера автомобиля") : err = True
        End If
        If txtGosNumber.Text <> "" Then
            Dim cc As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[Cars] where [carGosNumber] = '" & txtGosNumber.Text.Replace("'", "''") & "' and carID <> " & c_car.ID, False, Nothing)
            If cc > 0 Then
                errProv.SetError(txtGosNumber, "Гос.номер уже зарегистрирован для другого автомобиля") : err = True
            End If
        End If
        If (txtVIN.Text <> "") And (txtVIN.Text <> "ОТСУТСТВУЕТ") Then
            Dim cc As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[Cars] where [carVIN] = '" & txtVIN.Text.Replace("'", "''") & "' and carID <> " & c_car.ID, False, Nothing)
            If cc > 0 Then
                errProv.SetError(txtVIN, "VIN код уже зарегистрирован для другого автомобиля") : err = True
            End If
        End If
        If (txtVIN.Text.Trim = "") And (txtGosNumber.Text.Trim = "") Then
            errProv.SetError(txtVIN, "Не указан VIN/FRAME код автомобиля и гос. номер")
            errProv.SetError(txtGosNumber, "Не указан VIN/FRAME код автомобиля и гос. номер")
            err = True
        End If
        If (txtDocName.Text = "") Then errProv.SetError(txtDocName, "Не указано наименование модели автомобиля согласно свидетельству о регистрации") : err = True
        If numYear.Value = 1900 Then errProv.SetError(numYear, "Не верный год выпуска") : err = True
        With c_car
            If (.Mark = 0) Or (.Model = 0) Or (.Modification = 0) Or (.Variation = 0) Then
                taa.ui.UI.Error("Не верно указана модель автомобиля", Nothing) : err = True
            End If
        End With
        Return Not err
    End Function

    ''' <summary>
    ''' Equal values add nothing. Empty to "A1" gives the "Установлено" form, "A1" to empty gives
    ''' "Удалено", and any other pair gives "Изменено". The danger flag selects the history mark.
    ''' </summary>
    Private Sub AddChange(entry As String, oldv As String, newv As String, Optional danger As Boolean = False)
        If oldv <> newv Then
            Dim t As String = ""
            If (oldv = "") And (newv <> "") Then
                t = String.Format("Установлено [{0}] равным [{1}]", entry, newv)
            ElseIf (newv = "") And (oldv <> "") Then
                t = String.Format("Удалено [{0}] было - [{1}]", entry, oldv)
            Else
                t = String.Format("Изменено [{0}] с [{1}] на [{2}]", entry, oldv, newv)
            End If
            c_batch.Add(HistoryEventSQL(c_car.GUID, 220, If(danger, HistoryMarks.mDanger, HistoryMarks.mNone), Program.CurrentDevision, t))
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not SetData() Then Return
        With c_car
            ' Each AddChange runs before its assignment because it needs the old car value. Fuel,
            ' gearbox, comment and active state are saved but not logged.
            AddChange("Гос.номер", .GosNumber, txtGosNumber.Text)
            .GosNumber = txtGosNumber.Text
            AddChange("VIN", .VIN, txtVIN.Text, True)
            .VIN = txtVIN.Text
            AddChange("Наименование по док.", .DocName, txtDocName.Text, True)
            .DocName = txtDocName.Text
            AddChange("Год", .Year, numYear.Value)
            .Year = numYear.Value
            .Fuel = cmbFuel.SelectedItem.ID
            .KPP = cmbKPP.SelectedItem.ID
            .Description = txtComment.Text
            .Active = chkActive.Checked
            .PreCar = False
            ' SaveSQL is appended last, after the history statements queued earlier.
            c_batch.Add(.SaveSQL())

        End With
        If Program.Session.ExecuteCollection(c_batch, False) Then
            DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' Removes only the SaveSQL entry. The history lines stay queued, and a retry appends a
            ' fresh SaveSQL built from the values at that time.
            c_batch.RemoveAt(c_batch.Count - 1)
            taa.ui.UI.Error("Не удалось сохранить изменения", Nothing)
        End If
    End Sub

    Private Sub lnkSelled_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelled.LinkClicked
        If taa.ui.UI.Question("Вы действительно хотите очистить сведения о регистрационном номере автомобиля и удалить привязку к клиенту?", Nothing) Then
            ' The client is passed as text, so the new value is "0", not empty. A client of 5 is
            ' therefore logged with the "Изменено" form, 5 to 0.
            AddChange("Клиент", c_car.Client, 0, True)
            ' Client and number are cleared on the object and unlocked at once, but they reach the
            ' database only through btnOK.
            c_car.Client = 0
            AddChange("Гос.номер", c_car.GosNumber, "")
            c_car.GosNumber = ""
            txtGosNumber.Text = ""
            txtGosNumber.ReadOnly = False
        End If
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        ' History is loaded lazily on selecting its tab; LoadInfo only assigned the object via
        ' setObject.
        If tabPrimary.SelectedTabPage Is tapHistory Then CtrlHistory1.LoadHistory()
    End Sub

End Class
