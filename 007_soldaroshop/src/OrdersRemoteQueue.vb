''' <summary>
''' Wraps one row of the OrdersRemoteQueue table, loaded either from an open SessionReader or by
''' remID, and writes it back through Program.Session. The GUID, Link and Count setters mark the
''' object Changed and raise IsChanged only after LoadInfo has cleared c_Loading, so values assigned
''' while loading are not flagged. Save builds its statement with SaveSQL. A new object is inserted
''' and takes its remID from the returned identity, while an existing one is updated by remID.
''' Success in both cases is judged by Session.LastException being Nothing.
''' </summary>
Public Class OrdersRemoteQueue
    ''' <summary>
    ''' Stays True until LoadInfo runs. An object built with id 0, or whose row is not found, never
    ''' loads, so its setters change values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_remID As Integer
    Private c_remGUID As Guid = System.Guid.NewGuid()
    Private c_remLink As Integer = 0
    ''' <summary>
    ''' Default for objects that are never loaded; LoadInfo replaces it with the stored author.
    ''' SaveSQL writes neither this nor the status fields.
    ''' </summary>
    Private c_remAuthor As String = Program.Session.CurrentLogin.Login
    Private c_remStatus As Integer = 0
    Private c_remStatusDate As Date
    Private c_remStatusAuthor As String
    Private c_remCount As Double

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
    Public ReadOnly Property ID() As Integer
        Get
            Return c_remID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_remGUID
        End Get
        Set(value As Guid)
            If c_remGUID <> value Then
                ' The flag and event come before the field is assigned, so a handler that reads
                ' GUID still sees the old value.
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "remGUID")
                End If
                c_remGUID = value
            End If
        End Set
    End Property
    Public Property Link() As Integer
        Get
            Return c_remLink
        End Get
        Set(value As Integer)
            If c_remLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "remLink")
                End If
                c_remLink = value
            End If
        End Set
    End Property
    Public ReadOnly Property Author() As String
        Get
            Return c_remAuthor
        End Get
    End Property
    Public ReadOnly Property Status() As Integer
        Get
            Return c_remStatus
        End Get
    End Property
    Public ReadOnly Property StatusDate() As Date
        Get
            Return c_remStatusDate
        End Get
    End Property
    Public ReadOnly Property StatusAuthor() As String
        Get
            Return c_remStatusAuthor
        End Get
    End Property
    Public Property Count() As Double
        Get
            Return c_remCount
        End Get
        Set(value As Double)
            If c_remCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "remCount")
                End If
                c_remCount = value
            End If
        End Set
    End Property

    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_remID = reader.Item("remID")
        c_remGUID = reader.Item("remGUID")
        c_remLink = reader.Item("remLink")
        c_remAuthor = reader.Item("remAuthor")
        c_remStatus = reader.Item("remStatus")
        c_remStatusDate = reader.Item("remStatusDate")
        c_remStatusAuthor = reader.Item("remStatusAuthor")
        c_remCount = reader.Item("remCount")
        ' Clearing the flag last keeps the assignments above from counting as edits. LoadInfo does
        ' not reset Changed, so a Reload after edits leaves Changed as it was.
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' Zero marks a row not yet stored: no query runs, and IsNew stays True until Save inserts
        ' the row.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrdersRemoteQueue] WHERE remID = " & id, False, connection)
            ' If no row has this remID, the fields keep their defaults and IsNew stays False, so a
            ' later Save builds an UPDATE for that remID.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new object has no row to read back.
        If IsNew Then Return
        Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrdersRemoteQueue] WHERE remID = " & c_remID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' SaveSQL appends SELECT @@IDENTITY to the INSERT, so the scalar returned is the new
            ' remID.
            c_remID = Program.Session.ExecuteScalar(sql, False, connection)
            ' Failure is detected only through Session.LastException. On failure IsNew and Changed
            ' are left unchanged, so the next call again builds an INSERT.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function SaveSQL() As String
        Dim s As New services.SQL.classSQLCollection
        With s
            ' Only these three columns are written. The remID, author and status columns are not
            ' part of either statement.
            .Add("remGUID", c_remGUID, False)
            .Add("remLink", c_remLink, False)
            .Add("remCount", c_remCount, False)
        End With

        Dim result As String = ""
        If c_IsNew Then
            result = "INSERT INTO [OrdersRemoteQueue]" & s.InsertData() & " SELECT @@IDENTITY"
        Else
            ' Example: an existing object with remID 42 yields an UPDATE ending in WHERE remID =
            ' 42.
            result = "UPDATE [OrdersRemoteQueue]" & s.UpdateData() & " WHERE remID = " & c_remID
        End If

        Return result
    End Function
End Class
