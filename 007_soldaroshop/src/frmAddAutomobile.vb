' Runs a wizard dialog that registers a car and adds it as one line to a ware document.
' CreateAutomobile stores the document, loads active marks and all models, then shows the dialog
' modally. Each edit of the VIN runs the mark, model and serial checks in that order, each relying
' on the previous result, and the VIN page only allows Next once all three pass. Leaving the VIN
' page forward loads colours for the detected mark, complectations for the detected model and year
' choices, then offers to reuse an existing car with the same VIN. Finish either reuses that car
' or saves a new one, then appends the document line and closes with OK.
Imports soldaro.services, soldaro.pos, soldaro.tasks.ext, DevExpress.XtraEditors
Imports lordetra.ui
Public Class frmAddAutomobile
    ''' <summary>
    ''' Target document for the car line; CreateAutomobile sets it before the dialog is shown.
    ''' </summary>
    Dim c_wiodoc As WareDocument
    ''' <summary>
    ''' Mark and model matched from the VIN; each check resets its field to Nothing, so Nothing
    ''' means no current match.
    ''' </summary>
    Dim c_detectedmark As AutoMarks = Nothing
    Dim c_detectedmodel As AutoModels = Nothing
    ReadOnly c_marks As New List(Of AutoMarks)
    ReadOnly c_models As New List(Of AutoModels)
    ReadOnly c_colors As New List(Of AutoColors)
    ''' <summary>
    ''' Complectation to reselect whenever LoadComplectations rebuilds the list; set after a new one
    ''' is created.
    ''' </summary>
    Dim c_detectedcomplect As AutoComplects
    ''' <summary>
    ''' Existing car picked for reuse; when set, Finish skips validation and saving and adds this
    ''' car directly.
    ''' </summary>
    Dim c_reuseauto As Autos = Nothing
    Private Sub LoadMarks()
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[AutoMarks] " &
                                           "where [amkActive] = 1 " &
                                           "order by [amkTitle]", False, Nothing)
        c_marks.Clear()
        While reader.Read
            c_marks.Add(New AutoMarks(reader))
        End While
        reader.Close()
    End Sub
    Private Sub LoadModels()
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[AutoModels] " &
                                           " order by [amdTitle]", False, Nothing)
        c_models.Clear()
        While reader.Read
            c_models.Add(New AutoModels(reader))
        End While
        reader.Close()
    End Sub
    Public Sub CreateAutomobile(ByVal doc As WareDocument)
        c_wiodoc = doc
        LoadMarks()
        LoadModels()
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
    Private Sub CheckMark()
        ' Mid is 1-based, so this takes the first three characters; shorter input fails the length
        ' test below.
        Dim vin_mark As String = Mid(txtVIN.Text, 1, 3).Trim
        c_detectedmark = Nothing
        If vin_mark.Length = 3 Then
            For Each mark In c_marks
                ' VINdata may hold several codes separated by commas or semicolons, e.g. "ABC;ABD"
                ' yields two codes; the first mark in title order with a matching code wins.
                For Each vin_part In mark.VINdata.Split(New String() {",", ";"}, StringSplitOptions.RemoveEmptyEntries)
                    If vin_part = vin_mark Then
                        c_detectedmark = mark
                        lblMark.Text = mark.Title
                        Return
                    End If
                Next
            Next
        End If
        ' Reached both for fewer than three characters and when no code matches.
        lblMark.Text = "Неизвестная марка"
    End Sub
    Private Sub CheckModel()
        ' Six characters starting at position 5, i.e. positions 5 to 10; position 4 is not
        ' examined.
        Dim vin_model As String = Mid(txtVIN.Text, 5, 6).Trim
        c_detectedmodel = Nothing
        If c_detectedmark IsNot Nothing And vin_model.Length = 6 Then
            'find in selected mark
            For Each model In c_models
                If model.VINData = vin_model And model.Mark = c_detectedmark.ID Then
                    lnkModel.Text = model.Title & " " & model.Number
                    lnkModel.Enabled = False
                    c_detectedmodel = model
                    Return
                End If
            Next
            'find in other marks
            For Each model In c_models
                If model.VINData = vin_model Then
                    lblProblem.Text = "Модель " & model.Title & " " & model.Number & " найдена в другой марке, проверьте данные"
                    lblProblem.Show()
                End If
            Next
            'no model in this mark
            lnkModel.Enabled = True
            lnkModel.Text = "Зарегистрировать модель " & vin_model
        Else
            lnkModel.Text = "Неизвестная модель"
            lblProblem.Hide()
            lnkModel.Enabled = False
        End If
    End Sub
    Private Sub CheckNumber()
        ' Error label is shown first and hidden only when the serial passes.
        lblNumberError.Visible = True
        If c_detectedmodel IsNot Nothing Then
            ' Everything from the 14th character on; it must be exactly six digits, and characters
            ' 11 to 13 are ignored.
            Dim vin_number As String = Mid(txtVIN.Text, 14).Trim
            If vin_number.Length = 6 Then
                If Numbers.IsNumber(vin_number) Then
                    lblNumberError.Hide()
                    CheckVIN()
                End If
            End If
        End If
    End Sub
    Private Sub CheckVIN()
        ' Only place that enables Next on the VIN page.
        wipVIN.AllowNext = True
    End Sub
    Private Sub txtVIN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVIN.KeyPress
        ' Enter advances the wizard only after the VIN passed; Handled suppresses the key itself.
        If e.KeyChar = vbCr Then
            e.Handled = True
            If wipVIN.AllowNext Then
                wizPrimary.SetNextPage()
            End If
        End If
    End Sub
    Private Sub txtVIN_TextChanged(sender As Object, e As EventArgs) Handles txtVIN.TextChanged
        ' Next is blocked before the checks so any edit stays blocked until all checks pass again;
        ' the order matters because CheckModel needs the mark and CheckNumber needs the model.
        wipVIN.AllowNext = False
        CheckMark()
        CheckModel()
        CheckNumber()
    End Sub
    Private Sub lnkModel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkModel.LinkClicked
        Dim form As New frmAddModel
        With form
            ' On success the model list is reloaded and the checks rerun so the new model becomes
            ' the detected one.
            If .CretaeModel(c_detectedmark, Mid(txtVIN.Text, 5, 6).Trim) Then
                LoadModels()
                txtVIN_TextChanged(Nothing, Nothing)
            End If
        End With
    End Sub
    Private Sub frmAddAutomobile_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Returns focus to the VIN field whenever the form is reactivated on that page.
        If wizPrimary.SelectedPage Is wipVIN Then
            txtVIN.Focus()
        End If

    End Sub
    Private Sub LoadColors()
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[AutoColors] " &
                                           "where [acrMark] = " & c_detectedmark.ID & " " &
                                           "order by [acrCode], [acrTitle]", False, Nothing)
        c_colors.Clear()
        While reader.Read
            c_colors.Add(New AutoColors(reader))
        End While
        reader.Close()
    End Sub
    Private Sub LoadComplectations()
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[AutoComplects] " &
                                           "where [aclModel] = " & c_detectedmodel.ID & " and aclActive = 1 " &
                                           "order by [aclTitle]", False, Nothing)
        cmbComplectation.Items.Clear()
        While reader.Read
            Dim complect As New AutoComplects(reader)
            cmbComplectation.Items.Add(complect)
            ' A new object is built on every reload, so the previous choice is matched by ID, not
            ' by reference.
            If (c_detectedcomplect IsNot Nothing) AndAlso complect.ID = c_detectedcomplect.ID Then
                cmbComplectation.SelectedItem = complect
            End If
        End While
        ' A string entry appended last acts as the "add" action; handlers tell it apart by its
        ' type.
        cmbComplectation.Items.Add("Добавить...")
        reader.Close()
    End Sub
    Private Sub LoadYears()
        cmbYear.Items.Clear()
        ' Only the current and previous year are offered, current preselected.
        cmbYear.Items.Add(Now.Year)
        cmbYear.Items.Add(Now.Year - 1)
        cmbYear.SelectedIndex = 0
    End Sub
    Private Sub CheckVINExists()
        ' Dashes are removed the same way the VIN is stored on save, so lookup and storage agree.
        Dim existingAuto As Autos = Autos.FindByVIN(txtVIN.Text.Replace("-", ""))
        c_reuseauto = Nothing
        ' Declining leaves c_reuseauto Nothing, so Finish creates a new record.
        If existingAuto IsNot Nothing AndAlso UI.Question("Введенный VIN код уже зарегистрован в каталоге, использовать ранее внесенную запись?", Nothing) Then
            c_reuseauto = existingAuto
        End If
    End Sub
    Private Sub VIN_Next(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipVIN.PageValidating
        ' Only forward moves reload data; going back keeps what was loaded.
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            lblAutomobile.Text = c_detectedmark.Title & " " & c_detectedmodel.Title & " " & c_detectedmodel.Number
            LoadColors()
            ' Must follow LoadColors because it filters c_colors.
            LoadFiltered()
            LoadComplectations()
            LoadYears()
            CheckVINExists()
        End If

    End Sub

    Private Sub wipAdditionalSettings_PageValidating(sender As Object, e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipAdditionalSettings.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Dim err As Boolean = False
            errProv.Clear()
            ' This page demands a non-blank engine number; CheckTotal at Finish requires at least
            ' three characters and a complectation as well.
            If txtEngine.Text.Trim = "" Then
                errProv.SetError(txtEngine, "Не верный номер двигателя")
                err = True
            End If
            If cmbColor.SelectedItem Is Nothing Then
                errProv.SetError(cmbColor, "Укажите нужный цвет")
                err = True
            End If
            e.Valid = Not err
        End If
    End Sub
    Private Sub LoadFiltered()
        cmbColor.Items.Clear()
        ' Like matching: "[" is rewritten as "[[]" so a typed bracket matches literally; results
        ' are ordered by colour code.
        For Each color In From i In c_colors Where i.ToString Like "*" & txtQuickSearch.Text.Replace("[", "[[]") & "*" Order By i.Code
            cmbColor.Items.Add(color)
        Next
    End Sub
    Private Sub cmbComplectation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbComplectation.SelectedIndexChanged
        If cmbComplectation.SelectedItem Is Nothing Then Return
        ' The string item is the "add" entry, which opens the complectation form.
        If TypeOf (cmbComplectation.SelectedItem) Is String Then
            Dim frm As New frmAddComplectation
            Dim newComplectation As AutoComplects = frm.CreateComplectation(c_detectedmodel)
            If newComplectation IsNot Nothing Then
                ' The new complectation is remembered so the rebuilt list selects it.
                c_detectedcomplect = newComplectation
                LoadComplectations()
            End If
        End If
    End Sub
    Private Function CheckTotal() As Boolean
        Dim hasError As Boolean = False
        errProv.Clear()
        ' The type test rejects both no selection and the "add" entry.
        If Not TypeOf cmbComplectation.SelectedItem Is AutoComplects Then
            errProv.SetError(cmbComplectation, "Укажите комплектацию")
            hasError = True
        End If
        If txtEngine.TextLength < 3 Then
            errProv.SetError(txtEngine, "Укажите номер двигателя")
            hasError = True
        End If
        If cmbColor.SelectedItem Is Nothing Then
            errProv.SetError(cmbColor, "Укажите цвет автомобиля")
            hasError = True
        End If
        Return Not hasError
    End Function
    Private Sub CreateItem(auto As Autos)
        Dim itm As WareDocumentsEntry = c_wiodoc.CreateItem(500003)
        ' Built from the car's stored IDs and used here only for the colour text and complectation
        ' title.
        Dim ac As New AutoColors(auto.Color, Nothing)
        Dim cp As New AutoComplects(auto.Complect, Nothing)
        With itm
            .Devision = c_wiodoc.Devision
            .Name = "Автомобиль " & c_detectedmark.Title & " " & c_detectedmodel.Title & " " & c_detectedmodel.Number
            .Count = 1
            .Price = numPrice.Value
            .Nalog = 20
            ' Car attributes travel with the line as named extra values.
            .ExSet("autoid", auto.ID)
            .ExSet("autocode", auto.Code)
            .ExSet("complect", cp.Title)
            .ExSet("VIN", auto.VIN)
            .ExSet("engine", auto.Engine)
            .ExSet("color", ac.ToString)
            .ExSet("year", auto.Year)
            ' Dialog closes with OK only when the document accepts the line; otherwise it stays
            ' open.
            If c_wiodoc.AddItem(itm) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось добавить новый элемент", Nothing)
            End If
        End With
    End Sub
    Private Sub wizPrimary_FinishClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles wizPrimary.FinishClick
        ' Reusing an existing car bypasses CheckTotal and saving.
        If c_reuseauto IsNot Nothing Then
            CreateItem(c_reuseauto)
        ElseIf CheckTotal() Then
            ' ID 0 marks a new record.
            Dim aut As New Autos(0, Nothing)
            With aut
                .Complect = DirectCast(cmbComplectation.SelectedItem, AutoComplects).ID
                .Color = cmbColor.SelectedItem.ID
                .Engine = txtEngine.Text.Trim
                .VIN = txtVIN.Text.Replace("-", "")
                .Year = cmbYear.SelectedItem
                .Engine = txtEngine.Text.Trim
                .IsTestDrive = chkIsTest.Checked
                .LockSales = chkBlock.Checked
                ' Saved twice because the code derives from the ID assigned by the first save,
                ' e.g. ID 255 gives Hex "FF" padded to "000FF"; if the second save fails, no line
                ' is added.
                If .Save(Nothing) Then
                    .Code = Hex(.ID).PadLeft(5, "0")
                    If .Save(Nothing) Then
                        CreateItem(aut)
                    End If
                End If
            End With
        End If
        ' The wizard stays open (with its error marks) until the car's line is on the document.
        e.Cancel = DialogResult <> DialogResult.OK
    End Sub

    Private Sub wizPrimary_CancelClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles wizPrimary.CancelClick
        ' Cancelling the wizard clears the new-car checkbox.
        chkAutoNew.Checked = False
    End Sub
    Private Sub frmAddAutomobile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AutomobileServices.VinTextbox(txtVIN)
    End Sub
    Private Sub txtQuickSearch_TextChanged(sender As Object, e As EventArgs) Handles txtQuickSearch.TextChanged
        ' The dropdown is collapsed while items are replaced and reopened so the filtered list
        ' shows at once.
        cmbColor.DroppedDown = False
        LoadFiltered()
        cmbColor.DroppedDown = True
    End Sub
End Class
