' Holds one MaterialFolders row in memory. It loads the row by ID or from a reader, tracks edits
' through its property setters, and writes it back with SQL built by SaveSQL. Values flow from
' LoadInfo into private fields, out through properties to the edit form, and back through Save.
' Setter changes count only after LoadInfo has cleared the loading flag. A folder created with ID
' 0 never runs LoadInfo, so its setters neither set Changed nor raise IsChanged.
Imports soldaro.services
Imports System.Data.SqlClient
Imports soldaro.services.SQL

Public Class MaterialFolders
#Region "Public Variables"
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
#End Region
#Region "Private Variables"
    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo; while it is True, setters store
    ''' values silently.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the ID-0 constructor and cleared by a successful Save; it makes SaveSQL choose
    ''' INSERT over UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False
    Private c_mtgID As Integer
    Private c_mtgGUID As System.Guid = System.Guid.NewGuid()
    Private c_mtgParent As Integer = 0
    Private c_mtgTitle As String = ""
#End Region
#Region "Public Properties"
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
            Return Me.c_mtgID
        End Get
    End Property
#Region "mtgGUID"
    Public Property GUID() As System.Guid
        Get
            Return c_mtgGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Equal values return early, so assigning the same value again never sets Changed or
            ' raises IsChanged.
            If (c_mtgGUID = value) Then Return

            If Not (c_Loading) Then
                c_Changed = True
                ' The event fires before the field is written, so a handler that reads GUID still
                ' sees the old value.
                RaiseEvent IsChanged(Me, "mtgGUID")
            End If
            c_mtgGUID = value
        End Set
    End Property
#End Region
#Region "mtgParent"
    Public Property Parent() As Integer
        Get
            Return c_mtgParent
        End Get
        Set(ByVal value As Integer)
            If (c_mtgParent = value) Then Return

            If Not (c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "mtgParent")
            End If
            c_mtgParent = value
        End Set
    End Property
#End Region
#Region "mtgTitle"
    Public Property Title() As String
        Get
            Return c_mtgTitle
        End Get
        Set(ByVal value As String)
            If (c_mtgTitle = value) Then Return

            If Not (c_Loading) Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "mtgTitle")
            End If
            c_mtgTitle = value
        End Set
    End Property
#End Region
#End Region
#Region "Private Functions"
    Private Sub LoadInfo(ByVal reader As SessionReader)
        Me.c_mtgID = CInt(reader("mtgID"))

        Me.c_mtgGUID = CType(reader("mtgGUID"), System.Guid)
        If Not (IsDBNull(reader("mtgParent"))) Then
            c_mtgParent = CInt(reader("mtgParent"))
        Else
            ' Nothing converts to 0 for an Integer, so a NULL parent loads as 0 and Save writes 0
            ' back.
            c_mtgParent = Nothing
        End If
        c_mtgTitle = CStr(reader("mtgTitle"))

        c_Loading = False
    End Sub
#End Region
#Region "Constructors"
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' ID 0 means a new folder: nothing is read, and the fields keep their defaults, including
        ' a freshly generated GUID.
        If (id = 0) Then
            c_IsNew = True
            Return
        End If

        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [MaterialFolders] WHERE mtgID = " & id, False, connection)
        Try
            ' If no row matches, the fields keep their defaults, IsNew stays False and ID stays 0.
            If reader.Read Then
                LoadInfo(reader)
            End If
        Finally
            reader.Close()
        End Try
    End Sub
#End Region
#Region "Public Functions"
    Friend Function Edit() As Boolean
        Dim frm As New frmMaterialFolder()
        Return frm.Edit(Me)
    End Function
    Public Sub Reload()
        If (IsNew) Then Return

        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [MaterialFolders] WHERE mtgID = " & Me.c_mtgID, False)
        ' LoadInfo writes the private fields directly, so a reload raises no IsChanged events.
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If (c_IsNew) Then
            ' The scalar is the identity value returned by the INSERT's trailing SELECT
            ' @@IDENTITY, and it becomes the new ID.
            c_mtgID = CInt(Program.Session.ExecuteScalar(sql, False, connection))
            ' Success is judged by the session's LastException rather than by a thrown exception,
            ' so callers read LastException when Save returns False.
            If (Program.Session.LastException Is Nothing) Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent ObjectCreated(Me)

                Return True
            End If

            Return False
        End If

        Program.Session.Execute(sql, False, connection)
        If (Program.Session.LastException Is Nothing) Then
            Me.c_Changed = False
            RaiseEvent ObjectSaved(Me)

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Builds the statement that Save runs; for example, an existing folder with ID 7 yields an
    ''' UPDATE ending in WHERE mtgID = 7.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sql_columns As New SQL.classSQLCollection()

        With sql_columns
            .Add("mtgGUID", c_mtgGUID)
            .Add("mtgParent", c_mtgParent)
            .Add("mtgTitle", c_mtgTitle)
        End With

        Dim sql As String = ""
        If (c_IsNew) Then
            sql = "INSERT INTO [MaterialFolders]" & sql_columns.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [MaterialFolders]" & sql_columns.UpdateData() & " WHERE mtgID = " & c_mtgID
        End If

        Return sql
    End Function
#End Region
End Class
