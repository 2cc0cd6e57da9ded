''' <summary>
''' Warns about departments whose daily reports are overdue, using rows from the closeday_warning
''' procedure, and can block further work. ShowWarning fills the lblText template, then uses the
''' current department's diff and the user's rights to decide whether to add a countdown before the
''' acknowledgement checkbox unlocks or to block access, and finally shows itself modally. The timer
''' re-enables chkAcc, which in turn enables btnOK, and closing the form ends the whole application
''' when access was blocked.
''' </summary>
Public Class frmUnClosedDay
    Private c_continue As Boolean = True
    ''' <summary>
    ''' Countdown length in timer ticks before chkAcc becomes usable again.
    ''' </summary>
    Private c_sec As Integer = 20
    Public Sub ShowWarning()
        Dim reader = Session.ExecuteReader("exec [dbo].[closeday_warning]", False, Nothing)
        Dim l_data As String = ""
        Dim l_days As Boolean = False
        Dim myDiff As Integer = 0
        Dim maxDiff As Integer = 0
        While reader.Read
            ' Only the row for the current department sets myDiff, which drives blocking; maxDiff
            ' over all rows only decides whether the dialog may be skipped.
            If reader("otdID") = CurrentDevision Then
                myDiff = reader("diff")
            End If
            If reader("diff") > maxDiff Then
                maxDiff = reader("diff")
            End If
            ' When the warehouse and department names match, the name is shown once; otherwise it
            ' appears as warehouse - department.
            If reader("whName") = reader("otdName") Then
                l_data &= If(l_data = "", "", ", ") & "<b>" & reader("otdName") & "</b>"
            Else
                l_data &= If(l_data = "", "", ", ") & "<b>" & reader("whName") & " - " & reader("otdName") & "</b>"
            End If
            ' A diff of 1 lists the name alone; a diff of 2, for example, appends the count in red
            ' and triggers the urgent line below.
            If reader("diff") > 1 Then
                l_data &= String.Format(" (<b><color=red>{0}</color></b> дн.)", reader("diff"))
                l_days = True
            End If
        End While

        reader.Close()
        If l_data <> "" Then
            ' lblText.Text holds a format template whose {0} placeholder receives the built list.
            lblText.Text = String.Format(lblText.Text, l_data)
            If l_days Then
                lblText.Text &= ControlChars.CrLf & ControlChars.CrLf & "<color=red><b>Срочно сформируйте дневные отчеты!"
            End If

            If Rights.GetRight("rep_closedayunlim") <> "True" Then
                ' Escalation by myDiff: exactly 9 warns of a block from tomorrow, above 9 blocks
                ' access, and 3 or more also forces the countdown.
                If myDiff = 9 Then
                    lblText.Text &= ControlChars.CrLf & "<size=+4>С завтрашнего дня доступ к данным отдела будет заблокирован, до устранения проблем с дневным отчетом!</size>"
                ElseIf myDiff > 9 Then
                    c_continue = False
                    lblText.Text &= ControlChars.CrLf & "<size=+4>Доступ заблокирован, до устранения проблем с дневным отчетом!</size>"
                End If

                If myDiff >= 3 Then
                    lblTime.Show()
                    chkAcc.Enabled = False
                    tmrClose.Start()
                End If
            End If

            ' Closes the color and bold tags that the urgent line leaves open; it is appended even
            ' when that line was not added.
            lblText.Text &= "</b></color>"
            ' With the dayclose_skip3 right, delays of up to 3 days across all rows show no
            ' dialog.
            If maxDiff <= 3 And Rights.GetRight("dayclose_skip3") = True Then Exit Sub
            ShowDialog(Program.PrimaryWindow)
        End If
    End Sub

    Private Sub chkAcc_CheckedChanged(sender As Object, e As EventArgs) Handles chkAcc.CheckedChanged
        btnOK.Enabled = chkAcc.Checked
    End Sub

    Private Sub tmrClose_Tick(sender As Object, e As EventArgs) Handles tmrClose.Tick
        c_sec -= 1

        If c_sec <= 0 Then
            tmrClose.Stop()
            chkAcc.Enabled = True
            lblTime.Hide()
        Else
            lblTime.Text = String.Format("(00:{0:00})", c_sec)
        End If
    End Sub

    Private Sub frmUnClosedDay_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' End terminates the whole process, so a blocked user cannot carry on past this dialog.
        If Not c_continue Then
            End
        End If
    End Sub
End Class
