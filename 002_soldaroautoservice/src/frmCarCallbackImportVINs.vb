' Shows a modal dialog that loads the first worksheet of a spreadsheet the user picks, keeps the
' rows whose VIN column holds a valid 17-character VIN, lists them in a grid, and passes them to a
' progress form for import. The steps run Browse, then Load, then Import, because each step
' enables the next button. c_data is filled by CheckWs and read by btnImport_Click.
Imports GemBox.Spreadsheet
Imports soldaro.pos
Imports taa.ui
Public Class frmCarCallbackImportVINs
    Private c_call As CarCallbacks
    Private c_data As New List(Of VINData)
    ''' <summary>
    ''' Returns True only when the Import handler set DialogResult to OK after a successful
    ''' ImportData.
    ''' </summary>
    Public Function DoImport(c As CarCallbacks) As Boolean
        c_call = c
        Return (ShowDialog(Program.PrimaryWindow) = DialogResult.OK)
    End Function
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Clears the previous grid and disables the later buttons, so a new file must be loaded
        ' before importing.
        btnImport.Enabled = False
        grdItems.DataRows.Clear()
        btnLoad.Enabled = False
        If dlgOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtFile.Text = dlgOpen.FileName
        btnLoad.Enabled = True
    End Sub
    Private Function CheckWs(ws As ExcelWorksheet) As Boolean
        c_data.Clear()
        ' Row 0 is skipped as a header, and the loop runs through the last row index.
        Dim c As Integer = ws.Rows.Count - 1

        For i As Integer = 1 To c
            ' The spinner values are 1-based column numbers, so a value of 1 reads column index 0.
            Dim s_vin As String = ws.Cells(i, numVIN.Value - 1).Value
            ' A missing cell becomes an empty string before the length check.
            If s_vin = Nothing Then s_vin = ""
            ' A row whose VIN is not exactly 17 characters, or fails ValidateVIN, is dropped
            ' without any message.
            If s_vin <> "" And s_vin.Length = 17 Then
                If Not AutomobileServices.ValidateVIN(s_vin) Then Continue For
                Dim v As New VINData
                v.VIN = s_vin
                If chkModel.Checked Then v.Model = ws.Cells(i, numModel.Value - 1).Value
                If chkSerial.Checked Then v.Serial = ws.Cells(i, numSerial.Value - 1).Value
                If chkSeller.Checked Then v.Seller = ws.Cells(i, numSeller.Value - 1).Value
                ' Unchecked optional fields keep their defaults: Nothing for the strings and the
                ' default Date for SellDate.
                If chkSellDate.Checked Then v.SellDate = CDate(ws.Cells(i, numSellDate.Value - 1).Value)

                c_data.Add(v)
            End If
        Next
        ' The grid is rebuilt from c_data, and Import stays disabled unless at least one row was
        ' added.
        btnImport.Enabled = False
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        For Each v As VINData In c_data
            With grdItems.DataRows.AddNew
                .Cells("itmVIN").Value = v.VIN
                .Cells("itmModel").Value = v.Model
                .Cells("itmNumber").Value = v.Serial
                .Cells("itmSelled").Value = v.SellDate
                .Cells("itmSeller").Value = v.Seller
                .EndEdit()
            End With
        Next
        grdItems.EndInit()
        If grdItems.DataRows.Count > 0 Then

            btnImport.Enabled = True
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim f As ExcelFile
        Dim ws As ExcelWorksheet
        Try
            f = ExcelFile.Load(dlgOpen.FileName)
        Catch ex As Exception
            UI.Error(String.Format("Ошибка при открытии файла: <b>{0}</b>", ex.Message), Nothing)
            Exit Sub
        End Try
        ws = f.Worksheets(0)
        ' A sheet with fewer than two columns is rejected before any row is read.
        If ws.Columns.Count < 2 Then
            UI.Error("Не верный формат файла", Nothing)
            Exit Sub
        End If
        ' The Boolean result is ignored, because CheckWs already sets the Import button's state.
        CheckWs(ws)
    End Sub
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim i As New frmCarCallbackImportProgress
        ' The dialog stays open if ImportData does not report success.
        If i.ImportData(c_call, c_data) Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub
    Public Class VINData
        Public VIN As String
        Public Model As String
        Public Serial As String
        Public SellDate As Date
        Public Seller As String
    End Class

    ''' <summary>
    ''' Each checkbox enables the column-number spinner for its optional field.
    ''' </summary>
    Private Sub chkModel_CheckedChanged(sender As Object, e As EventArgs) Handles chkModel.CheckedChanged
        numModel.Enabled = sender.Checked
    End Sub

    Private Sub chkSerial_CheckedChanged(sender As Object, e As EventArgs) Handles chkSerial.CheckedChanged
        numSerial.Enabled = sender.Checked
    End Sub

    Private Sub chkSellDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkSellDate.CheckedChanged
        numSellDate.Enabled = sender.Checked
    End Sub

    Private Sub chkSeller_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeller.CheckedChanged
        numSeller.Enabled = sender.Checked
    End Sub
End Class
