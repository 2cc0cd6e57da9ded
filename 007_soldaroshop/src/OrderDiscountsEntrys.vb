' Holds one row of the [OrderDiscountsEntrys] table and persists it in the same way as the
' discount record. An instance is new when built with id 0 or an empty Guid, and LoadInfo fills it
' otherwise. Setters raise Changed only on a real change. GetValues supplies the column pairs,
' SaveSQL wraps them in an INSERT or an UPDATE keyed on odeID, and Save appends SELECT @@IDENTITY
' for inserts so the new ID comes back. Extra values sit under a <data> XML root through SetEx and
' GetEx.
Imports System.Xml

Public Class OrderDiscountsEntrys
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False
	Private c_odeID As Integer
	Private c_odeGUID As Guid = Guid.NewGuid
	Private c_odeLink As Guid = Nothing
	Private c_odeParent As Integer = 0
	Private c_odeEntry As Integer = 0
	Private c_odeSum As Double = 0
	Private c_odeComment As String = ""
	Private c_odeEx As XmlDocument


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
			Return c_odeID
		End Get
	End Property

	Public Property GUID() As Guid
		Get
			Return c_odeGUID
		End Get
		Set(value As Guid)
			If (c_odeGUID <> value) Then
				c_odeGUID = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Link() As Guid
		Get
			Return c_odeLink
		End Get
		Set(value As Guid)
			If (c_odeLink <> value) Then
				c_odeLink = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Parent() As Integer
		Get
			Return c_odeParent
		End Get
		Set(value As Integer)
			If (c_odeParent <> value) Then
				c_odeParent = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Entry() As Integer
		Get
			Return c_odeEntry
		End Get
		Set(value As Integer)
			If (c_odeEntry <> value) Then
				c_odeEntry = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Sum() As Double
		Get
			Return c_odeSum
		End Get
		Set(value As Double)
			If (c_odeSum <> value) Then
				c_odeSum = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Comment() As String
		Get
			Return c_odeComment
		End Get
		Set(value As String)
			If (c_odeComment <> value) Then
				c_odeComment = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Ex() As XmlDocument
		Get
			Return c_odeEx
		End Get
		Set(value As XmlDocument)
			' Documents are compared by XML text, so an equal copy does not mark the entry
			' changed.
			If (c_odeEx.InnerXml <> value.InnerXml) Then
				c_odeEx = value
				c_Changed = True
			End If
		End Set
	End Property

	''' <summary>
	''' Creates the named child of &lt;data&gt; on first use, then overwrites its text.
	''' </summary>
	Public Sub SetEx(name As String, value As String)
		If c_odeEx("data")(name) Is Nothing Then
			c_odeEx("data").AppendChild(c_odeEx.CreateElement(name))
		End If
		c_odeEx("data")(name).InnerText = value
	End Sub

	''' <summary>
	''' Returns def only when no child with that name exists under &lt;data&gt;.
	''' </summary>
	Public Function GetEx(name As String, Optional def As String = "")
		If c_odeEx("data")(name) Is Nothing Then
			Return def
		Else
			Return c_odeEx("data")(name).InnerText
		End If
	End Function

	Private Sub LoadInfo(reader As soldaro.services.SessionReader)
		c_odeID = reader("odeID")
		c_odeGUID = reader("odeGUID")
		' A NULL odeLink column becomes Guid.Empty.
		If (Not IsDBNull(reader("odeLink"))) Then
			c_odeLink = reader("odeLink")
		Else
			c_odeLink = Nothing
		End If
		c_odeParent = reader("odeParent")
		c_odeEntry = reader("odeEntry")
		c_odeSum = reader("odeSum")
		c_odeComment = reader("odeComment")
		c_odeEx = New XmlDocument
		c_odeEx.LoadXml(reader("odeEx"))
		c_Loading = False
	End Sub

	Public Sub New(reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub

	Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
		' If the id is nonzero and no row matches, the fields keep their defaults, IsNew stays
		' False and Ex stays Nothing.
		If (id = 0) Then
			c_IsNew = True
			c_odeEx = New XmlDocument
			c_odeEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscountsEntrys] WHERE odeID = " & id, False, connection)
			If (reader.Read) Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub

	Public Sub Reload()
		' A new entry has no stored row, so nothing is queried.
		If IsNew Then
			Exit Sub
		End If
		Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscountsEntrys] WHERE odeID = " & c_odeID, False, Nothing)
		If (reader.Read) Then
			LoadInfo(reader)
		End If
		reader.Close()
	End Sub

	Public Sub New(id As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
		' An empty Guid takes the new-entry path.
		If (id = Nothing) Then
			c_IsNew = True
			c_odeEx = New XmlDocument
			c_odeEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscountsEntrys] WHERE odeGUID = '" & id.ToString & "'", False, connection)
			If (reader.Read) Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub

	''' <summary>
	''' The identity query is appended here rather than in SaveSQL, and its scalar becomes the ID.
	''' Success is judged by Session.LastException being Nothing afterwards.
	''' </summary>
	Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If (c_IsNew) Then
			sql &= " SELECT @@IDENTITY"
			c_odeID = soldaro.shop.Program.Session.ExecuteScalar(sql, False, connection)
			If soldaro.shop.Program.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				Return True
			Else
				Return False
			End If
		Else
			soldaro.shop.Program.Session.Execute(sql, False, connection)
			If soldaro.shop.Program.Session.LastException Is Nothing Then
				c_Changed = False
				Return True
			Else
				Return False
			End If
		End If
	End Function

	''' <summary>
	''' The ID is not among the pairs because UPDATE uses it as the key and INSERT lets the database
	''' assign it.
	''' </summary>
	Public Function GetValues() As soldaro.services.SQL.classSQLCollection
		Dim values As New soldaro.services.SQL.classSQLCollection
		With values
			.Add("odeGUID", c_odeGUID, False)
			.Add("odeLink", c_odeLink, False)
			.Add("odeParent", c_odeParent, False)
			.Add("odeEntry", c_odeEntry, False)
			.Add("odeSum", c_odeSum, False)
			.Add("odeComment", c_odeComment, False)
			.Add("odeEx", c_odeEx.InnerXml, False)
		End With
		Return values
	End Function

	''' <summary>
	''' The INSERT returned here carries no identity query.
	''' </summary>
	Public Function SaveSQL() As String
		Dim values As soldaro.services.SQL.classSQLCollection = GetValues()
		Dim sql As String = ""
		If (c_IsNew) Then
			sql = "INSERT INTO [OrderDiscountsEntrys]" & values.InsertData()
		Else
			sql = "UPDATE [OrderDiscountsEntrys]" & values.UpdateData() & " WHERE odeID = " & c_odeID
		End If
		Return sql
	End Function

End Class
