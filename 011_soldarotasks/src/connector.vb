Imports DevExpress.XtraBars

''' <summary>
''' The tasks plug-in: the rights the journal reads; after each logon the part's session (task
''' monitoring) and, once, the docked task list; the main window's 'Задачи' button opens the journal.
''' </summary>
Public Class connector
    Inherits pos.classEmptyJournal

    ''' <summary>
    ''' Created at the first logon and kept across later logons, so Attach runs only once.
    ''' </summary>
    Private c_service As tasksservice

    Public Overrides ReadOnly Property ID As String
        Get
            Return "tasks"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Задачи"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetRightsDefinition() As pos.RightsDefinitions
        Dim rd As New pos.RightsDefinitions(ID)
        With rd.AddGroup("tasks", "Задачи")
            .AddRight("task_anydelete", "Удаление любых задач", "False")
            .AddRight("task_removeme", "Удаление себя из исполнителей", "False")
        End With
        Return rd
    End Function

    Public Overrides Sub OnConnect()
        With pos.Program.PrimaryWindow.btnTasks
            .Visibility = BarItemVisibility.Always
            ' Each click opens a new journal window; no open one is reused.
            AddHandler .ItemClick, Sub() Call New frmTasks With {.MdiParent = pos.Program.PrimaryWindow}.Show()
        End With
        ' At every logon the new session is handed to the part's program before the task service
        ' is checked.
        AddHandler pos.GlobalAutentification.UserIn, Sub(s As services.Session)
                                                         program.SetSession(s)
                                                         ' Both statements belong to the single-line If, so
                                                         ' the service is created and attached only when none
                                                         ' exists yet.
                                                         If c_service Is Nothing Then c_service = New tasksservice : c_service.Attach()
                                                     End Sub
        ' Logging out closes the session, but the attached service object is kept.
        AddHandler pos.GlobalAutentification.UserOut, Sub() program.CloseSession()
    End Sub
End Class
