' Represents one row of the WMSQueueTasks table as an editable object that reads itself through
' Program.Session and writes itself back as INSERT or UPDATE SQL text. Constructors and Reload
' fill the private fields through LoadInfo. Property setters track edits, and Save runs the query
' that SaveSQL builds. The flags c_Loading, c_Changed and c_IsNew are shared by all of these and
' decide whether edits are tracked and which statement is built. Close hands the task's ID to a
' form for checking.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Public Class WMSQueueTasks

#Region "class source"

    'Entity: WMSQueueTasks
    'Module: WMS
    'Table: [WMSQueueTasks]

    Private c_Loading As Boolean = True
    ''' <summary>
    ''' The loading flag above starts True and is cleared only at the end of LoadInfo, so only
    ''' objects read from the database track edits. c_Changed is reset by a successful Save but not
    ''' by LoadInfo or Reload.
    ''' </summary>
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    ''' <summary>
    ''' IsChanged reports the column name, such as "qctTitle", not the property name. ObjectCreated
    ''' follows a successful insert and ObjectSaved a successful update.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    Private c_qctID As Integer
    Public Property ID() As Integer
        Get
            Return ([c_qctID])
        End Get
        Set(ByVal Value As Integer)
            ' Every setter follows this pattern: an equal value does nothing. A different value
            ' always updates the field, but marks the object changed and raises IsChanged only
            ' once loading has finished.
            If ([c_qctID] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctID")
                End If
                [c_qctID] = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' New objects get a fresh GUID, the current time, the current division and its warehouse, and
    ''' the current login as author. A loaded row overwrites all of these.
    ''' </summary>
    Private c_qctGUID As System.Guid = Guid.NewGuid
    Public Property GUID() As System.Guid
        Get
            Return ([c_qctGUID])
        End Get
        Set(ByVal Value As System.Guid)
            If ([c_qctGUID] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctGUID")
                End If
                [c_qctGUID] = Value
            End If
        End Set
    End Property
    Private c_qctTitle As String = ""
    Public Property Title() As String
        Get
            Return ([c_qctTitle])
        End Get
        Set(ByVal Value As String)
            If ([c_qctTitle] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctTitle")
                End If
                [c_qctTitle] = Value
            End If
        End Set
    End Property
    Private c_qctWarehouse As Integer = shop.DevisionServices.CurrentDevision.Warehouse
    Public Property Warehouse() As Integer
        Get
            Return ([c_qctWarehouse])
        End Get
        Set(ByVal Value As Integer)
            If ([c_qctWarehouse] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctWarehouse")
                End If
                [c_qctWarehouse] = Value
            End If
        End Set
    End Property
    Private c_qctDevision As Integer = shop.DevisionServices.CurrentDevision.ID
    Public Property Devision() As Integer
        Get
            Return ([c_qctDevision])
        End Get
        Set(ByVal Value As Integer)
            If ([c_qctDevision] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctDevision")
                End If
                [c_qctDevision] = Value
            End If
        End Set
    End Property
    Private c_qctManager As String = ""
    Public Property Manager() As String
        Get
            Return ([c_qctManager])
        End Get
        Set(ByVal Value As String)
            If ([c_qctManager] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctManager")
                End If
                [c_qctManager] = Value
            End If
        End Set
    End Property
    Private c_qctDate As Date = Now
    Public Property [Date]() As Date
        Get
            Return ([c_qctDate])
        End Get
        Set(ByVal Value As Date)
            If ([c_qctDate] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctDate")
                End If
                [c_qctDate] = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Date.MinValue stands for not completed. LoadInfo maps a database null to it, while SaveSQL
    ''' passes the value on unchanged.
    ''' </summary>
    Private c_qctCompleted As Date = Date.MinValue
    Public Property Completed() As Date
        Get
            Return ([c_qctCompleted])
        End Get
        Set(ByVal Value As Date)
            If ([c_qctCompleted] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctCompleted")
                End If
                [c_qctCompleted] = Value
            End If
        End Set
    End Property
    Private c_qctAuthor As String = Program.Session.CurrentLogin.Login
    Public Property Author() As String
        Get
            Return ([c_qctAuthor])
        End Get
        Set(ByVal Value As String)
            If ([c_qctAuthor] <> Value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "qctAuthor")
                End If
                [c_qctAuthor] = Value
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Creates a frmQueueTaskDifferents form and returns its CheckTask result for this task's ID,
    ''' passed as text. No field of the object is changed here.
    ''' </summary>
    Public Function Close() As Boolean
        Dim dialog As New frmQueueTaskDifferents()
        Return dialog.CheckTask(CStr(ID))
    End Function

#Region "query functions"

    ''' <summary>
    ''' Assigns fields directly, bypassing the setters so no IsChanged events fire. A null
    ''' qctDevision or qctCompleted becomes 0 or Date.MinValue, the sentinels SaveSQL reads back.
    ''' Clearing c_Loading last turns on change tracking.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_qctID = reader("qctID")
        c_qctGUID = reader("qctGUID")
        c_qctTitle = reader("qctTitle")
        c_qctManager = reader("qctManager")
        c_qctDate = reader("qctDate")
        c_qctWarehouse = reader("qctWarehouse")
        If Not IsDBNull(reader("qctDevision")) Then
            c_qctDevision = reader("qctDevision")
        Else
            c_qctDevision = 0
        End If
        If Not IsDBNull(reader("qctCompleted")) Then
            c_qctCompleted = reader("qctCompleted")
        Else
            c_qctCompleted = Date.MinValue
        End If
        c_qctAuthor = reader("qctAuthor")
        c_Loading = False
    End Sub

#End Region

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        MyBase.New()
        Me.LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks a new, unsaved object whose c_Loading stays True, so setter calls neither
    ''' set Changed nor raise IsChanged. Any other id reads that row, optionally on the given
    ''' connection. If no row matches, the object keeps its defaults, is not new, and does not track
    ''' edits.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        MyBase.New()
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [WMSQueueTasks] WHERE qctID = " & id, False, connection)
            If reader.Read() Then
                Me.LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the row by stored ID on the default connection. A new object returns at once, and a
    ''' missing row leaves the fields as they were.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [WMSQueueTasks] WHERE qctID = " & Me.c_qctID, False, Nothing)
        If reader.Read() Then Me.LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' SaveSQL checks the same c_IsNew flag, so a new object always gets the INSERT. Failure is
    ''' judged only by Program.Session.LastException. On failure, IsNew and Changed stay as they
    ''' were and no event fires.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim query As String = SaveSQL()
        If c_IsNew Then
            ' The value returned by the trailing SELECT @@IDENTITY becomes the new ID, so the next
            ' Save updates this row.
            c_qctID = Program.Session.ExecuteScalar(query, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(query, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Lists every column except the key qctID: the INSERT leaves it to the database, and the
    ''' UPDATE uses it in the WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("qctGUID", [c_qctGUID], False)
            .Add("qctTitle", [c_qctTitle], False)
            .Add("qctWarehouse", [c_qctWarehouse], False)
            ' Writing 0 as Nothing mirrors LoadInfo, so a row loaded with a null division saves
            ' back as null rather than 0.
            If c_qctDevision = 0 Then
                .Add("qctDevision", Nothing, False)
            Else
                .Add("qctDevision", [c_qctDevision], False)
            End If
            .Add("qctManager", [c_qctManager], False)
            .Add("qctDate", [c_qctDate], False)
            .Add("qctCompleted", [c_qctCompleted], False)
            .Add("qctAuthor", [c_qctAuthor], False)
        End With
        Dim query As String = ""
        If c_IsNew Then
            query = "INSERT INTO [WMSQueueTasks]" & sql.InsertData() & " SELECT @@IDENTITY"
        Else
            query = "UPDATE [WMSQueueTasks]" & sql.UpdateData() & " WHERE qctID = " & c_qctID
        End If
        Return query
    End Function

#Region "relations source"

#End Region

End Class
