' Dialog that edits a report parameter: Edit copies its fields and its "sql" extra value into the
' controls, and OK writes them back and saves it.
Imports taa.ui

Public Class frmReportParamTypeCombo
    Private c_rp As DataReportsParams
    ''' <summary>
    ''' Returns True only after a successful save, since the dialog result is set to OK nowhere but
    ''' there.
    ''' </summary>
    Public Function Edit(ByVal rp As DataReportsParams) As Boolean
        c_rp = rp
        LoadInfo()
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_rp
            txtName.Text = .Name
            txtTitle.Text = .Title
            numPos.Value = .Position
            txtSQL.Text = .GetEx("sql", "")
        End With
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With c_rp
            .Title = txtTitle.Text
            ' Only the name is trimmed; the title is stored as typed.
            .Name = txtName.Text.Trim()
            .Position = CInt(numPos.Value)
            .SetEx("sql", txtSQL.Text)
            If .Save(Nothing) Then
                DialogResult = System.Windows.Forms.DialogResult.OK
                Close()
            Else
                ' If the save fails, the dialog stays open so the values can be corrected.
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
