''' <summary>
''' Represents one row of the [Cash] table as an editable object. It is filled either from a reader
''' row passed in or by querying the row for a given id. The property setters mark the object
''' Changed and raise IsChanged only once LoadInfo has cleared c_Loading. For id 0, or when the
''' query finds no row, LoadInfo never runs, so c_Loading stays True and later edits are neither
''' flagged nor reported. Save writes every column, choosing INSERT or UPDATE from IsNew, then
''' clears Changed and raises Created or Saved.
''' </summary>
Public Class Cash
    ''' <summary>
    ''' While True, setters store values silently. Both constructors set it, and only the end of
    ''' LoadInfo clears it.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' Decides whether Save inserts or updates. It is True only when the object is constructed with
    ''' id 0, and it becomes False after the first Save.
    ''' </summary>
    Private c_IsNew As Boolean


    Private c_kkmID As Integer


    Private c_kkmGUID As Guid


    Private c_kkmFirm As Integer


    Private c_kkmTitle As String


    Private c_kkmModel As String


    Private c_kkmSerial As String


    Private c_kkmEntryPoint As String


    Private c_kkmIsFiscal As Boolean


    Private c_kkmIsActive As Boolean


    Private c_kkmIsOnline As Boolean


    Private c_kkmAddress As String


    Private c_kkmManager As String


    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    ''' <summary>
    ''' For example, Title "Hall", Model "M1" and Serial "42" give "Hall [M1 №42]".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Title & " [" & Model & " №" & Serial & "]"
    End Function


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
            Return c_kkmID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_kkmGUID
        End Get
        Set(ByVal value As Guid)
            ' Assigning an equal value does nothing. The flag and event fire before the field is
            ' assigned, so IsChanged handlers still read the old value through the getter; the
            ' reported name is the database column, not the property name.
            If c_kkmGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmGUID")
                End If
                c_kkmGUID = value
            End If
        End Set
    End Property


    Public Property Firm() As Integer
        Get
            Return c_kkmFirm
        End Get
        Set(ByVal value As Integer)
            If c_kkmFirm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmFirm")
                End If
                c_kkmFirm = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns whatever frmKKM.Edit reports for this instance.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim f As New frmKKM
        Return f.Edit(Me)
    End Function
    Public Property Title() As String
        Get
            Return c_kkmTitle
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not counted as a change.
            If c_kkmTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmTitle")
                End If
                c_kkmTitle = value
            End If
        End Set
    End Property


    Public Property Model() As String
        Get
            Return c_kkmModel
        End Get
        Set(ByVal value As String)
            If c_kkmModel <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmModel")
                End If
                c_kkmModel = value
            End If
        End Set
    End Property


    Public Property Serial() As String
        Get
            Return c_kkmSerial
        End Get
        Set(ByVal value As String)
            If c_kkmSerial <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmSerial")
                End If
                c_kkmSerial = value
            End If
        End Set
    End Property


    Public Property EntryPoint() As String
        Get
            Return c_kkmEntryPoint
        End Get
        Set(ByVal value As String)
            If c_kkmEntryPoint <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmEntryPoint")
                End If
                c_kkmEntryPoint = value
            End If
        End Set
    End Property


    Public Property IsFiscal() As Boolean
        Get
            Return c_kkmIsFiscal
        End Get
        Set(ByVal value As Boolean)
            If c_kkmIsFiscal <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmIsFiscal")
                End If
                c_kkmIsFiscal = value
            End If
        End Set
    End Property


    Public Property IsActive() As Boolean
        Get
            Return c_kkmIsActive
        End Get
        Set(ByVal value As Boolean)
            If c_kkmIsActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmIsActive")
                End If
                c_kkmIsActive = value
            End If
        End Set
    End Property


    Public Property IsOnline() As Boolean
        Get
            Return c_kkmIsOnline
        End Get
        Set(ByVal value As Boolean)
            If c_kkmIsOnline <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmIsOnline")
                End If
                c_kkmIsOnline = value
            End If
        End Set
    End Property


    Public Property Address() As String
        Get
            Return c_kkmAddress
        End Get
        Set(ByVal value As String)
            If c_kkmAddress <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmAddress")
                End If
                c_kkmAddress = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' An empty (or Nothing) manager key falls back to the current manager. Otherwise the key is
    ''' looked up in the Managers collection and the result is cast to pos.Manager.
    ''' </summary>
    Public ReadOnly Property Kassir() As pos.Manager
        Get
            If c_kkmManager = "" Then
                Return pos.ManagersService.CurrentManager
            Else
                Return CType(pos.ManagersService.Managers(c_kkmManager), pos.Manager)
            End If
        End Get
    End Property

    Public Property Manager() As String
        Get
            Return c_kkmManager
        End Get
        Set(ByVal value As String)
            If c_kkmManager <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "kkmManager")
                End If
                c_kkmManager = value
            End If
        End Set
    End Property


    Private Sub LoadInfo(ByVal reader As services.Session.ReaderArgs)
        ' Columns are read by name. ID, GUID and Firm rely on implicit conversion, while the rest
        ' use CStr/CBool, which throw on a DBNull value.
        c_kkmID = reader.Values("kkmID")
        c_kkmGUID = reader.Values("kkmGUID")
        c_kkmFirm = reader.Values("kkmFirm")
        c_kkmTitle = CStr(reader.Values("kkmTitle"))
        c_kkmModel = CStr(reader.Values("kkmModel"))
        c_kkmEntryPoint = CStr(reader.Values("kkmEntryPoint"))
        c_kkmIsFiscal = CBool(reader.Values("kkmIsFiscal"))
        c_kkmIsActive = CBool(reader.Values("kkmIsActive"))
        c_kkmSerial = CStr(reader.Values("kkmSerial"))
        c_kkmIsOnline = CBool(reader.Values("kkmIsOnline"))
        c_kkmAddress = CStr(reader.Values("kkmAddress"))
        c_kkmManager = CStr(reader.Values("kkmManager"))
        ' From here on, setter calls count as user edits.
        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As services.Session.ReaderArgs)
        ' Defaults are applied before loading. GUID, EntryPoint, IsFiscal and IsActive are not set
        ' here and keep their type defaults until LoadInfo runs.
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_kkmFirm = 0
        c_kkmTitle = ""
        c_kkmModel = ""
        c_kkmSerial = ""
        c_kkmIsOnline = False
        c_kkmAddress = ""
        c_kkmManager = ""
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_kkmFirm = 0
        c_kkmTitle = ""
        c_kkmModel = ""
        c_kkmSerial = ""
        c_kkmIsOnline = False
        c_kkmAddress = ""
        c_kkmManager = ""
        ' An id of 0 means a record not yet in the database, so no query is issued.
        If id = 0 Then
            c_IsNew = True
        Else
            ' The callback loads only the first row. If none matches, every field keeps its
            ' default, ID stays 0 and IsNew stays False, so a later Save issues an UPDATE for
            ' kkmID 0.
            Program.Session.ExecuteReader("SELECT * FROM [Cash] WHERE kkmID = " & CStr(id), New services.Session.ReaderCallback(Sub(reader As services.Session.ReaderArgs)
                                                                                                                                 If reader.Read() Then LoadInfo(reader)
                                                                                                                             End Sub), 60)
        End If
    End Sub


    ''' <summary>
    ''' All columns are written whether or not anything changed. Both branches return True.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim SQL As New services.SQL.classSQLCollection
        With SQL
            ' The GUID is sent as its string form rather than as a Guid value.
            .Add("kkmGUID", c_kkmGUID.ToString, False)
            .Add("kkmFirm", c_kkmFirm, False)
            .Add("kkmTitle", c_kkmTitle, False)
            .Add("kkmModel", c_kkmModel, False)
            .Add("kkmEntryPoint", c_kkmEntryPoint, False)
            .Add("kkmIsFiscal", c_kkmIsFiscal, False)
            .Add("kkmIsActive", c_kkmIsActive, False)
            .Add("kkmIsOnline", c_kkmIsOnline, False)
            .Add("kkmSerial", c_kkmSerial, False)
            .Add("kkmAddress", c_kkmAddress, False)
            .Add("kkmManager", c_kkmManager, False)
        End With
        Dim cmd As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY runs in the same batch, so the scalar result is the identity of
            ' the inserted row, which becomes ID.
            cmd = "INSERT INTO [Cash]" & SQL.InsertData() & " SELECT @@IDENTITY"
            c_kkmID = CInt(Program.Session.ExecuteScalar(cmd, False, connection))
            ' Clearing IsNew here makes the next Save an UPDATE of the row just created.
            c_IsNew = False
            c_Changed = False
            RaiseEvent Created(Me)
            Return True
        Else
            ' The WHERE clause uses the ID read at load or assigned by the insert.
            cmd = "UPDATE [Cash]" & SQL.UpdateData() & " WHERE kkmID = "
            cmd &= CStr(c_kkmID)
            Program.Session.Execute(cmd, False, connection)
            c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function

End Class
