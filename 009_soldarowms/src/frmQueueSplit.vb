' Dialog that moves part of a queue entry's quantity out through dbo.wms_extract. Split loads the
' entry by ID and refuses if its source definition does not allow splitting. Otherwise it caps the
' number box at the entry's count and shows the form. The OK handler checks the amount and runs
' the procedure, and it closes with OK only when the session records no exception.
Imports soldaro.wms.ext

Public Class frmQueueSplit
    Dim qe As WMSQueueIO

    Public Function Split(ByVal id As Integer) As Boolean
        qe = New WMSQueueIO(id, Nothing)
        If Not qe.SourceDefinition.AllowSplit Then
            taa.ui.UI.Warning("Разбиение элемента очереди по данному виду движений не допустимо.", Nothing)
            Return False
        End If

        numCount.Maximum = qe.Count

        Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK

    End Function

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Rounds to two decimals away from zero, so 2.345 becomes 2.35 and the value that is
        ' checked is also the value that is sent.
        Dim q As Double = Math.Round(numCount.Value, 2, MidpointRounding.AwayFromZero)

        ' Rejects both zero and the whole count; for a count of 10, an amount of 10 is refused and
        ' 9.5 is accepted.
        If q = 0 Or q = qe.Count Then
            taa.ui.UI.Warning("Не верное количество", Nothing)
        Else
            Dim args As services.SQL.classSQLCollection = New services.SQL.classSQLCollection

            With args
                .Add("entry", qe.ID, False)
                .Add("count", q, False)
            End With

            Program.Session.Execute("exec dbo.wms_extract " & args.GetSPParameters(), False, Nothing)
            ' Success is judged from the session's LastException, not from a return value of
            ' Execute.
            If Program.Session.LastException Is Nothing Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub
End Class
