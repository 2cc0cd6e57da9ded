' Maps one row of the WorkPost table to an editable object that is loaded from a SessionReader or
' by ID, tracks edits, and writes itself back with generated INSERT or UPDATE text. Both
' constructors and Reload funnel through LoadInfo, which fills the fields and then clears the
' loading flag. Only after that flag is cleared do property setters mark the object changed and
' raise IsChanged. Save builds its text through SaveSQL and judges success by
' PublicData.Session.LastException. On success it clears Changed and raises ObjectCreated or
' ObjectSaved.
Imports System.Data.SqlClient
Imports soldaro.services.SQL
Imports soldaro.services

Public Class WorkPost
#Region "Объявление переменных"
    ''' <summary>
    ''' Stays True until LoadInfo runs; while it is True, setters store new values without marking
    ''' Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_wpsID As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID, which LoadInfo overwrites with the stored one.
    ''' </summary>
    Private c_wpsGUID As Guid = Guid.NewGuid
    Private c_wpsDevision As Integer
    Private c_wpsTitle As String = ""
    Private c_wpsType As Integer = 0
#End Region
#Region "События"
    ''' <summary>
    ''' prop carries the column name, such as "wpsTitle", rather than the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
#End Region
#Region "Свойства"
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return (c_IsNew)
        End Get
    End Property
    Public ReadOnly Property Changed() As Boolean
        Get
            Return (c_Changed)
        End Get
    End Property
    Public ReadOnly Property ID() As Integer
        Get
            Return (c_wpsID)
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return (c_wpsGUID)
        End Get
        Set(ByVal value As Guid)
            ' Assigning an equal value does nothing. The event fires before the field is updated,
            ' so a handler that reads GUID still sees the old value; the other setters follow the
            ' same pattern.
            If (c_wpsGUID <> value) Then
                If (c_Loading = False) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wpsGUID")
                End If
                c_wpsGUID = value
            End If
        End Set
    End Property
    Public Property Devision() As Integer
        Get
            Return (c_wpsDevision)
        End Get
        Set(ByVal value As Integer)
            If (c_wpsDevision <> value) Then
                If (c_Loading = False) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wpsDevision")
                End If
                c_wpsDevision = value
            End If
        End Set
    End Property
    Public Property Title() As String
        Get
            Return (c_wpsTitle)
        End Get
        Set(ByVal value As String)
            If (c_wpsTitle <> value) Then
                If (c_Loading = False) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wpsTitle")
                End If
                c_wpsTitle = value
            End If
        End Set
    End Property
    Public Property Type() As Integer
        Get
            Return (c_wpsType)
        End Get
        Set(ByVal value As Integer)
            If (c_wpsType <> value) Then
                If (c_Loading = False) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wpsType")
                End If
                c_wpsType = value
            End If
        End Set
    End Property
#End Region
#Region "Методы"
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wpsID = CInt(reader.Item("wpsID"))
        ' DirectCast needs the column to hold a Guid, so a DBNull value there throws an
        ' InvalidCastException.
        c_wpsGUID = DirectCast(reader.Item("wpsGUID"), Guid)
        c_wpsDevision = CInt(reader.Item("wpsDevision"))
        c_wpsTitle = CType(reader.Item("wpsTitle"), String)
        c_wpsType = CInt(reader.Item("wpsType"))
        ' Clearing the flag last means the values assigned above never count as edits.
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(Byval id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' ID 0 means a record not yet stored. No query runs, the fields keep their defaults, and
        ' because LoadInfo is skipped, setters on this object stay silent.
        If (id = 0) Then
            c_IsNew = True
            Exit Sub
        End If

        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkPost] WHERE wpsID = {0}", id), False, connection)

        ' Only the first row is read. If none matches, the fields keep their defaults while IsNew
        ' stays False.
        If (reader.Read) Then
            LoadInfo(reader)
        End If

        reader.Close()
    End Sub
    Public Sub Reload()
        ' An unsaved object has no row to read back.
        If (Me.IsNew) Then Exit Sub

        Dim reader As services.SessionReader
        reader = PublicData.Session.ExecuteReader( _
         String.Format("SELECT * FROM [WorkPost] WHERE wpsID = {0}", c_wpsID), False, Nothing)

        If (reader.Read) Then
            LoadInfo(reader)
        End If

        reader.Close()
    End Sub
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If (c_IsNew = True) Then
            ' The INSERT text ends with SELECT @@IDENTITY, so the scalar result is the identity
            ' value of the new row, which becomes ID.
            c_wpsID = CType(PublicData.Session.ExecuteScalar(sql, False, connection), Integer)

            ' The session reports failure through LastException rather than through the return
            ' value. On failure, IsNew and Changed are left as they were.
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return (True)
            Else
                Return (False)
            End If
        Else
            PublicData.Session.Execute(sql, False, connection)

            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return (True)
            Else
                Return (False)
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the statement text without running it. All four data columns are written each time,
    ''' whether or not they changed. wpsID is not in the collection: the database assigns it on
    ''' insert, and it selects the row in the WHERE clause on update.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim scont As New classSQLCollection

        With scont
            .Add("wpsGUID", c_wpsGUID, False)
            .Add("wpsDevision", c_wpsDevision, False)
            .Add("wpsTitle", c_wpsTitle, False)
            .Add("wpsType", c_wpsType, False)
        End With

        Dim sql As String = ""

        If (c_IsNew) Then
            sql = String.Format("INSERT INTO [WorkPost]{0} SELECT @@IDENTITY", scont.InsertData)
        Else
            sql = String.Format("UPDATE [WorkPost]{0} WHERE wpsID = {1}", scont.UpdateData, c_wpsID)
        End If

        Return (sql)
    End Function
#End Region
End Class
