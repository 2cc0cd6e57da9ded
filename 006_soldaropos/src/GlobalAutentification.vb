' Tracks the application's current database session and raises events when a user logs in or out.
' AuthoriseApplication stores the session and runs the server-side login procedure. It then loads
' or reloads security rights, starts the monitor and calendar, and raises UserIn followed by
' UserInAfter. DropAuthorisation reverses this, raising UserOut before the session is closed and
' cleared. Role lookup is keyed on the computer name.
Imports System.Data.SqlClient
Imports soldaro.services
Public Module GlobalAutentification
    Public Event UserOut(ByVal s As Session)
    Public Event UserIn(ByVal s As Session)
    Public Event UserInAfter()
    Public Event UserInterfaceInit()
    Public Event UserChangeNotify()
    Private c_loginwindow As New frmLogon
    Private WithEvents c_session As Session
    Private c_lastloggeduser As String = ""
    Friend Sub OnUserInterfaceInit()
        RaiseEvent UserInterfaceInit()
    End Sub

    Public Sub InitAuthService()
        c_loginwindow.RunLogonWindow()


    End Sub

    Friend Sub DropAuthorisation()
        ' Errors during teardown are ignored, so the session is still cleared even if Close fails.
        On Error Resume Next

        If Not c_session Is Nothing Then
            ' UserOut is raised while the session is still open, so handlers can still use it.
            RaiseEvent UserOut(c_session)
            c_session.CurrentLogin = Nothing
            c_session.Close()
            c_session = Nothing
            System.GC.Collect()

        End If
    End Sub
    Friend ReadOnly Property CurrentSession() As Session
        Get
            Return c_session
        End Get
    End Property

    Public Event ConnectionFail()

    ''' <summary>
    ''' Converts the value returned by the database function for the current SQL login into a
    ''' Boolean.
    ''' </summary>
    Public Function CanEnter(ByVal s As Session) As Boolean
        Return CBool(s.ExecuteScalar("select dbo.tabel_canenter(suser_sname())", False, Nothing))

    End Function
    Public Function GetRoleID(ByVal s As Session, ByVal devid As String) As Integer
        Return CInt(s.ExecuteScalar("select dbo.manager_getrole('" & Replace(devid, "'", "''") & "')", False, Nothing))
    End Function
    Public Function CompName() As String
        Dim name As String = System.Windows.Forms.SystemInformation.ComputerName.ToLower()
        ' In a terminal session the client's name from CLIENTNAME is used when it is set, and that
        ' value is not lower-cased here.
        If System.Windows.Forms.SystemInformation.TerminalServerSession Then
            Dim str As String = Environ("CLIENTNAME")
            If Not str Is Nothing Then
                name = str
            End If
        End If
        Return name
    End Function
    Public Function SetRole(ByVal s As Session) As Boolean

        Dim name As String = CompName()
        Dim role As Integer = GetRoleID(s, name.ToLower)
        ' A negative role ID means the computer has no role, so the security group is left
        ' unchanged and False is returned.
        If role >= 0 Then

            CurrentSecurityGroupID = role
            Return True
        Else
            Return False
        End If
    End Function
    Friend Sub AuthoriseApplication(ByVal s As Session)
        If Not s Is Nothing Then
            ' UserChangeNotify fires only when the login differs from the previous one, and the
            ' first login always differs from the empty initial value.
            If s.CurrentLogin.Login <> c_lastloggeduser Then
                c_lastloggeduser = s.CurrentLogin.Login
                RaiseEvent UserChangeNotify()
            End If
        End If

        c_session = s
        '##################################################
        ' определение пользователя и вывод сайгона
        '##################################################
        c_session.Execute("exec security_login '" & Replace(CompName.ToUpper, "'", "''") & "'", False, Nothing)
        '##################################################
        If Rights.SecurityGroups Is Nothing Then
            Rights.InitSecurity()
        Else
            Rights.CurrentSecurityGroup.Reload()
        End If
        PosMonitor.InitMonitor()
        WorkDays.InitCalendar()
        RaiseEvent UserIn(c_session)
        RaiseEvent UserInAfter()
    End Sub


    Private Sub c_session_SessionError(ByVal ex As System.Exception) Handles c_session.SessionError


        ' Errors are dropped when no main window is open to display them.
        If Program.PrimaryWindow Is Nothing OrElse Program.PrimaryWindow.IsDisposed Then Exit Sub
        Program.PrimaryWindow.AddErrorMessage(ex.Message, New Exception("Ошибка SQL: " & c_session.PreviusQuery, ex))
    End Sub
End Module
