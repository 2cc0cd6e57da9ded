''' <summary>
''' Edits a work of a maintenance regulation.
''' </summary>
Public Class frmWorkReglamentTOEntry
    Private c_w As WorkReglamentTOEntry

    ''' <summary>
    ''' Returns True only after btnOK saved the entry.
    ''' </summary>
    Public Function Edit(w As WorkReglamentTOEntry) As Boolean
        c_w = w
        txtCode.Text = w.Code
        txtTitle.Text = w.Title
        ' Time, Count and Months go straight into the spinners, so values outside their designer
        ' ranges throw here.
        numTime.Value = w.Time
        numCount.Value = w.Count
        numMonths.Value = w.Months
        chkOptional.Checked = w.Optinal
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Only the title is required; the code may stay empty.
        If txtTitle.Text.Trim = "" Then
            taa.ui.UI.Warning("Укажите наименование работы", Nothing)
            Return
        End If
        With c_w
            ' All fields are copied back before Save, so a failed save leaves the entry changed
            ' while the dialog stays open.
            .Code = txtCode.Text.Trim : .Title = txtTitle.Text.Trim : .Time = numTime.Value
            .Count = numCount.Value : .Months = numMonths.Value : .Optinal = chkOptional.Checked
            If .Save() Then
                DialogResult = DialogResult.OK
            Else
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
