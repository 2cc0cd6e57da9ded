' Maps rows of the [RadiosGroups], [RadioTime] and [WebForms] tables to objects through
' Program.Session. Each class is built from an already positioned SessionReader, from an integer
' ID, or (for the first two) from a GUID; an ID of 0 or an empty GUID makes a new, unsaved record
' with defaults and runs no query. LoadInfo copies columns into fields, while Save asks SaveSQL
' for an INSERT or UPDATE built by classSQLCollection and, for a new record, stores the identity
' returned by SELECT @@IDENTITY as the ID. Every Save judges success by
' Program.Session.LastException being Nothing afterwards, not by a return value.
Imports soldaro.services

''' <summary>
''' A group row: ID is the identity key used in UPDATE and Reload, and GUID is an alternate lookup
''' key.
''' </summary>
Public Class RadiosGroups
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False
    Dim c_radgID As Integer
    ''' <summary>
    ''' A new group gets a fresh GUID up front, so it already has one when inserted; LoadInfo
    ''' overwrites it for loaded rows.
    ''' </summary>
    Dim c_radgGUID As Guid = Guid.NewGuid()
    Dim c_radgTitle As String = ""
    Dim c_radgActive As Boolean = True
    Dim c_radgURL As String = ""
    Dim c_radgURL2 As String = ""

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

    Public ReadOnly Property ID As Integer
        Get
            Return c_radgID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_radgGUID
        End Get
        Set(ByVal value As Guid)
            If c_radgGUID <> value Then
                c_radgGUID = value
            End If
        End Set
    End Property
    Public Property Title As String
        Get
            Return c_radgTitle
        End Get
        Set(ByVal value As String)
            If c_radgTitle <> value Then
                c_radgTitle = value
            End If
        End Set
    End Property
    Public Property Active As Boolean
        Get
            Return c_radgActive
        End Get
        Set(ByVal value As Boolean)
            If c_radgActive <> value Then
                c_radgActive = value
            End If
        End Set
    End Property
    Public Property URL As String
        Get
            Return c_radgURL
        End Get
        Set(ByVal value As String)
            If c_radgURL <> value Then
                c_radgURL = value
            End If
        End Set
    End Property
    Public Property URL2 As String
        Get
            Return c_radgURL2
        End Get
        Set(ByVal value As String)
            If c_radgURL2 <> value Then
                c_radgURL2 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Expects the reader to be on a row already. radgURL and radgURL2 may be NULL and then become
    ''' Nothing rather than the "" default; the other columns are converted directly, so they must
    ''' be non-null.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_radgID = reader.Item("radgID")
        c_radgGUID = reader.Item("radgGUID")
        c_radgTitle = reader.Item("radgTitle")
        c_radgActive = reader.Item("radgActive")

        If Not IsDBNull(reader.Item("radgURL")) Then
            c_radgURL = reader.Item("radgURL")
        Else
            c_radgURL = Nothing
        End If

        If Not IsDBNull(reader.Item("radgURL2")) Then
            c_radgURL2 = reader.Item("radgURL2")
        Else
            c_radgURL2 = Nothing
        End If

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks a new record and returns before any query. If a non-zero id matches no row,
    ''' the fields keep their defaults and IsNew stays False, with ID left at 0.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Return
        End If

        ' The caller's connection, when given, is passed through to the session; the skipped
        ' middle argument keeps its default.
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroups] WHERE radgID = " & id, , connection)

        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' A new record has no row yet, so there is nothing to reload; otherwise the row is read again
    ''' by the current ID.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroups] WHERE radgID = " & c_radgID)

        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' Comparing a Guid with Nothing tests for Guid.Empty, which here plays the role that 0
        ' plays for the integer constructor.
        If id = Nothing Then
            c_IsNew = True
            Return
        End If

        ' The GUID is embedded as a quoted string literal in the WHERE clause.
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroups] WHERE radgGUID = '" & id.ToString & "'", , connection)

        If reader.Read Then
            LoadInfo(reader)
        End If

        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sSQL As String = SaveSQL()
        If c_IsNew Then
            c_radgID = Program.Session.ExecuteScalar(sSQL, , connection)
            ' If the insert failed, IsNew stays True, so the next Save tries the INSERT again.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sSQL, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The same column list serves both statements; radgID is left out because it is the identity
    ''' column and the UPDATE key.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim obj_items As New soldaro.services.SQL.classSQLCollection

        With obj_items
            .Add("radgGUID", c_radgGUID)
            .Add("radgTitle", c_radgTitle)
            .Add("radgActive", c_radgActive)
            .Add("radgURL", c_radgURL)
            .Add("radgURL2", c_radgURL2)
        End With

        Dim sSQL As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY is appended here so that Save's ExecuteScalar reads back the new
            ' key.
            sSQL = "INSERT INTO [RadiosGroups]" & obj_items.InsertData() & " SELECT @@IDENTITY"
        Else
            sSQL = "UPDATE [RadiosGroups]" & obj_items.UpdateData() & " WHERE radgID = " & c_radgID
        End If

        Return sSQL
    End Function

    ''' <summary>
    ''' Opens frmRadiosGroup on this instance and returns whatever its Edit reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frm As New frmRadiosGroup
        Return frm.Edit(Me)
    End Function
End Class

''' <summary>
''' A scheduled time entry; a new instance starts at the current time of day, with Count 1, the
''' current login as author and the current moment as creation time.
''' </summary>
Public Class RadioTime
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False
    Dim c_radtID As Integer
    Dim c_radtGUID As Guid = Guid.NewGuid()
    Dim c_radtTime As TimeSpan = Now.TimeOfDay
    ''' <summary>
    ''' 0 means no weekday; SaveSQL writes it as NULL, and LoadInfo maps NULL back to 0.
    ''' </summary>
    Dim c_radtWeekDay As Integer = 0
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, which stands for no specific date here and round-trips
    ''' to NULL in the same way.
    ''' </summary>
    Dim c_radtDate As Date = Nothing
    Dim c_radtCount As Integer = 1
    Dim c_radtInterval As Integer = 0
    ''' <summary>
    ''' Evaluated in every constructor, including the reader and lookup ones, so
    ''' Program.Session.CurrentLogin must be available before any RadioTime is created.
    ''' </summary>
    Dim c_radtAuthor As String = Program.Session.CurrentLogin.Login
    Dim c_radtCreated As Date = Now
    Dim c_radtActive As Boolean = True
    Dim c_radtGroup As Integer = 0
    Dim c_radtContent As Integer = 0
    Dim c_radtPriority As Integer = 0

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

    Public ReadOnly Property ID As Integer
        Get
            Return c_radtID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_radtGUID
        End Get
        Set(ByVal value As Guid)
            If c_radtGUID <> value Then
                c_radtGUID = value
            End If
        End Set
    End Property
    Public Property Time As TimeSpan
        Get
            Return c_radtTime
        End Get
        Set(ByVal value As TimeSpan)
            If c_radtTime <> value Then
                c_radtTime = value
            End If
        End Set
    End Property
    Public Property WeekDay As Integer
        Get
            Return c_radtWeekDay
        End Get
        Set(ByVal value As Integer)
            If c_radtWeekDay <> value Then
                c_radtWeekDay = value
            End If
        End Set
    End Property
    Public Property [Date] As Date
        Get
            Return c_radtDate
        End Get
        Set(ByVal value As Date)
            If c_radtDate <> value Then
                c_radtDate = value
            End If
        End Set
    End Property
    Public Property Count As Integer
        Get
            Return c_radtCount
        End Get
        Set(ByVal value As Integer)
            If c_radtCount <> value Then
                c_radtCount = value
            End If
        End Set
    End Property
    Public Property Interval As Integer
        Get
            Return c_radtInterval
        End Get
        Set(ByVal value As Integer)
            If c_radtInterval <> value Then
                c_radtInterval = value
            End If
        End Set
    End Property
    Public Property Author As String
        Get
            Return c_radtAuthor
        End Get
        Set(ByVal value As String)
            If c_radtAuthor <> value Then
                c_radtAuthor = value
            End If
        End Set
    End Property
    Public Property Created As Date
        Get
            Return c_radtCreated
        End Get
        Set(ByVal value As Date)
            If c_radtCreated <> value Then
                c_radtCreated = value
            End If
        End Set
    End Property
    Public Property Active As Boolean
        Get
            Return c_radtActive
        End Get
        Set(ByVal value As Boolean)
            If c_radtActive <> value Then
                c_radtActive = value
            End If
        End Set
    End Property
    Public Property GroupAds As Integer
        Get
            Return c_radtGroup
        End Get
        Set(ByVal value As Integer)
            If c_radtGroup <> value Then
                c_radtGroup = value
            End If
        End Set
    End Property
    Public Property Content As Integer
        Get
            Return c_radtContent
        End Get
        Set(ByVal value As Integer)
            If c_radtContent <> value Then
                c_radtContent = value
            End If
        End Set
    End Property

    Public Property Priority As Integer
        Get
            Return c_radtPriority
        End Get
        Set(ByVal value As Integer)
            If c_radtPriority <> value Then
                c_radtPriority = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL radtWeekDay becomes 0 and NULL radtDate becomes Date.MinValue, mirroring SaveSQL, so an
    ''' unset value survives a save and reload. The remaining columns are converted directly and
    ''' must be non-null.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_radtID = reader.Item("radtID")
        c_radtGUID = reader.Item("radtGUID")
        c_radtTime = reader.Item("radtTime")

        If Not IsDBNull(reader.Item("radtWeekDay")) Then
            c_radtWeekDay = reader.Item("radtWeekDay")
        Else
            c_radtWeekDay = 0
        End If

        If Not IsDBNull(reader.Item("radtDate")) Then
            c_radtDate = reader.Item("radtDate")
        Else
            c_radtDate = Nothing
        End If

        c_radtCount = reader.Item("radtCount")
        c_radtInterval = reader.Item("radtInterval")
        c_radtAuthor = reader.Item("radtAuthor")
        c_radtCreated = reader.Item("radtCreated")
        c_radtActive = reader.Item("radtActive")
        c_radtGroup = reader.Item("radtGroup")
        c_radtContent = reader.Item("radtContent")
        c_radtPriority = reader.Item("radtPriority")

        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Same rules as the group lookup: id 0 gives a new record, and an unmatched id leaves the
    ''' defaults with IsNew False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadioTime] WHERE radtID = " & id, , connection)

            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rereads by the current ID and overwrites every loaded field, including any unsaved property
    ''' changes.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadioTime] WHERE radtID = " & c_radtID)

        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Guid.Empty marks a new record; any other value is looked up through the radtGUID column.
    ''' </summary>
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [RadioTime] WHERE radtGUID = '" & id.ToString & "'", , connection)

            If reader.Read Then
                LoadInfo(reader)
            End If

            reader.Close()
        End If
    End Sub

    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sSQL As String = SaveSQL()
        If c_IsNew Then
            c_radtID = Program.Session.ExecuteScalar(sSQL, , connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sSQL, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Author and Created are loaded but are not in this column list, so setting them does not
    ''' change the stored row.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim obj_items As New soldaro.services.SQL.classSQLCollection

        With obj_items
            .Add("radtGUID", c_radtGUID)
            .Add("radtTime", c_radtTime)

            ' Example: WeekDay 0 is sent as NULL, while WeekDay 3 is sent as 3.
            If c_radtWeekDay = 0 Then
                .Add("radtWeekDay", Nothing)
            Else
                .Add("radtWeekDay", c_radtWeekDay)
            End If

            ' A Date equal to Nothing, that is Date.MinValue, is written as NULL rather than as
            ' that minimal date.
            If c_radtDate = Nothing Then
                .Add("radtDate", Nothing)
            Else
                .Add("radtDate", c_radtDate)
            End If

            .Add("radtCount", c_radtCount)
            .Add("radtInterval", c_radtInterval)
            .Add("radtActive", c_radtActive)
            .Add("radtGroup", c_radtGroup)
            .Add("radtContent", c_radtContent)
            .Add("radtPriority", c_radtPriority)

        End With

        Dim sSQL As String = ""
        If c_IsNew Then
            sSQL = "INSERT INTO [RadioTime]" & obj_items.InsertData() & " SELECT @@IDENTITY"
        Else
            sSQL = "UPDATE [RadioTime]" & obj_items.UpdateData() & " WHERE radtID = " & c_radtID
        End If

        Return sSQL
    End Function

    Public Function Edit() As Boolean
        Dim frm As New frmRadioTime
        Return frm.Edit(Me)
    End Function

End Class

''' <summary>
''' A web form row with no GUID and no change tracking; its reads go through the callback form of
''' ExecuteReader.
''' </summary>
Public Class WebForms
    Dim c_IsNew As Boolean = False
    Dim c_frmID As Integer
    Dim c_frmType As Integer
    Dim c_frmURL As String
    Dim c_frmName As String

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID As Integer
        Get
            Return c_frmID
        End Get
    End Property
    Public Property Type As Integer
        Get
            Return c_frmType
        End Get
        Set(value As Integer)
            c_frmType = value
        End Set
    End Property
    Public Property URL As String
        Get
            Return c_frmURL
        End Get
        Set(value As String)
            c_frmURL = value
        End Set
    End Property
    Public Property Name As String
        Get
            Return c_frmName
        End Get
        Set(value As String)
            c_frmName = value
        End Set
    End Property

    ''' <summary>
    ''' All four columns are converted directly, so none may be NULL.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_frmID = reader.Item("frmID")
        c_frmType = reader.Item("frmType")
        c_frmURL = reader.Item("frmURL")
        c_frmName = reader.Item("frmName")
    End Sub

    ''' <summary>
    ''' Returns the name, so list and combo controls that show items through ToString display it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return c_frmName
    End Function

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks a new record; otherwise the fields are filled only if the callback reports
    ''' e.IsOk and a row is found.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        If id = 0 Then
            c_IsNew = True
        Else
            Program.Session.ExecuteReader("SELECT * FROM [WebForms] WHERE frmID = " & id, Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                              If e.IsOk Then
                                                                                                  If e.Reader.Read Then
                                                                                                      LoadInfo(e.Reader)
                                                                                                  End If
                                                                                              End If
                                                                                          End Sub, 60)
        End If
    End Sub

    Public Sub Reload()
        If IsNew Then Exit Sub

        ' Same callback pattern as the constructor; on failure or no row the current fields are
        ' left unchanged.
        Program.Session.ExecuteReader("SELECT * FROM [WebForms] WHERE frmID = " & c_frmID, Sub(e As soldaro.services.Session.ReaderArgs)
                                                                                              If e.IsOk Then
                                                                                                  If e.Reader.Read Then
                                                                                                      LoadInfo(e.Reader)
                                                                                                  End If
                                                                                              End If
                                                                                          End Sub, 60)
    End Sub

    Public Function Save() As Boolean
        Dim sSQL As String = SaveSQL()
        If c_IsNew Then
            c_frmID = Program.Session.ExecuteScalar(sSQL & " SELECT @@IDENTITY")
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sSQL)
            If Program.Session.LastException Is Nothing Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim obj_items As New soldaro.services.SQL.classSQLCollection

        With obj_items
            .Add("frmType", c_frmType)
            .Add("frmURL", c_frmURL)
            .Add("frmName", c_frmName)
        End With

        Dim sSQL As String = ""
        ' The returned INSERT has no identity query, so a caller running it directly does not get
        ' the new ID back.
        If c_IsNew Then
            sSQL = "INSERT INTO [WebForms]" & obj_items.InsertData()
        Else
            sSQL = "UPDATE [WebForms]" & obj_items.UpdateData() & " WHERE frmID = " & c_frmID
        End If

        Return sSQL
    End Function
End Class
