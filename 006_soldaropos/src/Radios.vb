' Maps rows of the Radios and RadiosGroupAds tables to editable objects. Each class fills its
' fields through a private LoadInfo from a SessionReader row, which it gets either directly or
' through constructors that query by integer ID or by GUID; an ID of 0 or an empty GUID instead
' marks the object as new. Callers change values through properties and then call Save. Save takes
' its statement from SaveSQL (an INSERT when new, otherwise an UPDATE keyed on the stored ID) and
' judges success by checking Program.Session.LastException. After a successful insert the returned
' identity becomes the ID, so later saves update that same row.
Imports soldaro.services
''' <summary>
''' Setters raise the Changed flag only when the new value differs, and a successful Save clears it,
''' so Changed tells whether there are edits made since the object was loaded or last saved.
''' </summary>
Public Class Radios
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Raised by any setter that stores a different value; LoadInfo writes the fields directly and
    ''' so leaves it untouched.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only when constructed with ID 0 or an empty GUID; it decides between INSERT and UPDATE
    ''' in SaveSQL and is cleared by a successful Save.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Private c_radID As Integer
    ''' <summary>
    ''' Starts as a fresh random GUID so a new radio already has one to insert; LoadInfo overwrites
    ''' it with the stored value.
    ''' </summary>
    Private c_radGUID As System.Guid = Guid.NewGuid
    Private c_radTitle As String
    Private c_radIP As String
    Private c_radMAC As String
    Private c_radDevision As Integer
    Private c_radGroup As Integer
    Private c_radActive As Boolean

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
    ''' <summary>
    ''' Copies one row into the fields; the caller must already have positioned the reader with
    ''' Read. Only radDevision and radGroup are checked for DBNull and become 0 when null, while the
    ''' other columns are assigned with no null check.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_radID = reader("radID")
        c_radGUID = reader("radGUID")
        c_radTitle = reader("radTitle")
        c_radIP = reader("radIP")
        c_radMAC = reader("radMAC")
        If Not IsDBNull(reader("radDevision")) Then
            c_radDevision = reader("radDevision")
        Else
            c_radDevision = 0
        End If
        If Not IsDBNull(reader("radGroup")) Then
            c_radGroup = reader("radGroup")
        Else
            c_radGroup = 0
        End If
        c_radActive = reader("radActive")
        c_Loading = False
    End Sub

    Public ReadOnly Property ID() As Integer
        Get
            Return c_radID
        End Get
    End Property
    Public Property GUID() As System.Guid
        Get
            Return c_radGUID
        End Get
        Set(ByVal Value As System.Guid)
            If c_radGUID <> Value Then
                c_radGUID = Value
                c_Changed = True
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_radTitle
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so setting "" on a
            ' title that was never loaded does not raise Changed.
            If c_radTitle <> Value Then
                c_radTitle = Value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property IP() As String
        Get
            Return c_radIP
        End Get
        Set(ByVal Value As String)
            If c_radIP <> Value Then
                c_radIP = Value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property MAC() As String
        Get
            Return c_radMAC
        End Get
        Set(ByVal Value As String)
            If c_radMAC <> Value Then
                c_radMAC = Value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Devision() As Integer
        Get
            Return c_radDevision
        End Get
        Set(ByVal Value As Integer)
            If c_radDevision <> Value Then
                c_radDevision = Value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Group() As Integer
        Get
            Return c_radGroup
        End Get
        Set(ByVal Value As Integer)
            If c_radGroup <> Value Then
                c_radGroup = Value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Active() As Boolean
        Get
            Return c_radActive
        End Get
        Set(ByVal Value As Boolean)
            If c_radActive <> Value Then
                c_radActive = Value
                c_Changed = True
            End If
        End Set
    End Property

    'constructors
    Public Sub New(ByVal reader As SessionReader)
        ' Used when the caller already holds a positioned reader, such as while stepping through a
        ' query over many radios; IsNew stays False.
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' ID 0 means a new, unsaved radio; any other ID is looked up, on the given connection if one
    ''' is passed.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As SessionReader
            ' The ID is appended as a number, giving for example SELECT * FROM [Radios] WHERE
            ' radID = 7.
            reader = Program.Session.ExecuteReader("SELECT * FROM [Radios] WHERE radID = " & id, False, connection)
            ' If no row matches, LoadInfo is skipped: ID stays 0 and IsNew stays False, so a later
            ' Save issues an UPDATE for radID = 0.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the row by the stored ID and overwrites every field, discarding unsaved edits while
    ''' leaving the Changed flag as it was. A new object has no row yet, so it returns at once. No
    ''' connection is passed here.
    ''' </summary>
    Public Sub Reload()
        If Me.IsNew Then
            Exit Sub
        End If
        Dim reader As SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [Radios] WHERE radID = " & c_radID, False)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Counterpart of the integer constructor: Nothing for a Guid is Guid.Empty, so an empty GUID
    ''' marks the object new; otherwise the row is matched on radGUID by the GUID's string form.
    ''' </summary>
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [Radios] WHERE radGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    'save
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Returns True only when the session records no exception for the statement; on failure
        ' IsNew and Changed keep their values, so the object can be saved again.
        Dim sqlstring As String
        sqlstring = SaveSQL()
        If (c_IsNew) Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the identity SQL
            ' Server assigned, for example 57; from then on IsNew is False and the next Save emits
            ' an UPDATE with WHERE radID = 57.
            c_radID = Program.Session.ExecuteScalar(sqlstring, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            ' An UPDATE returns no identity, so only the Changed flag is cleared on success.
            Program.Session.Execute(sqlstring, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Collects every editable column except the ID, which serves only as the UPDATE key; the
    ''' column list and value syntax come from InsertData and UpdateData of classSQLCollection.
    ''' Because it is public, the statement can be built without running it.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New SQL.classSQLCollection
        With sqlc
            .Add("radGUID", c_radGUID)
            .Add("radTitle", c_radTitle)
            .Add("radIP", c_radIP)
            .Add("radMAC", c_radMAC)
            .Add("radDevision", c_radDevision)
            .Add("radGroup", c_radGroup)
            .Add("radActive", c_radActive)
        End With
        Dim sqlstring As String
        sqlstring = ""
        If (c_IsNew) Then
            'INSERT
            sqlstring = "INSERT INTO [Radios]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            'UPDATE
            sqlstring = "UPDATE [Radios]" & sqlc.UpdateData & " WHERE radID = " & c_radID
        End If
        Return sqlstring
    End Function

    Public Overrides Function ToString() As String
        ' Formats as Title (IP, MAC), using the property values as they stand.
        Return String.Format("{0} ({1}, {2})", Me.Title, Me.IP, Me.MAC)
    End Function

End Class

''' <summary>
''' Unlike Radios it keeps no change flag: setters just store differing values, and Changed here is
''' a Date that mirrors the radsChanged column rather than an edit marker.
''' </summary>
Public Class RadiosGroupAds
    Private c_Loading As Boolean = True
    Private c_IsNew As Boolean = False

    Private c_radsID As Integer
    Private c_radsGUID As System.Guid = Guid.NewGuid
    Private c_radsGroup As Integer
    Private c_radsTitle As String
    Private c_radsSize As Integer
    Private c_radsDuration As Integer
    Private c_radsActive As Boolean
    Private c_radsAuthor As String
    Private c_radsCreated As Date
    Private c_radsExtenstion As String
    Private c_radsChanged As Date

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_radsID
        End Get
    End Property
    Public Property GUID() As System.Guid
        Get
            Return c_radsGUID
        End Get
        Set(ByVal Value As System.Guid)
            If c_radsGUID <> Value Then
                c_radsGUID = Value
            End If
        End Set
    End Property

    Public Property Group() As Integer
        Get
            Return c_radsGroup
        End Get
        Set(ByVal Value As Integer)
            If c_radsGroup <> Value Then
                c_radsGroup = Value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_radsTitle
        End Get
        Set(ByVal Value As String)
            If c_radsTitle <> Value Then
                c_radsTitle = Value
            End If
        End Set
    End Property

    Public Property Size() As Integer
        Get
            Return c_radsSize
        End Get
        Set(ByVal Value As Integer)
            If c_radsSize <> Value Then
                c_radsSize = Value
            End If
        End Set
    End Property

    Public Property Duration() As Integer
        Get
            Return c_radsDuration
        End Get
        Set(ByVal Value As Integer)
            If c_radsDuration <> Value Then
                c_radsDuration = Value
            End If
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return c_radsActive
        End Get
        Set(ByVal Value As Boolean)
            If c_radsActive <> Value Then
                c_radsActive = Value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_radsAuthor
        End Get
        Set(ByVal Value As String)
            If c_radsAuthor <> Value Then
                c_radsAuthor = Value
            End If
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return c_radsCreated
        End Get
        Set(ByVal Value As Date)
            If c_radsCreated <> Value Then
                c_radsCreated = Value
            End If
        End Set
    End Property

    Public Property Extenstion() As String
        Get
            Return c_radsExtenstion
        End Get
        Set(ByVal Value As String)
            If c_radsExtenstion <> Value Then
                c_radsExtenstion = Value
            End If
        End Set
    End Property

    Public Property Changed() As Date
        Get
            Return c_radsChanged
        End Get
        Set(ByVal Value As Date)
            If c_radsChanged <> Value Then
                c_radsChanged = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every column is read without a DBNull check, so a null in any of them fails the conversion
    ''' into these typed fields.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_radsID = reader("radsID")
        c_radsGUID = reader("radsGUID")
        c_radsGroup = reader("radsGroup")
        c_radsTitle = reader("radsTitle")
        c_radsSize = reader("radsSize")
        c_radsDuration = reader("radsDuration")
        c_radsActive = reader("radsActive")
        c_radsAuthor = reader("radsAuthor")
        c_radsCreated = reader("radsCreated")
        c_radsExtenstion = reader("radsExtenstion")
        c_radsChanged = reader("radsChanged")
        c_Loading = False
    End Sub

    'constructors
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Same lookup rules as Radios: ID 0 means new, and a missing row leaves the defaults in place
    ''' with IsNew False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroupAds] WHERE radsID = " & id, False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Overwrites all fields from the stored row and does nothing for a new object; no connection
    ''' is passed.
    ''' </summary>
    Public Sub Reload()
        If Me.IsNew Then
            Exit Sub
        End If
        Dim reader As SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroupAds] WHERE radsID = " & c_radsID, False)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' An empty GUID marks a new record; otherwise the row is matched on radsGUID.
    ''' </summary>
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader As SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [RadiosGroupAds] WHERE radsGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    'save
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Same flow as Radios.Save but with no change flag: success means LastException is
        ' Nothing, and a successful insert stores the returned identity as ID and clears IsNew.
        Dim sqlstring As String
        sqlstring = SaveSQL()
        If (c_IsNew) Then
            c_radsID = Program.Session.ExecuteScalar(sqlstring, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                c_IsNew = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sqlstring, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes only the GUID, group, title and active columns; size, duration, author, created,
    ''' extension and changed are loaded by LoadInfo but belong to neither statement.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlc As New SQL.classSQLCollection
        With sqlc
            .Add("radsGUID", c_radsGUID)
            .Add("radsGroup", c_radsGroup)
            .Add("radsTitle", c_radsTitle)
            .Add("radsActive", c_radsActive)
        End With
        Dim sqlstring As String
        sqlstring = ""
        If (c_IsNew) Then
            'INSERT
            sqlstring = "INSERT INTO [RadiosGroupAds]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            'UPDATE
            sqlstring = "UPDATE [RadiosGroupAds]" & sqlc.UpdateData & " WHERE radsID = " & c_radsID
        End If
        Return sqlstring
    End Function


    Public Overrides Function ToString() As String
        ' For example, title "Morning" with ID 12 gives "Morning (рег. №12)"; a new, unsaved
        ' object shows ID 0.
        Return Me.Title & " (рег. №" & Me.ID & ")"
    End Function

    ''' <summary>
    ''' Opens frmRadioGroupAd on this object and returns the result of that form's Edit.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frm As New frmRadioGroupAd
        Return frm.Edit(Me)
    End Function

End Class
