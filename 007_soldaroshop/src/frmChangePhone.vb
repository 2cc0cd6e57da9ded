' Wizard dialog that changes a client's phone number. ChangePhone keeps the client in c_cl and
' shows the form modally; moving Forward from the new-phone page validates the entry and then
' starts PhoneCheck1, and only its PhoneChecked event writes the number into the client and closes
' with OK.
Imports soldaro.pos

Partial Public Class frmChangePhone
    Inherits System.Windows.Forms.Form

    Private c_cl As Client
    Public Function ChangePhone(ByVal c As Client) As Boolean
        c_cl = c
        LoadInfo()
        ' True only when the PhoneChecked handler closed the form with OK, in which case the
        ' passed client already holds the new phone.
        Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()

    End Sub

    Private Sub WipNewPhone_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipNewPhone.PageValidating
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Dim n As String = txtPhone.Text
            ' The entry is expected without a prefix, so 7 is prepended: 9001234567 is checked as
            ' 79001234567.
            If services.SMS.IsMobile("7" & n) Then
                'проверим уникальность
                Dim id As Integer = CInt(Program.Session.ExecuteScalar(String.Format("select clID from Clients where clPhone = '{0}' and clType = {1} and clID <> {2}", n, c_cl.Type, c_cl.ID), False, Nothing))
                ' The query skips the client's own row and is limited to the same client type, so
                ' a positive ID means another such client already has this number.
                If id > 0 Then
                    Dim c As New Client(id, Nothing)
                    e.Valid = False
                    e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                    e.ErrorText = String.Format("Указанный номер уже закреплен за клиентом {0} (рег.№ {1})", c.FullName, c.ID)
                Else
                    If c_cl.Phone = txtPhone.Text Then
                        e.Valid = False
                        e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                        e.ErrorText = "Новый номер телефона не может совпадать со старым"
                    Else
                        PhoneCheck1.CheckPhone(n)
                    End If
                End If
            Else
                e.Valid = False
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Exclamation
                e.ErrorText = "Не верный номер телефона. Необходимо указать 10 значный номер мобильного телефона без +7 и 8 в начале"
            End If
        End If

    End Sub

    Private Sub PhoneCheck1_PhoneChecked(ByVal sender As PhoneCheck) Handles PhoneCheck1.PhoneChecked
        With c_cl
            .Phone = txtPhone.Text
            .PhoneChecked = Now
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
