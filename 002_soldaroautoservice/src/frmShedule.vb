''' <summary>
''' Plans the intake and release of a work order.
''' </summary>
Public Class frmShedule
    Public ReadOnly Property Begins As Date
        Get
            Return CtrlShedule1.Begins
        End Get
    End Property

    Public ReadOnly Property Ends As Date
        Get
            Return CtrlShedule1.Ends
        End Get
    End Property

    ''' <summary>
    ''' Appends the division's name to the caption, so a second call on the same form would append
    ''' it again. Passes the order, manager and proposed interval to the schedule control. Returns
    ''' True only when OK closed the dialog; Begins and Ends then hold the chosen times.
    ''' </summary>
    Public Function Shedule(naryad As Integer, workat As Integer, manager As String, begins As Date, ends As Date) As Boolean
        Text &= $" ({New soldaro.shop.Devision(workat).Name})"
        CtrlShedule1.Init(naryad, manager, begins, ends)
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Equal times are refused as well, so a zero-length interval can't be confirmed; the
        ' dialog stays open after the warning.
        If Ends <= Begins Then
            taa.ui.UI.Warning("Время выдачи должно быть позже времени приемки", Nothing)
            Return
        End If
        DialogResult = DialogResult.OK
    End Sub
End Class
