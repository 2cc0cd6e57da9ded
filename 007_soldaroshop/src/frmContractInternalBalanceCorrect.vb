' A dialog that edits an internal money record. Edit stores the record and fills the controls
' through LoadInfo. The OK button writes the controls back through SetData and saves the record.
' Edit returns True only when the dialog closes with OK, which happens only after a successful
' save.
Imports lordetra.ui

Public Class frmContractInternalBalanceCorrect
    Public Function Edit(ByVal mio As MoneyIOInternal) As Object

        Me.c_mio = mio

        LoadInfo()

        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function

    Private c_mio As MoneyIOInternal

    Private Sub LoadInfo()
        With c_mio
            Me.calDate.Value = .Date
            ' The sign of Summ is shown as the mode combo. A zero amount counts as index 0, like a
            ' positive one.
            If .Summ < 0 Then
                Me.cmbMode.SelectedIndex = 1
            Else
                Me.cmbMode.SelectedIndex = 0
            End If
            ' The warning label stays visible only for manual records.
            If Not .Manual Then
                lblAtt.Hide()
            End If

            Me.numSumm.Value = CDec(Math.Abs(.Summ))
            Me.txtDesc.Text = .Description
        End With
    End Sub

    Private Function SetData() As Boolean
        With c_mio
            .Link = Nothing
            .Date = Me.calDate.Value
            ' Rebuilds the signed sum from the mode and the amount. For example, mode 1 with 250
            ' gives -250.
            .Summ = CDbl(If(Me.cmbMode.SelectedIndex = 0, 1D, -1D) * Math.Abs(Me.numSumm.Value))
            .Description = Me.txtDesc.Text
        End With

        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SetData() Then
            If c_mio.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Dim mess As String = ""
                ' On a failed save the dialog stays open. The last session error, if any, is
                ' appended to the message.
                If Program.Session.LastException IsNot Nothing Then
                    mess = ": " & Program.Session.LastException.Message
                End If

                UI.Error("Не удалось сохранить изменения" & mess, Nothing)
            End If
        End If
    End Sub

End Class
