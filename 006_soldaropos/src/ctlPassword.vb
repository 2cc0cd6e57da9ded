''' <summary>
''' Login control for signing in by password. SetUser must be called first, because the key handler
''' reads c_user and shows the name box only when that user has no login. Pressing Enter packs the
''' server, name, password and save choice into a LoginData and hands it to wrkDoLogin. The worker
''' opens the session and saves or removes the stored password. The completion handler then checks
''' attendance, role, card lock and the password ban before AuthoriseApplication.
''' </summary>
Public Class ctlPassword

    Private c_user As soldaro.pos.ctrlUsers.UserData

    ''' <summary>
    ''' An empty login means the name is typed into txtUser; otherwise the box is hidden and the
    ''' given login is used.
    ''' </summary>
    Sub SetUser(ByVal ud As soldaro.pos.ctrlUsers.UserData)
        c_user = ud
        Me.LogonUser1.User = c_user
        Me.LogonUser1.Cursor = Cursors.Default
        Me.LogonUser1.picImage.Cursor = Cursors.Default
        If c_user.login = "" Then
            txtUser.Show()
        Else
            txtUser.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Switches to the US English input layout whenever either box gets focus.
    ''' </summary>
    Private Sub txtPassword_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.Enter, txtPassword.Enter
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New System.Globalization.CultureInfo("en-US"))
    End Sub

    Public Event ChangeUser()
    ''' <summary>
    ''' Only raises ChangeUser; what switching means is left to the handler of that event.
    ''' </summary>
    Private Sub lnkSwitch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSwitch.LinkClicked
        RaiseEvent ChangeUser()
    End Sub

    Private Sub txtPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUser.KeyPress, txtPassword.KeyPress
        ' Both boxes are disabled before starting the worker, so a second Enter cannot call
        ' RunWorkerAsync while it is still busy.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtUser.Enabled = False
            txtPassword.Enabled = False
            Program.LogonStatusChange("Подключение...")
            ' Lets the status text paint before the login work begins.
            Application.DoEvents()
            Dim data As New LoginData
            With data
                .Server = Program.DefaultServer
                ' A preset login takes precedence over whatever is in txtUser.
                If c_user.login <> "" Then
                    .Name = c_user.login
                Else
                    .Name = txtUser.Text
                End If
                .Password = txtPassword.Text
                .SavePassword = Me.chkSavePassword.Checked
            End With
            txtPassword.Enabled = False
            wrkDoLogin.RunWorkerAsync(data)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so anything thrown here reaches RunWorkerCompleted as e.Error
    ''' rather than crashing the form.
    ''' </summary>
    Private Sub wrkDoLogin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDoLogin.DoWork
        Dim data As LoginData = CType(e.Argument, LoginData)
        If data.Session.Login(data.Server, data.Name, data.Password, "de") Then
            e.Result = data
            ' A failure to save or remove the stored password is swallowed, so it never turns a
            ' successful login into an error.
            If data.SavePassword Then
                Try
                    Dim sp As New StoredPassword
                    sp.Save(data.Name, data.Password)
                Catch ex As Exception
                End Try
            Else
                Try
                    Dim sp As New StoredPassword
                    sp.Remove()
                Catch ex As Exception
                End Try
            End If
        Else
            ' SqlException number 18456 becomes a message about a wrong user name or password;
            ' other failures are rethrown unchanged.
            If TypeOf (data.Session.LastException) Is SqlClient.SqlException Then
                Dim ex As SqlClient.SqlException = CType(data.Session.LastException, SqlClient.SqlException)
                If ex.Number = 18456 Then
                    Throw New Exception("Не верное имя пользователя или пароль")
                End If
                Throw data.Session.LastException
            End If
            Throw data.Session.LastException
        End If
    End Sub
    Public Event LoggedByPass()

    ''' <summary>
    ''' Carries the inputs to the worker and brings the opened session back through e.Result.
    ''' </summary>
    Private Class LoginData
        ''' <summary>
        ''' Each login attempt gets a fresh Session tagged with the product version.
        ''' </summary>
        Public Session As New soldaro.services.Session With {.ApplicationEx = "POS: " & Application.ProductVersion & ", PASSWORD"}
        Public Server, Name, Password As String
        Public SavePassword As Boolean = False
    End Class

    ''' <summary>
    ''' When True, managers flagged with disablepassword are refused here unless this login has just
    ''' cleared a card lock.
    ''' </summary>
    Public Property HaveReader As Boolean = False
    Private Sub wrkDoLogin_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDoLogin.RunWorkerCompleted
        ' Runs on the UI thread; the inputs are re-enabled and the password is cleared whatever
        ' the outcome.
        Me.txtUser.Enabled = True
        Me.txtPassword.Text = ""
        Me.txtPassword.Enabled = True
        If e.Error Is Nothing Then
            Dim data As LoginData = CType(e.Result, LoginData)
            ' Each rejection closes the session before leaving, so no half-authorised session
            ' stays open.
            If Not GlobalAutentification.CanEnter(data.Session) Then
                data.Session.Close()
                Program.LogonStatusChange("Доступ закрыт для сотрудника отсутствующего на работе. Перед началом работы необходима отметка в табеле.")
                txtPassword.Focus()
                Exit Sub
            End If
            If Not GlobalAutentification.SetRole(data.Session) Then
                data.Session.Close()
                Program.LogonStatusChange("У вас нет доступа к данным текущего подразделения")
                Application.DoEvents()
                txtPassword.Focus()
                Exit Sub
            End If

            ' If cardlock was "True", it is reset and saved. That login is then let through even
            ' when passwords are disabled for this manager.
            Dim cardblock As Boolean = False
            With Manager.GetCurrentManager(data.Session)
                If .GetEx("cardlock", "False") = "True" Then
                    cardblock = True
                    .SetEx("cardlock", "False")
                    If Not .Save(data.Session) Then
                        data.Session.Close()
                        Program.LogonStatusChange("Не удалось разблокировать карту. Обратитесь к администратору.")
                        txtPassword.Focus()
                        Exit Sub
                    End If
                End If
            End With

            If Me.HaveReader And Not cardblock Then
                ' Counts Managers rows for the current SQL login whose mngEx XML has
                ' data/disablepassword set to True.
                Dim rc As Integer = CInt(data.Session.ExecuteScalar("select count(*) from Managers where mngUID = suser_sname() and mngEx.value('(data/disablepassword)[1]', 'varchar(10)') = 'True'", False, Nothing))
                If rc > 0 Then
                    data.Session.Close()
                    Program.LogonStatusChange("Использование пароля запрещено. Используйте карту доступа для входа.")
                    Application.DoEvents()
                    txtPassword.Focus()
                    Exit Sub
                End If
            End If
            ' Reached only after every check above has passed.
            GlobalAutentification.AuthoriseApplication(data.Session)
            txtPassword.Focus()
        Else
            Program.LogonStatusChange(e.Error.Message)
            txtPassword.Focus()
        End If
    End Sub
    Private Sub txtPassword_LocationChanged(sender As Object, e As EventArgs) Handles txtPassword.LocationChanged
        ' Keeps the link 10 pixels below the password box.
        Me.lnkSwitch.Top = Me.txtPassword.Top + Me.txtPassword.Height + 10
    End Sub

    ''' <summary>
    ''' Shows lblLanguage only while the Russian layout is active.
    ''' </summary>
    Private Sub tmrLanguage_Tick(sender As Object, e As EventArgs) Handles tmrLanguage.Tick
        If InputLanguage.CurrentInputLanguage.LayoutName = "Russian" Then
            If Not lblLanguage.Visible Then lblLanguage.Show()
        Else
            If lblLanguage.Visible Then lblLanguage.Hide()
        End If
    End Sub
End Class
