''' <summary>
''' Represents one row of the PersonalVacancy table: it loads the row by id or from a reader the
''' caller has positioned, tracks edits, and writes the row back. Both constructors first fill in
''' defaults while c_Loading is set. LoadInfo then copies the row into the backing fields and clears
''' c_Loading. From then on, any setter given a different value sets Changed and raises IsChanged.
''' Save gets its statement from SaveSQL, which builds an INSERT for a new record and an UPDATE
''' otherwise. SaveSQL writes ten columns; ID, Created and Author are only ever read.
''' </summary>
Public Class PersonalVacancy
    ''' <summary>
    ''' While True, property setters store values without marking the record changed or raising
    ''' IsChanged. LoadInfo clears it, as does the constructor for a new record.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by a setter only outside loading. Cleared by both constructors and by a successful Save.
    ''' </summary>
    Private c_Changed As Boolean
    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    ''' <summary>
    ''' True only when the record was constructed with id 0, and cleared once Save's insert
    ''' succeeds. It picks INSERT or UPDATE in SaveSQL and makes Reload return at once.
    ''' </summary>
    Private c_IsNew As Boolean
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ''' <summary>
    ''' Assigned only by LoadInfo and by Save after an insert, so it stays 0 for a new record.
    ''' </summary>
    Private c_vacID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_vacID
        End Get
    End Property
    Private c_vacTitle As String
    Public Property Title As String
        Get
            Return c_vacTitle
        End Get
        Set(ByVal value As String)
            ' The value is compared first, so assigning the same value raises nothing. VB string
            ' comparison treats Nothing as equal to "", so setting Nothing over "" is not a
            ' change. The event fires before the field is updated, so a handler reading Title
            ' still sees the old text.
            If c_vacTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacTitle")
                End If
                c_vacTitle = value
            End If
        End Set
    End Property
    Private c_vacDevision As Integer
    Public Property Devision As Integer
        Get
            Return c_vacDevision
        End Get
        Set(ByVal value As Integer)
            If c_vacDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacDevision")
                End If
                c_vacDevision = value
            End If
        End Set
    End Property
    Private c_vacCreated As Date
    Public Property Created As Date
        Get
            Return c_vacCreated
        End Get
        Set(ByVal value As Date)
            If c_vacCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacCreated")
                End If
                c_vacCreated = value
            End If
        End Set
    End Property
    Private c_vacAuthor As String
    Public Property Author As String
        Get
            Return c_vacAuthor
        End Get
        Set(ByVal value As String)
            If c_vacAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacAuthor")
                End If
                c_vacAuthor = value
            End If
        End Set
    End Property
    Private c_vacActive As Boolean
    Public Property Active As Boolean
        Get
            Return c_vacActive
        End Get
        Set(ByVal value As Boolean)
            If c_vacActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacActive")
                End If
                c_vacActive = value
            End If
        End Set
    End Property
    Private c_vacZPFrom As Double
    Public Property ZPFrom As Double
        Get
            Return c_vacZPFrom
        End Get
        Set(ByVal value As Double)
            ' The comparison is exact, so 1.0 replaced by 1.0000001 counts as a change and raises
            ' IsChanged.
            If c_vacZPFrom <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacZPFrom")
                End If
                c_vacZPFrom = value
            End If
        End Set
    End Property
    Private c_vacZPTo As Double
    Public Property ZPTo As Double
        Get
            Return c_vacZPTo
        End Get
        Set(ByVal value As Double)
            If c_vacZPTo <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacZPTo")
                End If
                c_vacZPTo = value
            End If
        End Set
    End Property
    Private c_vacMode As Integer
    Public Property Mode As Integer
        Get
            Return c_vacMode
        End Get
        Set(ByVal value As Integer)
            If c_vacMode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacMode")
                End If
                c_vacMode = value
            End If
        End Set
    End Property
    Private c_vacTasks As String
    Public Property Tasks As String
        Get
            Return c_vacTasks
        End Get
        Set(ByVal value As String)
            If c_vacTasks <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacTasks")
                End If
                c_vacTasks = value
            End If
        End Set
    End Property
    Private c_vacMust As String
    Public Property Must As String
        Get
            Return c_vacMust
        End Get
        Set(ByVal value As String)
            If c_vacMust <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacMust")
                End If
                c_vacMust = value
            End If
        End Set
    End Property
    Private c_vacConditions As String
    Public Property Conditions As String
        Get
            Return c_vacConditions
        End Get
        Set(ByVal value As String)
            If c_vacConditions <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacConditions")
                End If
                c_vacConditions = value
            End If
        End Set
    End Property
    Private c_vacComment As String
    Public Property Comment As String
        Get
            Return c_vacComment
        End Get
        Set(ByVal value As String)
            If c_vacComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "vacComment")
                End If
                c_vacComment = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' prop carries the database column name, such as "vacZPTo", not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)


    ''' <summary>
    ''' Writes the backing fields directly rather than through the setters, so loading raises no
    ''' IsChanged and leaves Changed as it was. Each reader value is converted to its field's type
    ''' on assignment.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_vacID = reader.Item("vacID")
        c_vacTitle = reader.Item("vacTitle")
        c_vacDevision = reader.Item("vacDevision")
        c_vacCreated = reader.Item("vacCreated")
        c_vacAuthor = reader.Item("vacAuthor")
        c_vacActive = reader.Item("vacActive")
        c_vacZPFrom = reader.Item("vacZPFrom")
        c_vacZPTo = reader.Item("vacZPTo")
        c_vacMode = reader.Item("vacMode")
        c_vacTasks = reader.Item("vacTasks")
        c_vacMust = reader.Item("vacMust")
        c_vacConditions = reader.Item("vacConditions")
        c_vacComment = reader.Item("vacComment")

        ' Cleared only after every field is filled, so change tracking starts with the loaded
        ' values as its baseline.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have advanced the reader to a row, and this constructor does not
    ''' close it. The defaults set below are all overwritten by LoadInfo.
    ''' </summary>
    Public Sub New(ByVal reader As services.SessionReader)
        c_Loading = True
        c_Changed = False

        c_IsNew = False

        c_vacTitle = ""
        ' A record's default division is whichever division is current when it is constructed.
        c_vacDevision = shop.DevisionServices.CurrentDevision.ID
        c_vacCreated = Now
        c_vacActive = True
        c_vacZPFrom = 0
        c_vacZPTo = 0
        c_vacMode = 0
        c_vacTasks = ""
        c_vacMust = ""
        c_vacConditions = ""
        c_vacComment = ""

        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 gives a new, unsaved record with defaults. Any other id is looked up. If no row
    ''' matches, LoadInfo never runs: c_Loading stays True, ID stays 0 and IsNew is False, so later
    ''' edits through the setters do not set Changed.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False

        c_IsNew = False

        c_vacTitle = ""
        c_vacDevision = shop.DevisionServices.CurrentDevision.ID
        c_vacCreated = Now
        c_vacActive = True
        c_vacZPFrom = 0
        c_vacZPTo = 0
        c_vacMode = 0
        c_vacTasks = ""
        c_vacMust = ""
        c_vacConditions = ""
        c_vacComment = ""


        If id = 0 Then
            c_IsNew = True
            c_Loading = False
        Else
            ' The integer id is appended as text, so id 42 yields "... WHERE vacID = 42". The
            ' optional connection is passed straight to the session.
            Dim sqlReader As services.SessionReader = PublicData.Session.ExecuteReader("SELECT * FROM [PersonalVacancy] WHERE vacID = " & id, False, connection)
            Try
                If sqlReader.Read Then
                    LoadInfo(sqlReader)
                End If
            Finally
                ' Finally closes the reader even when Read or LoadInfo throws.
                sqlReader.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the row by the current ID on the session's default connection and overwrites any
    ''' unsaved edits. LoadInfo does not reset Changed, so the flag keeps its value from before the
    ''' reload.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim sqlReader As services.SessionReader = PublicData.Session.ExecuteReader("SELECT * FROM [PersonalVacancy] WHERE vacID = " & c_vacID, False, Nothing)
        Try
            If sqlReader.Read Then
                LoadInfo(sqlReader)
            End If
        Finally
            sqlReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Success is judged by PublicData.Session.LastException after the call, not by what the call
    ''' returns. On failure IsNew and Changed are left untouched and False is returned.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQLText As String = SaveSQL()
        If c_IsNew Then
            ' The scalar is the value produced by the trailing SELECT @@IDENTITY in SaveSQL. It is
            ' assigned to the id before LastException is checked.
            c_vacID = PublicData.Session.ExecuteScalar(SQLText, False, connection)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                ' Only after the new id is known and no exception was recorded does the record
                ' become an existing one, so the next Save issues an UPDATE.
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(SQLText, False, connection)
            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Public, so the statement can be built without running it. The same ten columns go into both
    ''' the INSERT and the UPDATE.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim SQL As New services.SQL.classSQLCollection
        With SQL

            .Add("vacTitle", c_vacTitle, False)
            .Add("vacDevision", c_vacDevision, False)
            .Add("vacActive", c_vacActive, False)
            .Add("vacZPFrom", c_vacZPFrom, False)
            .Add("vacZPTo", c_vacZPTo, False)
            .Add("vacMode", c_vacMode, False)
            .Add("vacTasks", c_vacTasks, False)
            .Add("vacMust", c_vacMust, False)
            .Add("vacConditions", c_vacConditions, False)
            .Add("vacComment", c_vacComment, False)

        End With

        Dim sqlText As String = ""
        ' For a new record the insert text is followed by " SELECT @@IDENTITY", so one round trip
        ' returns the generated key. For id 42 the statement ends with " WHERE vacID = 42".
        If c_IsNew Then
            sqlText = "INSERT INTO [PersonalVacancy]" & SQL.InsertData() & " SELECT @@IDENTITY"
        Else
            sqlText = "UPDATE [PersonalVacancy]" & SQL.UpdateData() & " WHERE vacID = " & c_vacID
        End If

        Return sqlText
    End Function
End Class
