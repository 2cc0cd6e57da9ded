Imports System.Xml
Imports soldaro.smartcards

''' <summary>
''' The logon window: user tiles (ctrlUsers), then the password box (ctlPassword) for the chosen
''' user, or for a typed login when no list is at hand. It loads the plug-ins while it is shown, and
''' on the first logon connects them and sets the main window going.
''' </summary>
Public Class frmLogon
    Private c_started As Boolean = False
    Private WithEvents c_reader As SmartReader

    Public Sub RunLogonWindow()
        AddHandler Program.LogonStatusChanged, AddressOf SetStatus
        AddHandler Program.LogonModulesLoadComplete, Sub() BeginInvoke(New MethodInvoker(AddressOf ConnectModules))
        AddHandler GlobalAutentification.UserIn, AddressOf OnUserIn
        AddHandler GlobalAutentification.UserOut, Sub(s) BeginInvoke(New MethodInvoker(AddressOf ShowLogon))
        AddHandler ctlPassword1.ChangeUser, Sub() ShowUsers()
        AddHandler ctrlUsers1.LogonTo, Sub(u) ShowPassword(u)
        AddHandler ctrlUsers1.loadmembers.RunWorkerCompleted, Sub(s, e) If e.Error IsNot Nothing Then ShowPassword(Nothing)

        ctlPassword1.Enabled = False
        Try
            Dim readers = SmartReader.ListDevices()
            If readers.Length > 0 Then
                c_reader = New SmartReader(readers(0))
                ctrlUsers1.AddReader()
                ctlPassword1.HaveReader = True
                c_reader.StartMonitoring()
            End If
        Catch ex As IO.IOException
        End Try
        Dim sp As New StoredPassword
        If sp.HaveStored Then
            ShowPassword(NewUser(sp.Login))
            ctlPassword1.txtPassword.Text = sp.Password
            ctlPassword1.chkSavePassword.Checked = True
        Else
            ShowUsers()
        End If
        Show()
        Program.LoadModules()
    End Sub

    Private Shared Function NewUser(login As String) As ctrlUsers.UserData
        Dim d As New XmlDocument
        d.LoadXml("<user><id>0</id><login/><name/><photo/></user>")
        d("user")("login").InnerText = login
        d("user")("name").InnerText = login
        Return New ctrlUsers.UserData(d("user"))
    End Function

    Private Sub SetStatus(txt As String)
        If InvokeRequired Then BeginInvoke(New Action(Of String)(AddressOf SetStatus), txt) : Return
        lblStatus.Text = txt
    End Sub

    Private Sub ShowUsers()
        ctlPassword1.Hide()
        ctrlUsers1.Show()
        ctrlUsers1.Init()
    End Sub

    Private Sub ShowPassword(u As ctrlUsers.UserData)
        ctrlUsers1.Hide()
        ctlPassword1.SetUser(If(u, NewUser("")))
        ctlPassword1.Show()
        ctlPassword1.Focus()
    End Sub

    Private Sub ShowLogon()
        Program.PrimaryWindow.Hide()
        ShowPassword(ctlPassword1.LogonUser1.User)
        Show()
        Activate()
    End Sub

    ''' <summary>Once the plug-ins are loaded: their rights are registered and each connects, in priority order.</summary>
    Private Sub ConnectModules()
        For Each c As classEmptyJournal In Objects.Journals
            Try
                Rights.RegisterModule(c)
                c.OnConnect()
            Catch ex As Exception
                mdlError.RaiseDebugger(ex)
            End Try
        Next
        SetStatus("")
        ctlPassword1.Enabled = True
        ctlPassword1.txtPassword.Focus()
    End Sub

    Private Sub OnUserIn(s As soldaro.services.Session)
        Hide()
        SetStatus("")
        If c_started Then Return
        c_started = True
        Program.PrimaryWindow.InitForm()
    End Sub

    Private Sub c_reader_CardInserted(reader As SmartReader, atr As Byte()) Handles c_reader.CardInserted
        BeginInvoke(New Action(Sub() CardLogon(reader, atr)))
    End Sub

    ''' <summary>
    ''' An access card (MIFARE, sector 1 under the key frmSmartCardActivator sets) holds the login in
    ''' block 4 and the password in block 5; a card with none is offered for activation. A card
    ''' logon passes the same attendance and role checks as a password one and is refused while the
    ''' employee's card is locked.
    ''' </summary>
    Private Sub CardLogon(reader As SmartReader, atr As Byte())
        If Not Visible OrElse Not ctlPassword1.Enabled Then Return
        Dim card As New SmartCardMIFARE(reader)
        If Not card.Connect() Then SetStatus("Карта не распознана") : Return
        Dim login = "", pass = ""
        If card.LoadKey(0, "313431414638") AndAlso card.Authentificate(4, SmartCardMIFARE.KEY_TYPE.KEY_A, 0) Then
            login = card.ReadText(4) : pass = card.ReadText(5)
        End If
        If login = "" Then
            Call New frmSmartCardActivator().Activator(card, reader, atr, Me)
            Return
        End If
        SetStatus("Подключение...")
        Dim s As New soldaro.services.Session With {.ApplicationEx = "POS: " & Application.ProductVersion & ", CARD"}
        If Not s.Login(Program.DefaultServer, login, pass, "de") Then
            SetStatus("Карта доступа не действительна")
        ElseIf Not GlobalAutentification.CanEnter(s) Then
            SetStatus("Доступ закрыт для сотрудника отсутствующего на работе. Перед началом работы необходима отметка в табеле.")
        ElseIf Not GlobalAutentification.SetRole(s) Then
            SetStatus("У вас нет доступа к данным текущего подразделения")
        ElseIf Manager.GetCurrentManager(s).GetEx("cardlock", "False") = "True" Then
            SetStatus("Карта доступа заблокирована. Войдите по паролю.")
        Else
            GlobalAutentification.AuthoriseApplication(s)
            Return
        End If
        s.Close()
    End Sub

    Private Sub frmLogon_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then Program.AppStop()
    End Sub
End Class
