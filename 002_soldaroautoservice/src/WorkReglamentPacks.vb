' Holds one row of the WorkReglamentPacks table, filled from a SessionReader or by querying its
' wrpID, and writes it back with SQL built in SaveSQL. The property setters set Changed and raise
' IsChanged only after LoadInfo has cleared the loading flag, so filling fields from the database
' never counts as an edit. Save picks INSERT or UPDATE from IsNew, keeps the inserted identity as
' ID, and raises ObjectCreated or ObjectSaved on success.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class WorkReglamentPacks
    ''' <summary>
    ''' Starts True and is cleared only by LoadInfo, so an object created with id 0, or whose row
    ''' was not found, never sets Changed or raises IsChanged from its setters.
    ''' </summary>
    Private c_Loading As Boolean = True

    Private c_Changed As Boolean = False

    ''' <summary>
    ''' Set only for id 0 and cleared by a successful Save; it chooses INSERT or UPDATE in Save and
    ''' SaveSQL.
    ''' </summary>
    Private c_IsNew As Boolean = False


    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return Me.c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property

    Private c_wrpID As Int32

    Private c_wrpGUID As Guid = Guid.NewGuid()
    Private c_wrpReglament As Integer = 0
    Private c_wrpTitle As String = ""
    Private c_wrpActive As Boolean = True
    Private c_wrpWeb As Boolean = True
    Private c_wrpComment As String = ""


    Public ReadOnly Property ID() As Int32
        Get
            Return c_wrpID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_wrpGUID
        End Get
        Set(ByVal value As Guid)
            ' Setting an equal value does nothing; IsChanged is raised before the field is
            ' assigned, so a handler still reads the old value. The other setters follow this
            ' pattern.
            If c_wrpGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wrpGUID")
                End If
                c_wrpGUID = value
            End If
        End Set
    End Property
	
	Public Property Reglament() As Integer
		Get
			Return c_wrpReglament
		End Get
		Set(ByVal value As Integer)
			If c_wrpReglament <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrpReglament")
				End If
				c_wrpReglament = value
			End If
		End Set
	End Property
	
	Public Property Title() As String
		Get
			Return c_wrpTitle
		End Get
		Set(ByVal value As String)
			If c_wrpTitle <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrpTitle")
				End If
				c_wrpTitle = value
			End If
		End Set
	End Property
	
	Public Property Active() As Boolean
		Get
			Return c_wrpActive
		End Get
		Set(ByVal value As Boolean)
			If c_wrpActive <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrpActive")
				End If
				c_wrpActive = value
			End If
		End Set
	End Property
	
	Public Property Web() As Boolean
		Get
			Return c_wrpWeb
		End Get
		Set(ByVal value As Boolean)
			If c_wrpWeb <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrpWeb")
				End If
				c_wrpWeb = value
			End If
		End Set
	End Property
	
	Public Property Comment() As String
		Get
			Return c_wrpComment
		End Get
		Set(ByVal value As String)
			If c_wrpComment <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrpComment")
				End If
				c_wrpComment = value
			End If
		End Set
	End Property
	
    Private Sub LoadInfo(reader As SessionReader)
        c_wrpID = reader("wrpID")
        Me.c_wrpGUID = reader("wrpGUID")
		Me.c_wrpReglament = reader("wrpReglament")
		Me.c_wrpTitle = reader("wrpTitle")
		Me.c_wrpActive = reader("wrpActive")
		Me.c_wrpWeb = reader("wrpWeb")
		Me.c_wrpComment = reader("wrpComment")
	
        ' Cleared last so the assignments above skip change tracking.
        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Int32, Optional ByVal connection As SqlConnection = Nothing)
        ' Zero means a new record with default values; no query runs.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As services.SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglamentPacks] WHERE wrpID = {0}", id), False, connection)
            ' If no row matches, fields keep their defaults and c_IsNew stays False, so a later
            ' Save issues an UPDATE for that id.
            If reader.Read = True Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        If Me.IsNew = True Then Exit Sub
        Dim reader As services.SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkReglamentPacks] WHERE wrpID = {0}", c_wrpID), False, Nothing)
        ' Changed is not reset, so edits made before Reload still report as pending.
        If reader.Read = True Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        ' Save does not check Changed, so an unchanged object still writes every column.
        Dim strSQL As String = SaveSQL()
        If c_IsNew = True Then
            ' The value from the trailing SELECT becomes the ID that later UPDATE statements key
            ' on.
            Me.c_wrpID = PublicData.Session.ExecuteScalar(strSQL, False, connection)
            ' Success is judged by the session's LastException after the call.
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False : c_Changed = False : RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(strSQL, False, connection)
            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False : RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim col As New SQL.classSQLCollection
        With col
			' wrpID is not in the column list; it only appears in the WHERE clause of updates.
			.Add("wrpGUID", c_wrpGUID, False)
			.Add("wrpReglament", c_wrpReglament, False)
			.Add("wrpTitle", c_wrpTitle, False)
			.Add("wrpActive", c_wrpActive, False)
			.Add("wrpWeb", c_wrpWeb, False)
			.Add("wrpComment", c_wrpComment, False)
		End With

        Dim strSQL As String = ""
        If c_IsNew = True Then
            ' The InsertData text follows the table name, then SELECT @@IDENTITY returns the new
            ' wrpID for Save.
            strSQL = String.Format("INSERT INTO [WorkReglamentPacks]{0} SELECT @@IDENTITY", col.InsertData())
        Else
            strSQL = String.Format("UPDATE [WorkReglamentPacks]{0} WHERE wrpID = {1}", col.UpdateData(), c_wrpID)
        End If
        Return strSQL
    End Function

    ''' <summary>
    ''' Returns True only when the dialog was confirmed and its save succeeded.
    ''' </summary>
    Public Function Edit() As Boolean
        Return New frmWorkReglamentPack().Edit(Me)
    End Function

End Class
