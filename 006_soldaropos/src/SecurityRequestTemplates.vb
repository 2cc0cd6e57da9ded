' Maps one row of the SecurityRequestTemplates table to an object and reports edits through
' events. The constructors mark the object new or load it through LoadInfo, which also ends the
' loading phase. From then on, each property setter that receives a different value sets Changed
' and raises IsChanged with the column name. Save runs the statement from SaveSQL, inserting when
' c_IsNew is set and updating otherwise. It raises ObjectCreated or ObjectSaved only when
' Session.LastException is Nothing afterwards. Edit passes the object to frmSecurityTemplate.
Imports System.Data.SqlClient
Imports GemBox.Spreadsheet
Imports DevExpress.Utils
Imports soldaro.services
Imports soldaro.services.SQL

Public Class SecurityRequestTemplates
    ''' <summary>
    ''' This flag stays True until LoadInfo runs, so setters stay silent during loading. An object
    ''' built with ID 0 never calls LoadInfo, so on that object setters change values without
    ''' setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_stmpID As Integer
    Private c_stmpGUID As Guid = Guid.NewGuid
    Private c_stmpRight As String = ""
    Private c_stmpSourceWH As Integer = 0
    Private c_stmpSourceDevision As Integer = 0
    Private c_stmpSourceManager As Integer = 0
    Private c_stmpDestManager As Integer = 0
    ''' <summary>
    ''' Nothing here is the Date default, which is the same value LoadInfo uses when the column is
    ''' NULL.
    ''' </summary>
    Private c_stmpTill As Date = Nothing
    ''' <summary>
    ''' Created and author are filled at construction from the clock and the current login. SaveSQL
    ''' does not include them, so Save never writes either of these two fields.
    ''' </summary>
    Private c_stmpCreated As Date = Now
    Private c_stmpAuthor As String = Session.CurrentLogin.Login
    Private c_stmpPriority As Integer = 0

    ''' <summary>
    ''' prop carries the column name rather than the property name; for example, setting SourceWH
    ''' raises the event with stmpSourceWH.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    Public ReadOnly Property IsNew As Boolean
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
            Return c_stmpID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_stmpGUID
        End Get
        Set(ByVal value As Guid)
            If (c_stmpGUID <> value) Then
                ' The check sits inside the inequality test, so assigning an equal value raises
                ' nothing. The event fires before the field is assigned, so a handler that reads
                ' GUID still sees the old value, and every setter below follows the same order.
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpGUID")
                End If
                c_stmpGUID = value
            End If
        End Set
    End Property
    Public Property Right() As String
        Get
            Return c_stmpRight
        End Get
        Set(ByVal value As String)
            If (c_stmpRight <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpRight")
                End If
                c_stmpRight = value
            End If
        End Set
    End Property
    Public Property SourceWH() As Integer
        Get
            Return c_stmpSourceWH
        End Get
        Set(ByVal value As Integer)
            If (c_stmpSourceWH <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpSourceWH")
                End If
                c_stmpSourceWH = value
            End If
        End Set
    End Property
    Public Property SourceDevision() As Integer
        Get
            Return c_stmpSourceDevision
        End Get
        Set(ByVal value As Integer)
            If (c_stmpSourceDevision <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpSourceDevision")
                End If
                c_stmpSourceDevision = value
            End If
        End Set
    End Property
    Public Property SourceManager() As Integer
        Get
            Return c_stmpSourceManager
        End Get
        Set(ByVal value As Integer)
            If (c_stmpSourceManager <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpSourceManager")
                End If
                c_stmpSourceManager = value
            End If
        End Set
    End Property
    Public Property DestManager() As Integer
        Get
            Return c_stmpDestManager
        End Get
        Set(ByVal value As Integer)
            If (c_stmpDestManager <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpDestManager")
                End If
                c_stmpDestManager = value
            End If
        End Set
    End Property
    Public Property Till() As Date
        Get
            Return c_stmpTill
        End Get
        Set(ByVal value As Date)
            If (c_stmpTill <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpTill")
                End If
                c_stmpTill = value
            End If
        End Set
    End Property
    Public Property Created() As Date
        Get
            Return c_stmpCreated
        End Get
        Set(ByVal value As Date)
            If (c_stmpCreated <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpCreated")
                End If
                c_stmpCreated = value
            End If
        End Set
    End Property
    Public Property Author() As String
        Get
            Return c_stmpAuthor
        End Get
        Set(ByVal value As String)
            If (c_stmpAuthor <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpAuthor")
                End If
                c_stmpAuthor = value
            End If
        End Set
    End Property
    Public Property Priority() As Integer
        Get
            Return c_stmpPriority
        End Get
        Set(ByVal value As Integer)
            If (c_stmpPriority <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "stmpPriority")
                End If
                c_stmpPriority = value
            End If
        End Set
    End Property
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        c_stmpID = reader("stmpID")
        c_stmpGUID = reader("stmpGUID")
        c_stmpRight = reader("stmpRight")
        ' A NULL key column becomes 0 here, and SaveSQL turns any value not above 0 back into
        ' NULL, so a NULL survives a load-and-save round trip.
        If (Not IsDBNull(reader("stmpSourceWH"))) Then c_stmpSourceWH = reader("stmpSourceWH") Else c_stmpSourceWH = 0
        If (Not IsDBNull(reader("stmpSourceDevision"))) Then c_stmpSourceDevision = reader("stmpSourceDevision") Else c_stmpSourceDevision = 0
        If (Not IsDBNull(reader("stmpSourceManager"))) Then c_stmpSourceManager = reader("stmpSourceManager") Else c_stmpSourceManager = 0
        If (Not IsDBNull(reader("stmpDestManager"))) Then c_stmpDestManager = reader("stmpDestManager") Else c_stmpDestManager = 0
        ' A NULL till date is held as the Date default, which matches the field's initial value.
        If (Not IsDBNull(reader("stmpTill"))) Then c_stmpTill = reader("stmpTill") Else c_stmpTill = Nothing
        ' These last three columns are read without a DBNull check, so the row must hold values
        ' for them.
        c_stmpCreated = reader("stmpCreated")
        c_stmpAuthor = reader("stmpAuthor")
        c_stmpPriority = reader("stmpPriority")
        ' The fields above are assigned directly, bypassing the setters, so loading never raises
        ' IsChanged; clearing the flag last opens the setters for later edits.
        c_Loading = False
    End Sub
    ''' <summary>
    ''' The reader must already be on a row, and it is left open for the caller to close.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        ' An ID of 0 marks a new record. If a non-zero ID matches no row, nothing is loaded,
        ' c_Loading stays True and c_stmpID stays 0.
        If (id = 0) Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [SecurityRequestTemplates] WHERE stmpID = " & id, False, connection)
            If (reader.Read) Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' LoadInfo overwrites every loaded field with the stored values, but c_Changed is not
        ' touched here.
        If (IsNew) Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [SecurityRequestTemplates] WHERE stmpID = " & c_stmpID, False, Nothing)
        If (reader.Read) Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If (c_IsNew) Then
            ' SELECT @@IDENTITY at the end of the insert makes ExecuteScalar return the new key.
            ' Events fire only on success and after Changed is cleared, so handlers see the saved
            ' state.
            c_stmpID = Session.ExecuteScalar(sql, False, connection)
            If (Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If (Session.LastException Is Nothing) Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function SaveSQL() As String
        Dim _SQL As New SQL.classSQLCollection
        With _SQL
            .Add("stmpGUID", c_stmpGUID, False)
            .Add("stmpRight", c_stmpRight, False)
            ' Values of 0 or below are written as Nothing; for example, SourceWH = 0 or -1 goes
            ' out as NULL, matching the 0 that LoadInfo gives a NULL. stmpDestManager and stmpTill
            ' have no such mapping and are sent as they are.
            If (c_stmpSourceWH > 0) Then .Add("stmpSourceWH", c_stmpSourceWH, False) Else .Add("stmpSourceWH", Nothing, False)
            If (c_stmpSourceDevision > 0) Then .Add("stmpSourceDevision", c_stmpSourceDevision, False) Else .Add("stmpSourceDevision", Nothing, False)
            If (c_stmpSourceManager > 0) Then .Add("stmpSourceManager", c_stmpSourceManager, False) Else .Add("stmpSourceManager", Nothing, False)
            .Add("stmpDestManager", c_stmpDestManager, False)
            .Add("stmpTill", c_stmpTill, False)
            .Add("stmpPriority", c_stmpPriority, False)
        End With
        SaveSQL = ""
        ' stmpID only appears in the WHERE clause of the update; for an insert, the key comes back
        ' from SELECT @@IDENTITY instead.
        If (c_IsNew) Then SaveSQL = "INSERT INTO [SecurityRequestTemplates]" & _SQL.InsertData & " SELECT @@IDENTITY" Else SaveSQL = "UPDATE [SecurityRequestTemplates]" & _SQL.UpdateData & " WHERE stmpID = " & c_stmpID
    End Function
    ''' <summary>
    ''' The form receives a reference to this instance, and the method returns the form's own
    ''' result.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim form As New frmSecurityTemplate()
        Edit = form.Edit(Me)
    End Function
End Class
