Imports soldaro.passwords
Imports soldaro.services
Imports lordetra.ui
''' <summary>
''' A modal dialog that sets a new password for a Manager's login. ChangePassword fills the fields
''' from the manager, keeps it in c_man and returns True only when btnOK_Click closes the dialog
''' with OK. While the user types, the strength label updates and CheckConfirm enables OK only for
''' matching, strong-enough text. On OK, the createuser resource query runs. On success the "hash"
''' extra on c_man is stored or cleared, and an SMS is sent if chosen. btnOK_Click relies on c_man,
''' so the dialog must be opened through ChangePassword.
''' </summary>
Public Class frmManagerPassword
    ''' <summary>
    ''' Holds the latest txtPassword text; CheckConfirm reads its score.
    ''' </summary>
    Private c_password As New PasswordStrength
    Private c_man As Manager

    Sub New()
        InitializeComponent()
    End Sub

    Public Function ChangePassword(ByRef man As Manager) As Boolean
        ' The sa login is refused before any field is filled, so the dialog is never shown for it.
        If {"sa"}.Contains(man.UID) Then
            UI.Warning("Смена пароля выбранного пользователя запрещена", Nothing)
            Return False
        End If

        ' The option stays visible only when the right is exactly the string "True".
        If Rights.GetRight("security_nopassstore") <> "True" Then
            Me.chkNoStore.Hide()
        End If


        c_man = man
        txtLogin.Text = c_man.UID
        txtPassword.Text = ""
        txtConfirm.Text = ""

        If man.Phone = "" Then
            chkNotify.Visible = False
        End If

        ' The stored value is decrypted with the UID as both key arguments. The new password is
        ' shown in plain text, and txtConfirm is disabled so that txtPassword_TextChanged copies
        ' into it.
        If Rights.GetRight("security_showcurrentpass") = "True" Then
            If man.GetEx("hash", "") <> "" Then
                Dim oldV As String = Protect.Decrypt(man.GetEx("hash", ""), c_man.UID, c_man.UID)
                txtCurrent.Text = oldV
                Me.Label4.Show()
                Me.txtCurrent.Show()
            End If
            txtPassword.UseSystemPasswordChar = False
            txtConfirm.Enabled = False
        Else
            Me.Label4.Hide()
            Me.txtCurrent.Hide()
        End If


        Return Me.ShowDialog() = DialogResult.OK
    End Function

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        c_password.SetPassword(txtPassword.Text)
        lblStrenght.Text = c_password.GetPasswordStrength
        ' Copying here makes the confirmation match without the user typing it again.
        If Not txtConfirm.Enabled Then
            txtConfirm.Text = txtPassword.Text
        End If
    End Sub
    ''' <summary>
    ''' If this runs before the copy into txtConfirm, that copy raises it again, so the final state
    ''' reflects both texts.
    ''' </summary>
    Private Sub CheckConfirm(sender As Object, e As EventArgs) Handles txtPassword.TextChanged, txtConfirm.TextChanged
        If txtPassword.Text <> "" Then
            txtStateConfirm.Text = If(txtPassword.Text = txtConfirm.Text, "OK", "Не сопвпадают")
            If txtPassword.Text = txtConfirm.Text Then
                ' For example, a score of 59 keeps OK disabled unless the current session is
                ' logged in as sa.
                If c_password.GetPasswordScore >= 60 Or Program.Session.CurrentLogin.Login = "sa" Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
            Else
                btnOK.Enabled = False
            End If


        Else
            btnOK.Enabled = False
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not UI.QuestionImportant("Вы действительно хотите перерегистрировать пользователя?", Nothing) Then
            Return
        End If

        ' Single quotes are doubled, so a'b becomes a''b, before the password fills {1} of the
        ' template and the UID fills {0}.
        Dim query As String = String.Format(My.Resources.createuser, c_man.UID, txtPassword.Text.Replace("'", "''"))
        Dim rv As Integer = Program.Session.Execute(query, False, Nothing)
        ' Success is judged by LastException, not by rv.
        If Program.Session.LastException Is Nothing Then
            If Not chkNoStore.Checked Then
                Dim enc As String = Protect.Crypt(txtPassword.Text, c_man.UID, c_man.UID)
                c_man.SetEx("hash", enc)
            Else
                c_man.SetEx("hash", "")
            End If

            If chkNotify.Checked Then
                If c_man.Phone <> "" Then
                    Dim msg As String = ""
                    ' An rv of 0 picks the "access granted" text; any other value picks the
                    ' "credentials changed" text.
                    If rv = 0 Then
                        msg = "Вам предоставлен доступ к учетной системе POS: логин " & c_man.UID & ", пароль " & txtPassword.Text
                    Else
                        msg = "Изменены ваши реквизиты доступа к учетной системе POS: логин " & c_man.UID & ", пароль " & txtPassword.Text
                    End If
                    If Not Services.SendSMS("sms-sender.example", c_man.Phone, msg) Then
                        UI.Error("Не удалось уведомить сотрудника об изменении реквизитов доступа", Nothing)
                    End If
                End If

            End If

            ' This makes ShowDialog in ChangePassword return OK. On a failed query the dialog
            ' stays open.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            UI.Error("Ошибка при регистрации пользователя: " & Program.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub frmManagerPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
