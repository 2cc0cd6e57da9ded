' Holds one row of the DDSTypes table as an editable object with change tracking, and reads and
' writes it through Program.Session. A constructor loads the row by integer ID or by GUID, or
' starts a new record for 0 or an empty GUID. LoadInfo copies columns straight into the backing
' fields, so loading does not mark the object changed. Property setters raise Changed only when a
' value differs. Save picks INSERT or UPDATE from IsNew via SaveSQL, and Edit hands the object to
' frmDDS.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Public Class DDSTypes
    ''' <summary>The system DDS groups the code names (their DDSTypeGroups rows are seeded).</summary>
    Public Enum DDSGroupConstants
        OutsBuh = 1
    End Enum
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Raised by any setter that receives a different value and lowered only by a successful Save;
    ''' LoadInfo writes the fields directly and leaves it as it is.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the constructors and cleared by a successful Save; it decides whether SaveSQL
    ''' builds an INSERT or an UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False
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
    Private c_ddstID As Integer = 0
    Public ReadOnly Property ID As Integer
        Get
            Return c_ddstID
        End Get
    End Property
    ''' <summary>
    ''' Each instance gets a fresh GUID; a loaded row overwrites it in LoadInfo, so only new records
    ''' keep the generated one.
    ''' </summary>
    Private c_ddstGUID As Guid = Guid.NewGuid()
    Public Property GUID As Guid
        Get
            Return c_ddstGUID
        End Get
        Set(value As Guid)
            If (c_ddstGUID <> value) Then
                c_ddstGUID = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstTitle As String = ""
    Public Property Title As String
        Get
            Return c_ddstTitle
        End Get
        Set(value As String)
            If (c_ddstTitle <> value) Then
                c_ddstTitle = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns Title, so lists and combo boxes that show the object display its title.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Title
    End Function
    Private c_ddstActive As Boolean = True
    Public Property Active As Boolean
        Get
            Return c_ddstActive
        End Get
        Set(value As Boolean)
            If (c_ddstActive <> value) Then
                c_ddstActive = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstSystem As Boolean = False
    Public Property System As Boolean
        Get
            Return c_ddstSystem
        End Get
        Set(value As Boolean)
            If (c_ddstSystem <> value) Then
                c_ddstSystem = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstMode As Integer = 0
    Public Property Mode As Integer
        Get
            Return c_ddstMode
        End Get
        Set(value As Integer)
            If (c_ddstMode <> value) Then
                c_ddstMode = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstCreated As DateTime = Now()
    Public Property Created As DateTime
        Get
            Return c_ddstCreated
        End Get
        Set(value As DateTime)
            If (c_ddstCreated <> value) Then
                c_ddstCreated = value
                c_Changed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Evaluated whenever any constructor runs, including those that then load a row, so
    ''' Program.Session.CurrentLogin must be available before a DDSTypes is created.
    ''' </summary>
    Private c_ddstAuthor As String = Program.Session.CurrentLogin.Login
    Public Property Author As String
        Get
            Return c_ddstAuthor
        End Get
        Set(value As String)
            If (c_ddstAuthor <> value) Then
                c_ddstAuthor = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstSchet As Integer = 0
    Public Property Schet As Integer
        Get
            Return c_ddstSchet
        End Get
        Set(value As Integer)
            If (c_ddstSchet <> value) Then
                c_ddstSchet = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstSchetSub1 As Integer = 0
    Public Property SchetSub1 As Integer
        Get
            Return c_ddstSchetSub1
        End Get
        Set(value As Integer)
            If (c_ddstSchetSub1 <> value) Then
                c_ddstSchetSub1 = value
                c_Changed = True
            End If
        End Set
    End Property
    Private c_ddstSchetSub2 As Integer = 0
    Public Property SchetSub2 As Integer
        Get
            Return c_ddstSchetSub2
        End Get
        Set(value As Integer)
            ' In a single-line If, both statements joined by the colon depend on the condition, so
            ' this behaves like the other setters.
            If c_ddstSchetSub2 <> value Then c_ddstSchetSub2 = value : c_Changed = True
        End Set
    End Property
    ''' <summary>
    ''' Assigns the backing fields rather than the properties, so a freshly loaded object reports
    ''' Changed as False and IsNew is left as the caller set it.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_ddstID = reader.Item("ddstID")
        Me.c_ddstGUID = reader.Item("ddstGUID")
        Me.c_ddstTitle = reader.Item("ddstTitle")
        Me.c_ddstActive = reader.Item("ddstActive")
        Me.c_ddstSystem = reader.Item("ddstSystem")
        Me.c_ddstMode = reader.Item("ddstMode")
        Me.c_ddstCreated = reader.Item("ddstCreated")
        Me.c_ddstAuthor = reader.Item("ddstAuthor")
        Me.c_ddstSchet = reader.Item("ddstSchet")
        Me.c_ddstSchetSub1 = reader.Item("ddstSchetSub1")
        Me.c_ddstSchetSub2 = reader.Item("ddstSchetSub2")
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' An id of 0 creates a new record without a query. If no row matches, the fields keep their
    ''' defaults and IsNew turns True.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' Example: New(0) runs no query and keeps the defaults: a fresh GUID, empty Title, Active
        ' True, Mode 0, Created set to now and Author set to the current login.
        If id = 0 Then
            Me.c_IsNew = True
        Else
            Program.Session.ExecuteReader("SELECT * FROM [DDSTypes] WHERE ddstID = " & id, Sub(e)
                                                                                               If e.Reader.Read() Then LoadInfo(e.Reader) Else Me.c_IsNew = True
                                                                                           End Sub, 60)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing for a new record. If the row no longer exists, Read returns False and the
    ''' current field values are kept.
    ''' </summary>
    Public Sub Reload()
        If Not Me.IsNew Then Program.Session.ExecuteReader("SELECT * FROM [DDSTypes] WHERE ddstID = " & Me.c_ddstID, Sub(e)
                                                                                                                       If e.Reader.Read() Then LoadInfo(e.Reader)
                                                                                                                   End Sub, 60)
    End Sub
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlConnection = Nothing)
        ' For a Guid, Nothing is Guid.Empty, so an empty GUID is treated as a new record, just as
        ' id 0 is in the integer constructor.
        If id = Nothing Then
            c_IsNew = True
        Else
            Program.Session.ExecuteReader("SELECT * FROM [DDSTypes] WHERE ddstGUID = '" & id.ToString() & "'", Sub(e)
                                                                                                                   If e.Reader.Read() Then LoadInfo(e.Reader) Else Me.c_IsNew = True
                                                                                                               End Sub, 60)
        End If
    End Sub
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        ' The statement is built before the branch because SaveSQL checks IsNew itself. For a new
        ' record it is an INSERT, and SELECT @@IDENTITY in the same batch returns the new key,
        ' which becomes ID.
        Dim sql = SaveSQL()
        If Me.c_IsNew Then
            c_ddstID = Program.Session.ExecuteScalar(sql + " SELECT @@IDENTITY", False, connection)
            ' Success is judged only by Session.LastException being Nothing after the call. On
            ' failure IsNew stays True, so a later Save tries the INSERT again, and Changed stays
            ' set.
            If Program.Session.LastException Is Nothing Then
                Me.c_IsNew = False
                Me.c_Changed = False
                Return True
            End If
            Return False
        End If
        ' Existing rows are updated by ddstID; Changed is cleared only when no exception was
        ' recorded.
        Program.Session.Execute(sql, False, connection)
        If Program.Session.LastException Is Nothing Then
            Me.c_Changed = False
            Return True
        End If
        Return False
    End Function
    Public Function SaveSQL() As String
        ' Only these eight columns are written. ID, Created and Author are read by LoadInfo but
        ' are not sent, so changes to Created or Author are not stored by Save.
        Dim s As New classSQLCollection
        With s
            .Add("ddstGUID", c_ddstGUID, False)
            .Add("ddstTitle", c_ddstTitle, False)
            .Add("ddstActive", c_ddstActive, False)
            .Add("ddstSystem", c_ddstSystem, False)
            .Add("ddstMode", c_ddstMode, False)
            .Add("ddstSchet", c_ddstSchet, False)
            .Add("ddstSchetSub1", c_ddstSchetSub1, False)
            .Add("ddstSchetSub2", c_ddstSchetSub2, False)
        End With
        Dim sql As String = ""
        If Me.c_IsNew Then
            sql = "INSERT INTO [DDSTypes]" & s.InsertData()
        Else
            sql = "UPDATE [DDSTypes]" & s.UpdateData() & " WHERE ddstID = " & c_ddstID
        End If
        Return sql
    End Function
    ''' <summary>
    ''' Opens frmDDS as a modal dialog on this object. True means the user pressed OK and the save
    ''' succeeded, since the form closes with OK only after Save returns True.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim f As New frmDDS
        Return f.Edit(Me)
    End Function
End Class
