' Represents one row of the WorksFilterFolder table as an editable object that tracks its own
' changes. The constructors and Reload fill the private fields through LoadInfo, which also ends
' the loading phase so that later property sets mark the object changed and raise IsChanged. Save
' builds its statement with SaveSQL. It inserts and takes the new identity, or updates by ID, and
' judges success by the session's LastException before raising ObjectCreated or ObjectSaved. Edit
' passes the object to a dialog that writes the fields back and calls Save.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class WorksFilterFolder

	''' <summary>
	''' Starts True so that field assignments before and inside LoadInfo are not counted as edits.
	''' When id is 0 or no row is found, LoadInfo never runs, so this stays True and property sets
	''' neither mark Changed nor raise IsChanged.
	''' </summary>
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False

	Public Event IsChanged(sender As Object, prop As String)
	Public Event ObjectCreated(sender As Object)
	Public Event ObjectSaved(sender As Object)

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
	Private c_wffID As Integer
	Public ReadOnly Property ID As Integer
		Get
			Return c_wffID
		End Get
	End Property
	''' <summary>
	''' Every instance gets a fresh GUID, but LoadInfo overwrites it for loaded rows, so only new
	''' objects keep it.
	''' </summary>
	Private c_wffGUID As Guid = Guid.NewGuid
	Public Property GUID As Guid
		Get
			Return c_wffGUID
		End Get
		Set(value As Guid)
			' Only a different value is stored. IsChanged is raised before the field is updated,
			' so a handler reading GUID still sees the old value, and the other setters follow the
			' same order.
			If c_wffGUID <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wffGUID")
				End If
				c_wffGUID = value
			End If
		End Set
	End Property
	Private c_wffParent As Integer = 0
	Public Property Parent As Integer
		Get
			Return c_wffParent
		End Get
		Set(value As Integer)
			If c_wffParent <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wffParent")
				End If
				c_wffParent = value
			End If
		End Set
	End Property
	Private c_wffName As String = ""
	Public Property Name As String
		Get
			Return c_wffName
		End Get
		Set(value As String)
			If c_wffName <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wffName")
				End If
				c_wffName = value
			End If
		End Set
	End Property
	Private c_wffFilterDetail As String = ""
	Public Property FilterDetail As String
		Get
			Return c_wffFilterDetail
		End Get
		Set(value As String)
			If c_wffFilterDetail <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wffFilterDetail")
				End If
				c_wffFilterDetail = value
			End If
		End Set
	End Property
	Private c_wffFilterName As String = ""
	Public Property FilterName As String
		Get
			Return c_wffFilterName
		End Get
		Set(value As String)
			If c_wffFilterName <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wffFilterName")
				End If
				c_wffFilterName = value
			End If
		End Set
	End Property

	Private Sub LoadInfo(reader As SessionReader)
		c_wffID = reader.Item("wffID")
		c_wffGUID = DirectCast(reader.Item("wffGUID"), Guid)
        ' A NULL parent becomes 0, and SaveSQL turns 0 back into NULL, so 0 means no parent on
        ' both sides.
        If Not IsDBNull(reader.Item("wffParent")) Then
			c_wffParent = reader.Item("wffParent")
        Else
            c_wffParent = 0
        End If
		c_wffName = reader.Item("wffName")
		c_wffFilterDetail = reader.Item("wffFilterDetail")
		c_wffFilterName = reader.Item("wffFilterName")

		' Cleared only after every field is set, so the assignments above never flag changes.
		c_Loading = False
	End Sub

	Public Sub New(reader As SessionReader)
		LoadInfo(reader)
	End Sub

	Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
		' An id of 0 means a new record: nothing is queried, the fields keep their defaults, and
		' Save will insert.
		If id = 0 Then
			c_IsNew = True
			Exit Sub
		End If

		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorksFilterFolder] WHERE wffID = {0}", id), False, connection)
		' With no matching row the fields keep their defaults while IsNew stays False.
		If reader.Read Then
			LoadInfo(reader)
		End If
        reader.Close()
	End Sub

	Public Sub Reload()
		' A new object has no row yet to re-read.
		If IsNew Then Exit Sub

		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorksFilterFolder] WHERE wffID = {0}", c_wffID), False, Nothing)
		If reader.Read Then
			LoadInfo(reader)
		End If
		reader.Close()
	End Sub

	Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If c_IsNew Then
			' The insert statement ends with SELECT @@IDENTITY, so the scalar result becomes the
			' new ID.
			c_wffID = PublicData.Session.ExecuteScalar(sql, False, connection)
			If PublicData.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			End If
		Else
			PublicData.Session.Execute(sql, False, connection)
			If PublicData.Session.LastException Is Nothing Then
				c_Changed = False
				RaiseEvent ObjectSaved(Me)
				Return True
			End If
		End If

		' On failure IsNew and Changed are left untouched, so a later Save repeats the same insert
		' or update.
		Return False
	End Function

	Public Function SaveSQL() As String
		Dim cmd As New SQL.classSQLCollection

		With cmd
			.Add("wffGUID", c_wffGUID, False)
			' Parent 0 is sent as Nothing, mirroring the NULL-to-0 mapping in LoadInfo.
			If c_wffParent = 0 Then
				.Add("wffParent", Nothing, False)
			Else
				.Add("wffParent", c_wffParent, False)
			End If
			.Add("wffName", c_wffName, False)
			.Add("wffFilterDetail", c_wffFilterDetail, False)
			.Add("wffFilterName", c_wffFilterName, False)
		End With

		Dim sql As String = ""
		If c_IsNew Then
			sql = String.Format("INSERT INTO [WorksFilterFolder]{0} SELECT @@IDENTITY", cmd.InsertData)
		Else
			sql = String.Format("UPDATE [WorksFilterFolder]{0} WHERE wffID = {1}", cmd.UpdateData, c_wffID)
		End If

		Return sql
	End Function

	Public Function Edit() As Boolean
		Dim dlgItem As New frmWorksFilterFolder
		Return dlgItem.Edit(Me)
	End Function

End Class
