' Holds one record of the TabelAttendant table in memory and saves it through PublicData.Session.
' An instance is built either from a SessionReader already positioned on a row, or from an integer
' or GUID key. A key of 0 or an empty GUID gives an unsaved record that keeps the field defaults.
' LoadInfo is the one place that copies columns into the fields. Save asks SaveSQL for an INSERT
' or UPDATE, chosen by the IsNew flag, and Edit passes the instance to a form.
Imports System.Data.SqlClient
Imports soldaro.services

Public Class TabelAttendant

    ''' <summary>
    ''' c_Loading stays True until LoadInfo finishes. c_IsNew is set only by the key constructors
    ''' when given 0 or an empty GUID, and a successful Save clears it.
    ''' </summary>
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False

    Dim c_wtaID As Integer
    ''' <summary>
    ''' These defaults apply to a new record: a fresh GUID, the division reported by
    ''' shop.DevisionServices when the object is built, today as the date and date in, and the
    ''' current time of day as the check-in time.
    ''' </summary>
    Dim c_wtaGUID As Guid = Guid.NewGuid
    Dim c_wtaDeviceID As Integer = 0
    Dim c_wtaDevision As Integer = shop.DevisionServices.CurrentDevision.ID
    Dim c_wtaManager As Integer = 0
    Dim c_wtaDate As Date = Today
    Dim c_wtaDateIn As Date = Today
    Dim c_wtaTimeIn As TimeSpan = Now.TimeOfDay
    ''' <summary>
    ''' Nothing gives Date.MinValue, TimeSpan.Zero and False here. LoadInfo stores the same values
    ''' when a check-out column is NULL.
    ''' </summary>
    Dim c_wtaDateOut As Date = Nothing
    Dim c_wtaTimeOut As TimeSpan = Nothing
    Dim c_wtaDuration As TimeSpan = Nothing
    Dim c_wtaDurationSec As Integer = 0
    Dim c_wtaCreated As Date = Now
    Dim c_wtaVisitState As Integer = 0
    Dim c_wtaDiscarded As Boolean = Nothing
    Dim c_wtaDiscardDescription As String = ""

    ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    ReadOnly Property ID() As Integer
        Get
            Return c_wtaID
        End Get
    End Property

    Property GUID() As Guid
        Get
            Return c_wtaGUID
        End Get
        Set(ByVal Value As Guid)
            ' Each setter stores a value only when it differs. No change flag or event is touched,
            ' so Changed keeps whatever value Save last left.
            If c_wtaGUID <> Value Then
                c_wtaGUID = Value
            End If
        End Set
    End Property

    Property DeviceID() As Integer
        Get
            Return c_wtaDeviceID
        End Get
        Set(ByVal Value As Integer)
            If c_wtaDeviceID <> Value Then
                c_wtaDeviceID = Value
            End If
        End Set
    End Property

    Property Devision() As Integer
        Get
            Return c_wtaDevision
        End Get
        Set(ByVal Value As Integer)
            If c_wtaDevision <> Value Then
                c_wtaDevision = Value
            End If
        End Set
    End Property

    Property Manager() As Integer
        Get
            Return c_wtaManager
        End Get
        Set(ByVal Value As Integer)
            If c_wtaManager <> Value Then
                c_wtaManager = Value
            End If
        End Set
    End Property

    Property [Date]() As Date
        Get
            Return c_wtaDate
        End Get
        Set(ByVal Value As Date)
            If c_wtaDate <> Value Then
                c_wtaDate = Value
            End If
        End Set
    End Property

    Property DateIn() As Date
        Get
            Return c_wtaDateIn
        End Get
        Set(ByVal Value As Date)
            If c_wtaDateIn <> Value Then
                c_wtaDateIn = Value
            End If
        End Set
    End Property

    Property TimeIn() As TimeSpan
        Get
            Return c_wtaTimeIn
        End Get
        Set(ByVal Value As TimeSpan)
            If c_wtaTimeIn <> Value Then
                c_wtaTimeIn = Value
            End If
        End Set
    End Property

    Property DateOut() As Date
        Get
            Return c_wtaDateOut
        End Get
        Set(ByVal Value As Date)
            If c_wtaDateOut <> Value Then
                c_wtaDateOut = Value
            End If
        End Set
    End Property

    Property TimeOut() As TimeSpan
        Get
            Return c_wtaTimeOut
        End Get
        Set(ByVal Value As TimeSpan)
            If c_wtaTimeOut <> Value Then
                c_wtaTimeOut = Value
            End If
        End Set
    End Property

    Property Duration() As TimeSpan
        Get
            Return c_wtaDuration
        End Get
        Set(ByVal Value As TimeSpan)
            If c_wtaDuration <> Value Then
                c_wtaDuration = Value
            End If
        End Set
    End Property

    Property DurationSec() As Integer
        Get
            Return c_wtaDurationSec
        End Get
        Set(ByVal Value As Integer)
            If c_wtaDurationSec <> Value Then
                c_wtaDurationSec = Value
            End If
        End Set
    End Property

    Property Created() As Date
        Get
            Return c_wtaCreated
        End Get
        Set(ByVal Value As Date)
            If c_wtaCreated <> Value Then
                c_wtaCreated = Value
            End If
        End Set
    End Property

    Property VisitState() As Integer
        Get
            Return c_wtaVisitState
        End Get
        Set(ByVal Value As Integer)
            If c_wtaVisitState <> Value Then
                c_wtaVisitState = Value
            End If
        End Set
    End Property

    Property Discarded() As Boolean
        Get
            Return c_wtaDiscarded
        End Get
        Set(ByVal Value As Boolean)
            If c_wtaDiscarded <> Value Then
                c_wtaDiscarded = Value
            End If
        End Set
    End Property

    Property DiscardDescription() As String
        Get
            Return c_wtaDiscardDescription
        End Get
        Set(ByVal Value As String)
            If c_wtaDiscardDescription <> Value Then
                c_wtaDiscardDescription = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Expects the reader to be positioned on a row that has every wta column. A column read
    ''' without an IsDBNull check makes CType throw if it holds NULL.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_wtaID = CType(reader("wtaID"), Integer)
        c_wtaGUID = reader("wtaGUID")
        c_wtaDeviceID = CType(reader("wtaDeviceID"), Integer)
        ' Nullable columns fall back to the type default: a NULL division, visit state or duration
        ' in seconds becomes 0, a NULL date out becomes Date.MinValue, and NULL times become
        ' TimeSpan.Zero.
        If Not IsDBNull(reader("wtaDevision")) Then
            c_wtaDevision = CType(reader("wtaDevision"), Integer)
        Else
            c_wtaDevision = Nothing
        End If
        c_wtaManager = CType(reader("wtaManager"), Integer)
        c_wtaDate = CType(reader("wtaDate"), Date)
        c_wtaDateIn = CType(reader("wtaDateIn"), Date)
        c_wtaTimeIn = reader("wtaTimeIn")
        If Not IsDBNull(reader("wtaDateOut")) Then
            c_wtaDateOut = CType(reader("wtaDateOut"), Date)
        Else
            c_wtaDateOut = Nothing
        End If
        If Not IsDBNull(reader("wtaTimeOut")) Then
            c_wtaTimeOut = reader("wtaTimeOut")
        Else
            c_wtaTimeOut = Nothing
        End If
        If Not IsDBNull(reader("wtaDuration")) Then
            c_wtaDuration = reader("wtaDuration")
        Else
            c_wtaDuration = Nothing
        End If
        If Not IsDBNull(reader("wtaDurationSec")) Then
            c_wtaDurationSec = CType(reader("wtaDurationSec"), Integer)
        Else
            c_wtaDurationSec = Nothing
        End If
        c_wtaCreated = CType(reader("wtaCreated"), Date)
        If Not IsDBNull(reader("wtaVisitState")) Then
            c_wtaVisitState = CType(reader("wtaVisitState"), Integer)
        Else
            c_wtaVisitState = Nothing
        End If
        c_wtaDiscarded = CType(reader("wtaDiscarded"), Boolean)
        c_wtaDiscardDescription = CType(reader("wtaDiscardDescription"), String)

        ' This runs last, so the flag turns False only after every column has been copied.
        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks an unsaved record and skips the query. For any other id with no matching
    ''' row, Read returns False, the defaults stay, ID stays 0 and IsNew remains False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Return
        End If
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader("SELECT * FROM [TabelAttendant] WHERE wtaID = " & id, , connection)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Re-reads the row by the stored ID through LoadInfo, which replaces any unsaved field values.
    ''' A new record has no row yet, so the method returns at once.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader("SELECT * FROM [TabelAttendant] WHERE wtaID = " & c_wtaID)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlConnection = Nothing)
        ' Nothing for a Guid equals Guid.Empty, so only the empty GUID produces a new record.
        If id = Nothing Then
            c_IsNew = True
            Return
        End If
        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader("SELECT * FROM [TabelAttendant] WHERE wtaGUID = '" & id.ToString & "'", , connection)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub


    ''' <summary>
    ''' Returns True when the session's LastException is Nothing after the statement runs. The SQL
    ''' is built before any flag changes, because SaveSQL picks INSERT or UPDATE from c_IsNew.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim tSQL As String
        tSQL = SaveSQL()
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new key. If the
            ' database assigns 42, ID becomes 42, IsNew turns False, and the next SaveSQL yields
            ' an UPDATE ending in WHERE wtaID = 42.
            c_wtaID = PublicData.Session.ExecuteScalar(tSQL, , connection)
            If (PublicData.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                Return True
            End If

            ' On failure the record stays new, so a retry issues the INSERT again.
            Return False
        End If
        PublicData.Session.Execute(tSQL, , connection)
        If (PublicData.Session.LastException Is Nothing) Then
            c_Changed = False
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the statement without running it. wtaID is not among the collected columns: it comes
    ''' back from the insert and is used only in the WHERE clause of the update.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim report As New SQL.classSQLCollection
        With report
            .Add("wtaGUID", c_wtaGUID)
            .Add("wtaDeviceID", c_wtaDeviceID)
            .Add("wtaDevision", c_wtaDevision)
            .Add("wtaManager", c_wtaManager)
            .Add("wtaDate", c_wtaDate)
            .Add("wtaDateIn", c_wtaDateIn)
            .Add("wtaTimeIn", c_wtaTimeIn)
            .Add("wtaDateOut", c_wtaDateOut)
            .Add("wtaTimeOut", c_wtaTimeOut)
            .Add("wtaDuration", c_wtaDuration)
            .Add("wtaDurationSec", c_wtaDurationSec)
            .Add("wtaCreated", c_wtaCreated)
            .Add("wtaVisitState", c_wtaVisitState)
            .Add("wtaDiscarded", c_wtaDiscarded)
            .Add("wtaDiscardDescription", c_wtaDiscardDescription)
        End With
        Dim str As String = ""
        If c_IsNew Then
            str = "INSERT INTO [TabelAttendant]" & report.InsertData() & " SELECT @@IDENTITY"
        Else
            str = "UPDATE [TabelAttendant]" & report.UpdateData() & " WHERE wtaID = " & (c_wtaID)
        End If
        Return str
    End Function


    Public Function Edit() As Boolean
        ' Opens a new frmTabelTimeRecord on this instance and returns the result of its Edit.
        Return New frmTabelTimeRecord().Edit(Me)
    End Function


End Class
