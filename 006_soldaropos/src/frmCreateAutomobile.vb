' Runs a two-page wizard dialog that collects a vehicle's registration number, VIN, model,
' document name, year, gearbox and fuel, then saves a new active Cars record for the client in
' ClientAssign. A caller may first call SetFiexedModification and set ClientAssign, then calls
' CreateCar, which blocks on ShowDialog and returns the car only when the second page has saved it
' and closed with OK. The first page checks the format of the VIN and number and looks for
' duplicates in the Cars table, then starts the model picker. The second page validates the model
' data, registers the model chain when needed and saves. The fixed modification field is shared by
' the picker handler, the second-page checks and both branches that fill the car.
Imports soldaro.services.Record
Imports soldaro.services.AutomobileServices
Imports DevExpress.XtraWizard
Public Class frmCreateAutomobile

#Region "Вход и выход"
    ''' <summary>
    ''' When set, the car's modification comes from here instead of the model picker, and the picker
    ''' is hidden.
    ''' </summary>
    Private c_fixedmodif As CarModification
    ''' <summary>
    ''' Filled by the second page's validation just before saving; it is assigned even when the save
    ''' fails, but CreateCar returns it only after an OK result.
    ''' </summary>
    Private c_CreatedCar As Cars = Nothing

    ''' <summary>
    ''' Returns Nothing on cancel or on any close other than a successful save, since only the save
    ''' path sets DialogResult to OK.
    ''' </summary>
    Public Function CreateCar() As Cars
        If ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return c_CreatedCar
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Must be called before CreateCar, because ShowDialog blocks until the wizard closes; passing
    ''' Nothing shows the model picker again.
    ''' </summary>
    Public Sub SetFiexedModification(ByVal modif As CarModification)
        c_fixedmodif = modif
        If Not (c_fixedmodif Is Nothing) Then
            ctrlModel.Hide()
            lblFixModelName.Show()
            lblFixModelName.Text = c_fixedmodif.ToString
            lblModel.Show()
            ' Fills the document-name suggestions right away, since the hidden picker will not be
            ' used to pick a model; the 0 is ignored because the handler derives the model from
            ' the fixed modification.
            ctrlModel_ModelSelected(Nothing, 0)
        Else
            ctrlModel.Visible = True
            lblFixModelName.Hide()
            lblModel.Hide()
        End If
    End Sub

    Private Sub frmCreateAutomobile_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GosNumberTextbox(txtGosNumber)
        VinTextbox(txtVIN)
        '---------------------------------------------
        '  Год выпуска
        numYear.Value = Now.Year
        '---------------------------------------------
        '   Топливо
        cmbFuel.Items.AddRange(CarFuel.GetFuels.ToArray)
        ' Selecting index 0 needs a non-empty fuel list, otherwise the combo box throws; the same
        ' holds for the gearbox list below.
        cmbFuel.SelectedIndex = 0
        '---------------------------------------------
        '   КПП
        cmbKPP.Items.AddRange(CarKPP.GetKPPs.ToArray)
        cmbKPP.SelectedIndex = 0
    End Sub
#End Region

#Region "Гос. Номер"
    Private Sub txtGosNumber_TextChanged(sender As Object, e As System.EventArgs) Handles txtGosNumber.TextChanged
        ' Live feedback only: a valid format shows OK, then a lookup of the typed number may
        ' replace it with a duplicate warning.
        If CheckGosNumber(txtGosNumber.Text) Then
            With lblNumberValidate
                .ForeColor = SystemColors.ControlText
                .Text = "OK"
                ' Single quotes are doubled so the typed text stays inside the SQL string literal.
                ' This lookup matches any row with the number, while the page check counts only
                ' active cars, so the label can warn about a number that the page still accepts.
                Dim vehicle_id As Integer = Session.Execute("select carID from [dbo].[Cars] where [carGosNumber] = '" & txtGosNumber.Text.Replace("'", "''") & "'", False, Nothing)
                If vehicle_id > 0 Then
                    With lblNumberValidate
                        .ForeColor = Color.OrangeRed
                        .Text = "Автомобиль с таким номером уже зарегистрирован"
                    End With
                End If
            End With
        Else
            With lblNumberValidate
                .ForeColor = Color.OrangeRed
                .Text = "Не верный формат номера"
            End With
        End If
    End Sub
#End Region

#Region "VIN Код"

    Private Sub txtVIN_TextChanged(sender As Object, e As System.EventArgs) Handles txtVIN.TextChanged
        ' Shows the current length next to the verdict, e.g. 12 typed characters that fail
        ' validation read "12 - " followed by the error text.
        lblVINCheck.Text = txtVIN.Text.Length & " - " & If(ValidateVIN(txtVIN.Text), "OK", "Не верный формат")
    End Sub

#End Region

#Region "Проверка корректности данных"

    ''' <summary>
    ''' Checks run only when moving forward, so going back never blocks; each failure sets the error
    ''' text and stops at the first problem found.
    ''' </summary>
    Private Sub WelcomeWizardPage1_PageValidating(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipVINNumber.PageValidating
        '   При проверке 1-й пагинации проверяем корректность заполнения Гос. Номера и VIN кода
        '   и, если они заполнены корректно, выполняем подготовку ко второй пагинации
        If e.Direction = Direction.Forward Then
            '  Если автомобиль обладает VIN кодом то проверяем его корректность заполнения
            If chkNoVIN.Checked = False Then
                '   Проверяем наличие VIN кода
                If txtVIN.Text = "" Then
                    e.ErrorText = "Не указан VIN/FRAME код автомобиля"
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.Valid = False
                    Exit Sub
                End If
                '   Проверяем формат VIN кода
                If Not ValidateVIN(txtVIN.Text) Then
                    e.ErrorText = "Не верный формат VIN/FRAME кода"
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.Valid = False
                    Exit Sub
                End If
                ' Only active cars count as duplicates, so a VIN that exists only on inactive
                ' records passes.
                Dim vincount As Integer = CInt(Session.ExecuteScalar("select count(*) from Cars where carVIN = '" & txtVIN.Text.Replace("'", "''") & "' and carActive = 1", False, Nothing))
                If vincount > 0 Then
                    e.ErrorText = "Автомобиль с указанным VIN кодом уже зарегистрирован."
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.Valid = False
                    Exit Sub
                End If

            End If
            '   Проверяем формат Гос. номера
            If txtGosNumber.Text <> "" Then
                ' The registration number is optional: an empty box skips both the format check
                ' and the duplicate check.
                If Not CheckGosNumber(txtGosNumber.Text) Then
                    e.ErrorText = "Регистрационный номер автомобиля указан не верно."
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.Valid = False
                    Exit Sub
                Else
                    ' Same active-only duplicate rule as for the VIN; the message tells the user
                    ' to clear the number on the old car first.
                    Dim gosnumcount As Integer = CInt(Session.ExecuteScalar("select count(*) from Cars where carGosNumber = '" & txtGosNumber.Text.Replace("'", "''") & "' and carActive = 1", False, Nothing))
                    If gosnumcount > 0 Then
                        e.ErrorText = "Автомобиль с указанным регистрационным номером уже зарегистрирован. Если владелец сменил автомобиль, необходимо сначала удалить регистрационный номер на старом автомобиле."
                        e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                        e.Valid = False
                        Exit Sub
                    End If
                End If
            End If
            '   Выполняем запуск второй пагинации
            '   В которой будет выполнятся заполнение модельного ряда автомобиля
            ctrlModel.Startup()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' The keyboard layout is switched on focus: English for the VIN box and Russian for the
    ''' registration number box.
    ''' </summary>
    Private Sub txtVIN_Enter(sender As Object, e As System.EventArgs) Handles txtVIN.Enter
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New System.Globalization.CultureInfo("en-US"))
    End Sub
    Private Sub txtGosNumber_Enter(sender As Object, e As System.EventArgs) Handles txtGosNumber.Enter
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New System.Globalization.CultureInfo("ru-RU"))
    End Sub

    ''' <summary>
    ''' Owner id written into the saved car's Client field; it stays 0 unless the caller sets it
    ''' before CreateCar.
    ''' </summary>
    Public Property ClientAssign() As Integer = 0

    Private Sub wizPrimary_FinishClick(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick

    End Sub

    Private Sub wizPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wizPrimary.Click

    End Sub
    ''' <summary>
    ''' Reloads the document-name suggestions for the chosen model from names already stored on
    ''' other cars of that model.
    ''' </summary>
    Private Sub ctrlModel_ModelSelected(sender As Object, selected As Integer) Handles ctrlModel.ModelSelected
        Dim model_id As Integer = selected
        ' With a fixed modification the incoming id is replaced by the model found through the
        ' modification's variation.
        If Not (c_fixedmodif Is Nothing) Then
            Dim modelVariation As New CarVariation(c_fixedmodif.Variation, Nothing)
            model_id = modelVariation.Model
        End If
        '------------------------------------------------
        Dim DocNames As soldaro.services.SessionReader = Session.ExecuteReader("select distinct rtrim(carDocName) as [carDocName] from [dbo].[Cars] where carModel = " & model_id & " order by carDocName", False, Nothing)
        ' Clearing first keeps the suggestions of a previously chosen model out of the list.
        txtDocName.Properties.Items.Clear()
        Do While DocNames.Read
            txtDocName.Properties.Items.Add(Trim(CStr(DocNames("carDocName"))))
        Loop
        DocNames.Close()
        '-------------------------------------------------

    End Sub

    Private Sub wizPrimary_CancelClick(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wizPrimary.CancelClick
        ' Cancel makes CreateCar return Nothing.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Validation of the last page also performs the save; like the first page, it runs only on
    ''' forward moves.
    ''' </summary>
    Private Sub wip_PageValidating(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wip.PageValidating
        If e.Direction = Direction.Forward Then
            '-------------------------------------------------
            '  Проверка ввода марки и модели автомобиля
            '-------------------------------------------------
            If (ctrlModel.SelectedModification Is Nothing) And (c_fixedmodif Is Nothing) Then
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не указана модель автомобиля"
                e.Valid = False
                Exit Sub
            End If

            '-------------------------------------------------
            '  Проверка наименования автомобиля в регистрационном документе
            '-------------------------------------------------
            If txtDocName.Text.Length < 3 Then
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не указано наименование марки и модели согласно регистрационному документу"
                e.Valid = False
                Exit Sub
            End If

            '-------------------------------------------------
            '  Проверка года выпуска автомобиля
            '-------------------------------------------------
            If numYear.Value = 1900 Then
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не указана дата выпуска автомобиля"
                e.Valid = False
                Exit Sub
            End If

            '-------------------------------------------------
            '  Регистрация в БД по указанной модели
            '-------------------------------------------------
            If c_fixedmodif Is Nothing Then
                ' Only the picker path calls CreatePath; with a fixed modification, the branch
                ' below looks up the model and mark from its variation id instead.
                If Not ctrlModel.CreatePath Then
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.ErrorText = "Не удалось зарегистрировать цепочку модельного ряда"
                    e.Valid = False
                    Exit Sub
                End If
            End If


            '-------------------------------------------------
            '  Регистрируем автомобиль клиента
            '-------------------------------------------------
            c_CreatedCar = New Cars(0, Nothing)
            With c_CreatedCar
                '   Гос. номер
                .GosNumber = txtGosNumber.Text
                ' Without a VIN, a fixed placeholder text is stored instead of the disabled box's
                ' content.
                .VIN = If(chkNoVIN.Checked, "ОТСУТСТВУЕТ", txtVIN.Text)
                '   Марка, модель
                If c_fixedmodif Is Nothing Then
                    .Modification = ctrlModel.SelectedModification.ID
                    .Variation = ctrlModel.SelectedVariation.ID
                    .Model = ctrlModel.SelectedModel.ID
                    .Mark = ctrlModel.SelectedMark.ID
                    .Title = ctrlModel.SelectedModification.ToString
                Else
                    ' Walks up the chain: the variation record gives the model, and the model
                    ' record gives the mark.
                    Dim varition As New CarVariation(c_fixedmodif.Variation, Nothing)
                    Dim modell As New CarModels(varition.Model, Nothing)
                    .Modification = c_fixedmodif.ID
                    .Variation = c_fixedmodif.Variation
                    .Model = varition.Model
                    .Mark = modell.Mark
                    .Title = c_fixedmodif.ToString

                End If
                '   Серия документа, наименование марки и модели согласно документу
                .DocName = txtDocName.Text
                .Year = Convert.ToInt32(numYear.Value)
                ' ID is read late-bound from the selected items, so the gearbox and fuel entries
                ' must expose an ID member.
                .KPP = cmbKPP.SelectedItem.ID
                .Fuel = cmbFuel.SelectedItem.ID
                .Active = True
                .Client = ClientAssign
                ' If the save fails, the error goes to debug output and to the page, and the dialog
                ' stays open.
                If Not .Save(Nothing) Then
                    Debug.Print(Session.LastException.Message)
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.ErrorText = "Не удалось зарегистрировать автомобиль"
                    e.Valid = False
                Else
                    ' Setting OK and closing inside validation ends the dialog, so CreateCar
                    ' returns the saved car.
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                    Exit Sub
                End If
            End With

        End If
    End Sub

    Private Sub chkNoVIN_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoVIN.CheckedChanged
        ' Disabling the box matches the first page, which skips every VIN check while this box is
        ' checked.
        txtVIN.Enabled = Not (chkNoVIN.Checked)
    End Sub
End Class
