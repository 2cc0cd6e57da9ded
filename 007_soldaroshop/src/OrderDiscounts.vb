' Holds one row of the [OrderDiscounts] table and persists it. An instance is new when built with
' id 0 or an empty Guid; otherwise LoadInfo fills it from a passed-in reader, from a lookup by ID
' or GUID, or from Reload. Setters raise Changed only on a real change. Save takes its statement
' from SaveSQL, which picks INSERT or UPDATE from IsNew. Extra values live under a <data> XML root
' through SetEx and GetEx, and Edit hands the object to the DiscountType matching its Type.
Imports System.Xml

Public Class OrderDiscounts
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False
	Private c_ordisID As Integer
	''' <summary>
	''' Each instance starts with a fresh GUID, so a new record can be identified before it has a
	''' database ID; LoadInfo replaces it for stored rows.
	''' </summary>
	Private c_ordisGUID As Guid = Guid.NewGuid()
	Private c_ordisLink As Guid = Nothing
	Private c_ordisOrder As Integer = 0
	Private c_ordisType As Integer = 0
	Private c_ordisDescription As String = ""
	Private c_ordisLocked As Boolean = False
	Private c_ordisEntry As Integer = 0
	Private c_ordisSum As Double = 0
	''' <summary>
	''' These initializers run on every construction, including loads from the database, and take
	''' the current time, division and session login at that moment.
	''' </summary>
	Private c_ordisDate As Date = Now
	Private c_ordisDevision As Integer = soldaro.shop.DevisionServices.CurrentDevision.ID
	Private c_ordisAuthor As String = soldaro.shop.Program.Session.CurrentLogin.Login
	Private c_ordisEx As XmlDocument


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
			Return c_ordisID
		End Get
	End Property

	Public Property GUID() As Guid
		Get
			Return c_ordisGUID
		End Get
		Set(value As Guid)
			If (c_ordisGUID <> value) Then
				c_ordisGUID = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Link() As Guid
		Get
			Return c_ordisLink
		End Get
		Set(value As Guid)
			If (c_ordisLink <> value) Then
				c_ordisLink = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Order() As Integer
		Get
			Return c_ordisOrder
		End Get
		Set(value As Integer)
			If (c_ordisOrder <> value) Then
				c_ordisOrder = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Type() As Integer
		Get
			Return c_ordisType
		End Get
		Set(value As Integer)
			If (c_ordisType <> value) Then
				c_ordisType = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Description() As String
		Get
			Return c_ordisDescription
		End Get
		Set(value As String)
			If (c_ordisDescription <> value) Then
				c_ordisDescription = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Locked() As Boolean
		Get
			Return c_ordisLocked
		End Get
		Set(value As Boolean)
			If (c_ordisLocked <> value) Then
				c_ordisLocked = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Entry() As Integer
		Get
			Return c_ordisEntry
		End Get
		Set(value As Integer)
			If (c_ordisEntry <> value) Then
				c_ordisEntry = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Sum() As Double
		Get
			Return c_ordisSum
		End Get
		Set(value As Double)
			If (c_ordisSum <> value) Then
				c_ordisSum = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property [Date]() As Date
		Get
			Return c_ordisDate
		End Get
		Set(value As Date)
			If (c_ordisDate <> value) Then
				c_ordisDate = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Devision() As Integer
		Get
			Return c_ordisDevision
		End Get
		Set(value As Integer)
			If (c_ordisDevision <> value) Then
				c_ordisDevision = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Author() As String
		Get
			Return c_ordisAuthor
		End Get
		Set(value As String)
			If (c_ordisAuthor <> value) Then
				c_ordisAuthor = value
				c_Changed = True
			End If
		End Set
	End Property

	Public Property Ex() As XmlDocument
		Get
			Return c_ordisEx
		End Get
		Set(value As XmlDocument)
			' With no document held yet the new one is always taken; otherwise documents are
			' compared by XML text, so an equal copy does not mark the record changed.
			If (c_ordisEx Is Nothing OrElse c_ordisEx.InnerXml <> value.InnerXml) Then
				c_ordisEx = value
				c_Changed = True
			End If
		End Set
	End Property

	''' <summary>
	''' Keeps the value as the text of a child element of &lt;data&gt;, creating the element on
	''' first use, e.g. SetEx("x", "5") on "&lt;data /&gt;" gives
	''' "&lt;data&gt;&lt;x&gt;5&lt;/x&gt;&lt;/data&gt;".
	''' </summary>
	Public Sub SetEx(name As String, value As String)
		If c_ordisEx("data")(name) Is Nothing Then
			c_ordisEx("data").AppendChild(c_ordisEx.CreateElement(name))
		End If
		c_ordisEx("data")(name).InnerText = value
	End Sub

	''' <summary>
	''' Returns def only when the element is absent, so a stored empty value comes back as "" rather
	''' than def.
	''' </summary>
	Public Function GetEx(name As String, Optional def As String = "")
		If c_ordisEx("data")(name) Is Nothing Then
			Return def
		Else
			Return c_ordisEx("data")(name).InnerText
		End If
	End Function

	''' <summary>
	''' LoadXml needs the ordisEx column to hold well-formed XML, and SetEx and GetEx need its root
	''' to be &lt;data&gt;.
	''' </summary>
	Private Sub LoadInfo(reader As soldaro.services.SessionReader)
		c_ordisID = reader("ordisID")
		c_ordisGUID = reader("ordisGUID")
		If (Not IsDBNull(reader("ordisLink"))) Then
			c_ordisLink = reader("ordisLink")
		Else
			c_ordisLink = Nothing
		End If
		c_ordisOrder = reader("ordisOrder")
		c_ordisType = reader("ordisType")
		c_ordisDescription = reader("ordisDescription")
		c_ordisLocked = reader("ordisLocked")
		c_ordisEntry = reader("ordisEntry")
		c_ordisSum = reader("ordisSum")
		c_ordisDate = reader("ordisDate")
		c_ordisDevision = reader("ordisDevision")
		c_ordisAuthor = reader("ordisAuthor")
		c_ordisEx = New XmlDocument
		c_ordisEx.LoadXml(reader("ordisEx"))
		c_Loading = False
	End Sub

	Public Sub New(reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub

	Public Sub New(Optional id As Integer = 0, Optional connection As SqlClient.SqlConnection = Nothing)
		' If the id is nonzero and no row matches, the fields keep their defaults, IsNew stays
		' False and Ex stays Nothing.
		If (id = 0) Then
			c_IsNew = True
			c_ordisEx = New XmlDocument
			c_ordisEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscounts] WHERE ordisID = " & id, False, connection)
			If (reader.Read) Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub

	Public Sub Reload()
		' A new record has no stored row, so nothing is queried; otherwise every field is
		' refreshed using the default connection.
		If IsNew Then
			Exit Sub
		End If
		Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscounts] WHERE ordisID = " & c_ordisID, False, Nothing)
		If (reader.Read) Then
			LoadInfo(reader)
		End If
		reader.Close()
	End Sub

	Public Sub New(id As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
		' A Guid compared with Nothing tests for Guid.Empty, which takes the same new-record path
		' as id 0 in the integer constructor.
		If (id = Nothing) Then
			c_IsNew = True
			c_ordisEx = New XmlDocument
			c_ordisEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = soldaro.shop.Program.Session.ExecuteReader("SELECT * FROM [OrderDiscounts] WHERE ordisGUID = '" & id.ToString & "'", False, connection)
			If (reader.Read) Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub

	Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If (c_IsNew) Then
			c_ordisID = soldaro.shop.Program.Session.ExecuteScalar(sql, False, connection)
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

	Public Function SaveSQL() As String
		Dim values As New soldaro.services.SQL.classSQLCollection
		With values
			.Add("ordisGUID", c_ordisGUID, False)
			.Add("ordisLink", c_ordisLink, False)
			.Add("ordisOrder", c_ordisOrder, False)
			.Add("ordisType", c_ordisType, False)
			.Add("ordisDescription", c_ordisDescription, False)
			.Add("ordisLocked", c_ordisLocked, False)
			.Add("ordisEntry", c_ordisEntry, False)
			.Add("ordisSum", c_ordisSum, False)
			.Add("ordisDevision", c_ordisDevision, False)
			.Add("ordisEx", c_ordisEx.InnerXml, False)
		End With
		Dim sql As String = ""
		If (c_IsNew) Then
			sql = "INSERT INTO [OrderDiscounts]" & values.InsertData() & " SELECT @@IDENTITY"
		Else
			sql = "UPDATE [OrderDiscounts]" & values.UpdateData() & " WHERE ordisID = " & c_ordisID
		End If
		Return sql
	End Function

	''' <summary>
	''' The key is the string form of Type, e.g. Type 0 looks up "0".
	''' </summary>
	Public Function GetDefinition() As DiscountType
		Return DiscountType.Types(CStr(Type))
	End Function

	Public Function Edit() As Boolean
		Return GetDefinition.Edit(Me)
	End Function

End Class
