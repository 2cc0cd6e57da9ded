' Finds or creates the car record for a VIN. CreateCar loads the car by VIN and returns an
' existing one at once, first reassigning its client if a different positive client is given. For
' a new VIN it keeps the arguments in fields, fills the form and shows it modally.
' btnConvert_Click checks fuel, gearbox and document name, then saves a new car built from those
' fields. A successful save closes the dialog with OK, so CreateCar returns that car. Closing the
' form without a successful save yields Nothing.
Imports soldaro.services
Imports soldaro.services.SQL
Imports XForms = System.Windows.Forms
Imports XUtils = soldaro.services.Utils
Imports lordetra.ui

Public Class frmConvertToCar
    ''' <summary>
    ''' These hold the CreateCar arguments for LoadInfo and btnConvert_Click, which run later while
    ''' the dialog is open.
    ''' </summary>
    Dim c_vin As String = ""
    Dim c_modif As Integer = 0
    Dim c_year As Integer = 0
    Dim c_client As Integer = 0
    Dim c_car As Cars

    Public Function CreateCar(ByVal vin As String, ByVal year As Integer, ByVal client As Integer, ByVal modif As Integer) As Cars

        c_vin = vin
        c_modif = modif
        c_year = year
        c_client = client
        c_car = New Cars(vin)

        If Not c_car.IsNew Then
            ' The client is changed only when a positive client differs from the current one. A
            ' value of 0 or less keeps the current owner.
            If c_car.Client <> client And client > 0 Then
                With c_car
                    .Client = client
                    Dim result As Boolean = .Save
                    If result = False Then
                        UI.Error(Program.Session.LastException)
                        Return Nothing
                    End If
                End With
            End If
            Return c_car
        End If

        Call LoadInfo()

        Dim r As DialogResult = ShowDialog(Program.PrimaryWindow)
        If r = DialogResult.OK Then
            Return c_car
        End If

        Return Nothing
    End Function

    Private Sub LoadInfo()
        lblVIN.Text = c_vin

        Dim _Modification As New CarModification(c_modif)
        lblFixModelName.Text = _Modification.ToString

        lblYear.Text = c_year

        ' Index 0 is the "not set" row (ID 0), listed first; btnConvert_Click refuses it, so the
        ' user must pick something else.
        cmbFuel.Items.AddRange(CarFuel.GetFuels.ToArray)
        cmbFuel.SelectedIndex = 0

        cmbKPP.Items.AddRange(CarKPP.GetKPPs.ToArray)
        cmbKPP.SelectedIndex = 0

        ' Offers the document names already used by other cars with the same modification.
        Dim r As SessionReader = Program.Session.ExecuteReader("select distinct rtrim(carDocName) as [carDocName] from [dbo].[Cars] where [carModification] = " & c_modif & " order by carDocName")
        txtDocName.Properties.Items.Clear()
        While r.Read
            txtDocName.Properties.Items.Add(Trim(r("carDocName")))
        End While
        r.Close()

    End Sub
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        If cmbFuel.SelectedIndex = 0 Then
            UI.Warning("Укажите вид топлива")
            Return
        End If

        If cmbKPP.SelectedIndex = 0 Then
            UI.Warning("Укажите вид КПП")
            Return
        End If

        If txtDocName.Text = "" Then
            UI.Warning("Укажите наимнование марки и модели указанное в ПТС")
            Return
        End If

        ' ID 0 starts a fresh record. The hierarchy is reloaded from c_modif so that Mark, Model
        ' and Variation match the chosen modification.
        c_car = New Cars(0)
        With c_car
            .VIN = c_vin
            .Active = True
            .Client = c_client
            .Description = ""
            .DocName = txtDocName.Text.Trim
            .Fuel = cmbFuel.SelectedItem.ID
            .KPP = cmbKPP.SelectedItem.ID
            .PreCar = False
            .Web = False
            .Year = c_year

            Dim _Modification As New CarModification(c_modif)
            Dim _Variation As New CarVariation(_Modification.Variation)
            Dim _Model As New CarModels(_Variation.Model)
            Dim _Mark As New CarMarks(_Model.Mark)

            .Mark = _Mark.ID
            .Model = _Model.ID
            .Variation = _Variation.ID
            .Modification = _Modification.ID
            .Title = _Modification.ToString

            .GosNumber = ""

            Dim result As Boolean = .Save
            If result Then
                ' Setting DialogResult closes the modal form, so CreateCar returns this saved car.
                ' On failure the form stays open for another try.
                DialogResult = DialogResult.OK
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With

    End Sub
End Class
