' Verifies a customer's phone number at the till, first by an SMS PIN the customer reads back and,
' as a fallback, by a call-in check record that is polled until it is marked checked. CheckPhone
' starts the flow: it picks a PIN, shows the sending panel and sends the SMS on a background
' worker. When the worker completes, a countdown runs and then enables the no-SMS link, which
' switches to the call-wait flow. Either path, or the skip right, raises PhoneChecked. CanCancel
' and CancelChanged keep cancelling blocked while the SMS is being sent, and Cancel stops both
' timers and removes any saved check record.
Option Explicit On
Option Strict On

Imports soldaro.services
Imports taa.ui
Imports soldaro

Public Class PhoneCheck

    ''' <summary>
    ''' Stored in the label itself, so setting it updates the screen at once.
    ''' </summary>
    Public Property Reason As String
        Get
            Return lblReason.Text
        End Get
        Set(value As String)
            lblReason.Text = value
        End Set
    End Property

    Private c_phone As String = ""
    Private c_callphone As String = ""
    Private c_pin As String = ""

    Private Sub CreateCallPhone()
        ' The computer name has its quotes doubled before going into the SQL text, and only the
        ' first comma-separated entry of the result is used.
        c_callphone = CStr(Program.Session.ExecuteScalar(String.Format("exec dbo.dev_getcallphone '{0}'", Replace(GlobalAutentification.CompName(), "'", "''")), False, Nothing))
        c_callphone = Split(c_callphone, ",").First
        c_callphone = SMS.ClearNumber(c_callphone)
        ' Assumes an 11-digit cleaned number and drops its first digit: 71234567890 becomes "8
        ' (123) 456-78-90".
        lblCallPhone.Text = "8 (" & Mid(c_callphone, 2, 3) & ") " &
            Mid(c_callphone, 5, 3) & "-" & Mid(c_callphone, 8, 2) & "-" & Mid(c_callphone, 10, 2)
    End Sub

    Public Sub CheckPhone(phonenumber As String)
        c_phone = SMS.ClearNumber(phonenumber)
        ' With this right, PhoneChecked fires at once, and no PIN, call number or panel is
        ' prepared.
        If Rights.GetRight("skip_phonecheck") = "True" Then
            RaiseEvent PhoneChecked(Me)
            Exit Sub
        End If

        CreateCallPhone()
        'Определяем ПИН код и отображаем панель
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
            Dim bytes(3) As Byte
            rng.GetBytes(bytes)
            ' Four random bytes read as a UInt32, mod 8999, give 0..8998, so the PIN is always a
            ' four-digit number from 1000 to 9998.
            c_pin = CStr(1000 + CInt(BitConverter.ToUInt32(bytes, 0) Mod 8999UI))
        End Using
        With pnlSendSMS
            .Dock = DockStyle.Fill
            .Show()
        End With
        If PosMonitor.HaveMonitor Then
            PosMonitor.SetView("check", "message=" & Uri.EscapeDataString("Отправка кода подтверждения..."))
        End If
        ' Cancelling stays disabled until wrkSendSms_RunWorkerCompleted re-enables it.
        SetCancel(False)
        CanSMS = True
        wrkSendSms.RunWorkerAsync()
    End Sub

    Public Property MessageTemplate As String = "Сообщите продавцу код {0} для подтверждения согласия Вашего участия в бонусной программе Бонус Клуб https://bonus.example/card/"

    Private Sub wrkSendSms_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkSendSms.DoWork
        ' Runs on the worker thread, and the thrown exception reaches RunWorkerCompleted as
        ' e.Error.
        If Not SMS.SendSMS("bonus.example", c_phone, String.Format(MessageTemplate, c_pin)) Then
            Throw New Exception("Не удалось отправить SMS с кодом подтверждения")
        End If
    End Sub

    Private Sub wrkSendSms_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkSendSms.RunWorkerCompleted
        SetCancel(True)
        ' A successful send starts the countdown before the call fallback is offered, while a
        ' failed send enables the fallback immediately.
        If e.Error Is Nothing Then
            If PosMonitor.HaveMonitor Then
                PosMonitor.SetView("check", "message=" & Uri.EscapeDataString(MonitorSMSIntro))
            End If

            c_timernsms = 15
            tmrNoSMS.Start()
        Else
            lnkNoSMS.Enabled = True
        End If
        With pnlSendSMS
            .Hide()
        End With
    End Sub

    Public Property MonitorSMSIntro As String = "Сообщите полученый код"
    Public Property MonitorCallIntro As String = "Для подтверждения согласия участия в бонусной программе позвоните по номеру ниже (бесплатно)"
    Private c_check As ClientPhoneChecker
    Private Sub lnkNoSMS_Click(sender As Object, e As EventArgs) Handles lnkNoSMS.Click

        CanSMS = False

        ' Saves a check record for the cleaned number, and tmrCall_Tick then reloads it until it
        ' is marked checked.
        c_check = New ClientPhoneChecker(0, Nothing) With {.Number = c_phone}

        If c_check.Save(Nothing) Then
            If PosMonitor.HaveMonitor Then
                Dim nv As New Specialized.NameValueCollection : With nv
                    .Add("string", lblCallPhone.Text)
                    .Add("message", MonitorCallIntro)
                    PosMonitor.SetView("check", nv)
                End With
            End If
            'Переключаем на другой интерфейс и ждем звонка
            pnlCallWait.Dock = DockStyle.Fill
            pnlCallWait.Show()
            tmrCall.Start()
        Else
            ' On a failed save, the wait panel never appears and the session's last exception is
            ' shown.
            taa.ui.UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

    Private c_timernsms As Integer = 15
    Private Sub tmrNoSMS_Tick(sender As Object, e As EventArgs) Handles tmrNoSMS.Tick
        c_timernsms -= 1
        ' The label format assumes the count stays under 60.
        lblTimer.Text = String.Format("(00:{0:00})", c_timernsms)

        If c_timernsms = 0 Then
            ' Reset to 15 so that a later countdown starts over from 15.
            c_timernsms = 15
            tmrNoSMS.Stop()
            lnkNoSMS.Enabled = True
        End If
    End Sub

    Public Event PhoneChecked(sender As PhoneCheck)

    Private Sub txtPin_TextChanged(sender As Object, e As EventArgs) Handles txtPin.TextChanged
        ' Checked on every keystroke, so the match fires as soon as the fourth matching digit is
        ' typed.
        If txtPin.Text = c_pin Then
            tmrNoSMS.Stop()
            RaiseEvent PhoneChecked(Me)
        Else
            If PosMonitor.HaveMonitor Then
                Dim nv As New Specialized.NameValueCollection : With nv
                    .Add("string", txtPin.Text)
                    .Add("message", MonitorSMSIntro)
                    PosMonitor.SetView("check", nv)
                End With
            End If
        End If
    End Sub

    Private Sub tmrCall_Tick(sender As Object, e As EventArgs) Handles tmrCall.Tick
        ' The timer is stopped while Reload runs so that ticks cannot overlap, and it is restarted
        ' only while the record is still unchecked.
        tmrCall.Stop()
        If Not c_check Is Nothing Then
            c_check.Reload()
            If c_check.Checked <> Nothing Then
                RaiseEvent PhoneChecked(Me)
            Else
                tmrCall.Start()
            End If
        End If
    End Sub

    Public Event CancelChanged(sender As PhoneCheck)

    Private c_cancancel As Boolean = True
    Private Sub SetCancel(value As Boolean)
        c_cancancel = value
        ' Raised on every call, even when the value does not change.
        RaiseEvent CancelChanged(Me)
    End Sub

    Public ReadOnly Property CanCancel As Boolean
        Get
            Return c_cancancel
        End Get
    End Property

    Public Property CanSMS As Boolean

    Public Sub Cancel()
        tmrCall.Stop()
        tmrNoSMS.Stop()

        If Not c_check Is Nothing Then
            ' Only present once the call fallback has been started, and its record is removed so
            ' it is not left waiting.
            c_check.Remove()
        End If
    End Sub
End Class
