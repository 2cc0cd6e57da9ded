' A modal dialog that edits the order's "doplataremont" extra value, which SetData loads and the
' OK button saves back.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.store
Imports lordetra.ui

Public Class frmContractTypeWorkInsuranceSetOrderInfo
    Private c_ord As Order

    Public Function SetData(ord As Order) As Boolean


        c_ord = ord
        Try
            numSumm.Value = CDec(c_ord.GetEx("doplataremont", CStr(0)))
        Catch ex As Exception

        End Try

        Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        c_ord.SetEx("doplataremont", CStr(numSumm.Value))

        ' If the save fails, the form stays open with a warning, so it closes with OK only after a
        ' successful save.
        If c_ord.Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Warning("Не удалось сохранить изменения")
        End If
    End Sub
End Class
