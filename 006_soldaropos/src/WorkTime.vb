' Holds one WorkTime table row as an editable schedule entry: scope, post, an optional date or
' weekday, begin and end times, a week parity mode and an active flag. Constructors fill the
' fields through LoadInfo, either from a supplied reader or from a row fetched by id; id 0 gives a
' new unsaved object. The tracked setters raise IsChanged and set Changed only after LoadInfo has
' finished. Save takes its statement from SaveSQL, inserting or updating depending on IsNew, and
' clears Changed when the session reports no exception.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class WorkTime

#Region "Constructors"
    ''' <summary>
    ''' With id 0 LoadInfo never runs, so c_Loading stays True and later setter calls never set
    ''' Changed or raise IsChanged. If no row matches a nonzero id, the fields keep their defaults
    ''' and IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If (id = 0) Then
            c_IsNew = True
        Else
            Dim DR As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WorkTime] WHERE wrtID = " & id, False, connection)
            If DR.Read Then
                LoadInfo(DR)
            End If
            DR.Close()
        End If
    End Sub
    ''' <summary>
    ''' The caller must already have moved the reader onto a row; this constructor does not close
    ''' it.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no IsChanged events fire while loading. A null wrtDate or
    ''' wrtWeekDay leaves the field as it was, which on Reload means the previous value. Null begin
    ''' and end times become TimeSpan.Zero, and a null link becomes an empty Guid.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wrtID = reader("wrtID")
        c_wrtGUID = reader("wrtGUID")
        c_wrtScope = reader("wrtScope")
        c_wrtPost = reader("wrtPost")
        If Not IsDBNull(reader("wrtDate")) Then c_wrtDate = reader("wrtDate")
        If Not IsDBNull(reader("wrtWeekDay")) Then c_wrtWeekDay = reader("wrtWeekDay")
        If Not IsDBNull(reader("wrtBegin")) Then c_wrtBegin = reader("wrtBegin") Else c_wrtBegin = TimeSpan.Zero
        If Not IsDBNull(reader("wrtEnds")) Then c_wrtEnds = reader("wrtEnds") Else c_wrtEnds = TimeSpan.Zero
        c_wrtWeek = reader("wrtWeek")
        c_wrtAuthor = reader("wrtAuthor")
        c_wrtCreated = reader("wrtCreated")
        c_wrtType = reader("wrtType")
        c_wrtActive = reader("wrtActive")
        c_wrtUnActiveReason = reader("wrtUnActiveReason")
        c_wrtSource = reader("wrtSource")
        If Not IsDBNull(reader("wrtLink")) Then c_wrtLink = reader("wrtLink") Else c_wrtLink = Nothing

        ' Cleared last, so change tracking starts only once every field is filled.
        c_Loading = False
    End Sub
#End Region

#Region "Properties"
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_wrtID As Integer
    ''' <summary>
    ''' New objects get a fresh GUID; loading a row overwrites it.
    ''' </summary>
    Private c_wrtGUID As Guid = Guid.NewGuid()
    Private c_wrtPost As Integer = 0
    Private c_wrtScope As Integer = 0
    ''' <summary>
    ''' Date.MinValue, weekday 0 and TimeSpan.Zero mean "not set"; SaveSQL writes each of them as
    ''' null.
    ''' </summary>
    Private c_wrtDate As Date = Date.MinValue
    Private c_wrtWeekDay As Integer = 0
    Private c_wrtBegin As TimeSpan = TimeSpan.Zero
    Private c_wrtEnds As TimeSpan = TimeSpan.Zero
    Private c_wrtAuthor As String
    Private c_wrtCreated As Date
    Private c_wrtWeek As WeekModes = WeekModes.wmEvery
    Private c_wrtActive As Boolean = True
    Private c_wrtUnActiveReason As String = ""
    Private c_wrtType As Integer = 0
    ''' <summary>
    ''' Nothing gives Guid.Empty, which SaveSQL writes as null.
    ''' </summary>
    Private c_wrtLink As Guid = Nothing
    Private c_wrtSource As Integer = 0
    ''' <summary>
    ''' Refreshes object from database
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim DR As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WorkTime] WHERE wrtID = " & c_wrtID, False, Nothing)
        If DR.Read Then LoadInfo(DR)
        DR.Close()
    End Sub

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    ''' <summary>
    ''' Stored in wrtWeek as its integer value 0, 1 or 2.
    ''' </summary>
    Public Enum WeekModes
        wmEvery = 0
        wmEven = 1
        wmOdd = 2
    End Enum

    ''' <summary>
    ''' Active, Link, UnActiveReason, Type and Source have plain setters, so changing them never
    ''' sets Changed or raises IsChanged.
    ''' </summary>
    Public Property Active As Boolean
        Get
            Return c_wrtActive
        End Get
        Set(value As Boolean)
            c_wrtActive = value
        End Set
    End Property

    Public Property Link As Guid
        Get
            Return c_wrtLink
        End Get
        Set(value As Guid)
            c_wrtLink = value
        End Set
    End Property

    Public Property UnActiveReason As String
        Get
            Return c_wrtUnActiveReason
        End Get
        Set(value As String)
            c_wrtUnActiveReason = value
        End Set
    End Property

    Public Property Type As Integer
        Get
            Return c_wrtType
        End Get
        Set(value As Integer)
            c_wrtType = value
        End Set
    End Property

    Public Property Source As Integer
        Get
            Return c_wrtSource
        End Get
        Set(value As Integer)
            c_wrtSource = value
        End Set
    End Property

    Public ReadOnly Property ID As Integer
        Get
            Return c_wrtID
        End Get
    End Property
    ''' <summary>
    ''' Tracked setters act only on a real change. While loading they store the value silently.
    ''' Otherwise they raise IsChanged before updating the field, so a handler that reads the
    ''' property still sees the old value.
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_wrtGUID
        End Get
        Set(ByVal value As Guid)
            If c_wrtGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtGUID")
                End If
                c_wrtGUID = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Должность на которой работает сотрудник
    ''' </summary>
    Public Property Post As Integer
        Get
            Return c_wrtPost
        End Get
        Set(ByVal value As Integer)
            If c_wrtPost <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtPost")
                End If
                c_wrtPost = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Область видимости записи (wrtScope_ID ранее devID)
    ''' </summary>
    Public Property Scope As Integer
        Get
            Return c_wrtScope
        End Get
        Set(ByVal value As Integer)
            If c_wrtScope <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtScope")
                End If
                c_wrtScope = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Date.MinValue means the entry has no specific date.
    ''' </summary>
    Public Property [Date] As Date
        Get
            Return c_wrtDate
        End Get
        Set(ByVal value As Date)
            If c_wrtDate <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtDate")
                End If
                c_wrtDate = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' 0 means no weekday; it is saved as null.
    ''' </summary>
    Public Property WeekDay As Integer
        Get
            Return c_wrtWeekDay
        End Get
        Set(ByVal value As Integer)
            If c_wrtWeekDay <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtWeekDay")
                End If
                c_wrtWeekDay = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Because Zero means unset, a 00:00 begin is saved as null and reads back as Zero.
    ''' </summary>
    Public Property Begin As TimeSpan
        Get
            Return c_wrtBegin
        End Get
        Set(ByVal value As TimeSpan)
            If c_wrtBegin <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtBegin")
                End If
                c_wrtBegin = value
            End If
        End Set
    End Property
    Public Property Ends As TimeSpan
        Get
            Return c_wrtEnds
        End Get
        Set(ByVal value As TimeSpan)
            If c_wrtEnds <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtEnds")
                End If
                c_wrtEnds = value
            End If
        End Set
    End Property
    Public Property Author As String
        Get
            Return c_wrtAuthor
        End Get
        Set(ByVal value As String)
            If c_wrtAuthor <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtAuthor")
                End If
                c_wrtAuthor = value
            End If
        End Set
    End Property
    Public Property Created As Date
        Get
            Return c_wrtCreated
        End Get
        Set(ByVal value As Date)
            If c_wrtCreated <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtCreated")
                End If
                c_wrtCreated = value
            End If
        End Set
    End Property

    Public Property WeekMode As WeekModes
        Get
            Return c_wrtWeek
        End Get
        Set(value As WeekModes)
            If c_wrtWeek <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrtWeek")
                End If
                c_wrtWeek = value
            End If
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' SaveSQL is built before the branch, so while IsNew is true it produces an INSERT. Success is
    ''' judged only by Session.LastException being Nothing. On failure no flags change, so calling
    ''' Save again repeats the same insert or update.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim SQL As String = Me.SaveSQL

        If c_IsNew Then
            ' The appended SELECT returns the new identity as the scalar, which becomes this
            ' object's ID.
            c_wrtID = Program.Session.ExecuteScalar(SQL & " SELECT @@IDENTITY", False, connection)

            If (Program.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(SQL, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' wrtID, wrtAuthor and wrtCreated are not among the columns added, so changes to Author or
    ''' Created mark the object changed but are not written by this statement.
    ''' </summary>
    Public Function SaveSQL() As String
        With New classSQLCollection
            .Add("wrtGUID", c_wrtGUID, False)
            .Add("wrtScope", c_wrtScope, False)
            .Add("wrtPost", c_wrtPost, False)
            If c_wrtDate = Date.MinValue Then .Add("wrtDate", Nothing, False) Else .Add("wrtDate", c_wrtDate, False)
            If c_wrtWeekDay = 0 Then .Add("wrtWeekDay", Nothing, False) Else .Add("wrtWeekDay", c_wrtWeekDay, False)
            If c_wrtBegin = TimeSpan.Zero Then .Add("wrtBegin", Nothing, False) Else .Add("wrtBegin", c_wrtBegin, False)
            If c_wrtEnds = TimeSpan.Zero Then .Add("wrtEnds", Nothing, False) Else .Add("wrtEnds", c_wrtEnds, False)
            ' CInt stores the enum as 0, 1 or 2.
            .Add("wrtWeek", CInt(c_wrtWeek), False)
            .Add("wrtActive", c_wrtActive, False)
            .Add("wrtUnActiveReason", c_wrtUnActiveReason, False)
            .Add("wrtType", c_wrtType, False)
            .Add("wrtSource", c_wrtSource, False)
            If c_wrtLink = Nothing Then .Add("wrtLink", Nothing, False) Else .Add("wrtLink", c_wrtLink, False)

            Dim SQL As String = ""
            ' New objects get an INSERT; otherwise the row matching c_wrtID is updated.
            If c_IsNew Then
                SQL = "INSERT INTO [WorkTime]" & .InsertData
            Else
                SQL = "UPDATE [WorkTime]" & .UpdateData & " WHERE wrtID = " & c_wrtID
            End If

            Return SQL
        End With

    End Function
#End Region

End Class
