' Actives holds one row of the [Actives] table in memory, with change tracking. LoadInfo fills the
' fields from a SessionReader. The constructors get that reader either from the caller, by actLink
' (Guid) or by actID (Integer), or skip the database entirely when the id is 0. Property setters
' mark the object changed and raise IsChanged, except while c_Loading is True. Save raises
' PreSave, then runs the SQL that SaveSQL builds through Session: an INSERT that returns the new
' identity for new objects, otherwise an UPDATE that also copies warehouse and division to child
' rows. Extra values live in the XML document Ex, under its root element "data".
Imports System.Data.SqlClient
Imports soldaro.services

Public Class Actives

#Region "Объявление переменных класса"

	''' <summary>
	''' Starts True so that field assignments made while reading a row do not count as edits.
	''' LoadInfo sets it False at the end, and the constructor does so for a new item (id = 0).
	''' </summary>
	Private c_Loading As Boolean = True

#Region "Объявление переменных класса"

	''' <summary>
	''' Set by any setter outside loading and cleared only by a successful Save. LoadInfo never
	''' resets it.
	''' </summary>
	Private c_Changed As Boolean = False
	''' <summary>
	''' True only after the id 0 constructor or SetNew. It makes SaveSQL emit INSERT instead of
	''' UPDATE, and Save clears it after a successful insert.
	''' </summary>
	Private c_IsNew As Boolean = False

	''' <summary>
	''' prop carries the column name, such as "actTitle", not the property name.
	''' </summary>
	Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
	Public Event ObjectCreated(ByVal sender As Object)
	Public Event ObjectSaved(ByVal sender As Object)

#End Region


#Region "Объявление переменных класса"

	Private c_actID As Integer
	Private c_actGUID As System.Guid = System.Guid.NewGuid
	Private c_actParent As Integer = 0
	Private c_actExternalNumber As String = ""
	Private c_actCreateDate As DateTime = DateTime.MinValue
	''' <summary>
	''' SaveSQL writes neither actAuthor nor actCreateDate, so these two fields are only filled by
	''' LoadInfo or by their setters.
	''' </summary>
	Private c_actAuthor As String = Nothing
	Private c_actType As Integer = 0
	Private c_actTitle As String = ""
	Private c_actSerial As String = ""
	Private c_actWarehouse As Integer = 0
	Private c_actDevision As Integer = 0
	Private c_actManager As String = ""
	Private c_actPrice As Double = 0
	Private c_actComment As String = ""
	Private c_actPlace As String = ""
	''' <summary>
	''' Stays Nothing until LoadInfo or the id 0 constructor creates it. Ex, SetEx and GetEx all
	''' dereference it.
	''' </summary>
	Private c_actEx As System.Xml.XmlDocument
	''' <summary>
	''' Nothing here is Guid.Empty, which SaveSQL treats as no link and writes as NULL.
	''' </summary>
	Private c_actLink As Guid = Nothing
	Private c_actFree As Boolean = False


#End Region

#End Region

#Region "Properties"

	ReadOnly Property IsNew() As Boolean
		Get
			Return c_IsNew
		End Get
	End Property

	ReadOnly Property Changed() As Boolean
		Get
			Return c_Changed
		End Get
	End Property

	ReadOnly Property ID() As Integer
		Get
			Return c_actID
		End Get
	End Property


	Property GUID() As System.Guid
		Get
			Return c_actGUID
		End Get
		Set(ByVal value As System.Guid)
			' Assigning an equal value neither flags a change nor raises the event. The event
			' fires before the field is updated, so a handler that reads GUID still sees the old
			' value.
			If c_actGUID <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actGUID")
				End If
				c_actGUID = value
			End If
		End Set
	End Property

	Property Link() As System.Guid
		Get
			Return c_actLink
		End Get
		Set(ByVal value As System.Guid)
			If c_actLink <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actLink")
				End If
				c_actLink = value
			End If
		End Set
	End Property

	Property ExternalNumber() As String
		Get
			Return c_actExternalNumber
		End Get
		Set(ByVal value As String)
			If c_actExternalNumber <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actExternalNumber")
				End If
				c_actExternalNumber = value
			End If
		End Set
	End Property

	Property Parent() As Integer
		Get
			Return c_actParent
		End Get
		Set(ByVal value As Integer)
			If c_actParent <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actParent")
				End If
				c_actParent = value
			End If
		End Set
	End Property

	Property CreateDate() As DateTime
		Get
			Return c_actCreateDate
		End Get
		Set(ByVal value As DateTime)
			If c_actCreateDate <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actCreateDate")
				End If
				c_actCreateDate = value
			End If
		End Set
	End Property

	Property Author() As String
		Get
			Return c_actAuthor
		End Get
		Set(ByVal value As String)
			' VB string comparison treats Nothing and "" as equal, so setting "" while the author
			' is Nothing counts as no change.
			If c_actAuthor <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actAuthor")
				End If
				c_actAuthor = value
			End If
		End Set
	End Property

	Property Type() As Integer
		Get
			Return c_actType
		End Get
		Set(ByVal value As Integer)
			If c_actType <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actType")
				End If
				c_actType = value
			End If
		End Set
	End Property

	Property Title() As String
		Get
			Return c_actTitle
		End Get
		Set(ByVal value As String)
			If c_actTitle <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actTitle")
				End If
				c_actTitle = value
			End If
		End Set
	End Property

	Property Serial() As String
		Get
			Return c_actSerial
		End Get
		Set(ByVal value As String)
			If c_actSerial <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actSerial")
				End If
				c_actSerial = value
			End If
		End Set
	End Property

	Property Warehouse() As Integer
		Get
			Return c_actWarehouse
		End Get
		Set(ByVal value As Integer)
			If c_actWarehouse <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actWarehouse")
				End If
				c_actWarehouse = value
			End If
		End Set
	End Property

	Property Devision() As Integer
		Get
			Return c_actDevision
		End Get
		Set(ByVal value As Integer)
			If c_actDevision <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actDevision")
				End If
				c_actDevision = value
			End If
		End Set
	End Property

	Property Manager() As String
		Get
			Return c_actManager
		End Get
		Set(ByVal value As String)
			If c_actManager <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actManager")
				End If
				c_actManager = value
			End If
		End Set
	End Property

	Property Price() As Double
		Get
			Return c_actPrice
		End Get
		Set(ByVal value As Double)
			' Exact Double comparison: any difference, however small, counts as a change.
			If c_actPrice <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actPrice")
				End If
				c_actPrice = value
			End If
		End Set
	End Property

	Property Comment() As String
		Get
			Return c_actComment
		End Get
		Set(ByVal value As String)
			If c_actComment <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actComment")
				End If
				c_actComment = value
			End If
		End Set
	End Property

	Property Place() As String
		Get
			Return c_actPlace
		End Get
		Set(ByVal value As String)
			If c_actPlace <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actPlace")
				End If
				c_actPlace = value
			End If
		End Set
	End Property

	Property IsFree() As Boolean
		Get
			Return c_actFree
		End Get
		Set(ByVal value As Boolean)
			If c_actFree <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actFree")
				End If
				c_actFree = value
			End If
		End Set
	End Property


	Property Ex() As System.Xml.XmlDocument
		Get
			Return c_actEx
		End Get
		Set(ByVal value As System.Xml.XmlDocument)
			' Documents are compared by markup text, so a different XmlDocument with identical
			' InnerXml is not stored. A Nothing value, or a c_actEx still Nothing, throws
			' NullReferenceException here.
			If c_actEx.InnerXml <> value.InnerXml Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "actEx")
				End If
				c_actEx = value
			End If
		End Set
	End Property


	''' <summary>
	''' c_actEx("data") is the root element named "data". The named child is created on first use,
	''' so SetEx("color", "red") on "&lt;data /&gt;" gives
	''' "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;". It sets neither c_Changed nor
	''' IsChanged, yet Save still writes the new XML because actEx is always included.
	''' </summary>
	Public Sub SetEx(ByVal name As String, ByVal value As String)
		If c_actEx("data").Item(name) Is Nothing Then
			c_actEx("data").AppendChild(c_actEx.CreateElement(name))
		End If
		c_actEx("data").Item(name).InnerText = value
	End Sub

	''' <summary>
	''' The return type is implicitly Object. With "&lt;data /&gt;", GetEx("color", "none") returns
	''' "none", while an existing empty element returns "".
	''' </summary>
	Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
		If c_actEx("data").Item(name) Is Nothing Then
			GetEx = def
		Else
			GetEx = c_actEx("data").Item(name).InnerText
		End If
	End Function


#End Region

#Region "Чтение и запись Actives"

	''' <summary>
	''' Columns read without an IsDBNull check must be non-NULL, or the conversion fails. Nullable
	''' columns map NULL to 0, "" or Guid.Empty, the same values SaveSQL turns back into NULL. A
	''' malformed actEx makes LoadXml throw.
	''' </summary>
	Private Sub LoadInfo(ByVal reader As SessionReader)

		c_actID = reader("actID")

		If Not IsDBNull(reader("actParent")) Then
			c_actParent = reader("actParent")
		Else
			c_actParent = 0
		End If

		c_actGUID = reader("actGUID")

		c_actExternalNumber = reader("actExternalNumber")

		c_actCreateDate = reader("actCreateDate")

		c_actAuthor = reader("actAuthor")

		c_actType = reader("actType")

		c_actTitle = reader("actTitle")

		c_actSerial = reader("actSerial")

		If Not IsDBNull(reader("actWarehouse")) Then
			c_actWarehouse = reader("actWarehouse")
		Else
			c_actWarehouse = 0
		End If


		If Not IsDBNull(reader("actDevision")) Then
			c_actDevision = reader("actDevision")
		Else
			c_actDevision = 0
		End If

		If Not IsDBNull(reader("actManager")) Then
			c_actManager = reader("actManager")
		Else
			c_actManager = ""
		End If

		If Not IsDBNull(reader("actPrice")) Then
			c_actPrice = reader("actPrice")
		Else
			c_actPrice = 0
		End If


		If Not IsDBNull(reader("actLink")) Then
			c_actLink = reader("actLink")
		Else
			c_actLink = Nothing
		End If

		c_actComment = reader("actComment")

		c_actPlace = reader("actPlace")

		c_actFree = reader("actFree")

		c_actEx = New System.Xml.XmlDocument
		c_actEx.LoadXml(reader("actEx"))

		' Cleared last so none of the assignments above count as edits.
		c_Loading = False

	End Sub

	''' <summary>
	''' The caller must already have called Read on the reader, and it stays responsible for closing
	''' it.
	''' </summary>
	Public Sub New(ByVal reader As SessionReader)
		LoadInfo(reader)
	End Sub


	Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)

		' Guid.ToString gives the hyphenated hex form, quoted as a string literal. Only the first
		' matching row is used.
		Dim mSQLText As String = "SELECT * FROM [Actives] WHERE actLink = '" + id.ToString() + "'"

		Dim reader As SessionReader = Session.ExecuteReader(mSQLText, False, connection)
		If reader.Read Then
			LoadInfo(reader)
		Else
			' Closed before throwing so the reader is not left open.
			reader.Close()
			Throw New Exception("Элемент не найден")
		End If
		reader.Close()
	End Sub

	Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)

		' No database access for id 0. Ex starts as "<data />" so GetEx and SetEx work
		' immediately, and c_Loading is cleared so edits are tracked.
		If id = 0 Then
			c_IsNew = True
			c_Loading = False
			c_actEx = New System.Xml.XmlDocument
			c_actEx.LoadXml("<data />")
		Else
			Dim mSQLText As String = "SELECT * FROM [Actives] WHERE actID = " & id

			Dim reader As SessionReader = Session.ExecuteReader(mSQLText, False, connection)
			' When no row matches, the fields keep their defaults and no error is raised, unlike
			' the Guid constructor.
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If

	End Sub

	Public Sub Reload()

		' Otherwise the row is re-read by c_actID, overwriting unsaved field values. Changed keeps
		' its current value.
		If Me.IsNew Then Exit Sub

		Dim mSQLText As String = "SELECT * FROM [Actives] WHERE actID = " & c_actID

		Dim reader As SessionReader = Session.ExecuteReader(mSQLText, False, Nothing)
		If reader.Read Then
			LoadInfo(reader)
		End If
		reader.Close()

	End Sub

	''' <summary>
	''' cancel is ByRef, so a handler that sets it True makes Save return False before any SQL runs.
	''' </summary>
	Public Event PreSave(ByRef cancel As Boolean)

	Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean

		Dim cancel As Boolean = False

		RaiseEvent PreSave(cancel)

		If cancel = True Then
			Return False
		End If

		Dim mSQLStr As String

		' Built before any flag changes, because SaveSQL reads c_IsNew to choose between INSERT
		' and UPDATE.
		mSQLStr = SaveSQL()

		If c_IsNew Then
			' The scalar is the SELECT @@IDENTITY result appended by SaveSQL, and it becomes the
			' new ID. Failure is detected through Session.LastException, not by an exception here.
			c_actID = Session.ExecuteScalar(mSQLStr, False, connection)
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(mSQLStr, False, connection)
			If Session.LastException Is Nothing Then
				c_Changed = False
				RaiseEvent ObjectSaved(Me)
				Return True
			Else
				Return False
			End If
		End If

	End Function

	''' <summary>
	''' Zero or empty values become NULL: warehouse 0 is written as NULL, warehouse 5 as 5. Parent
	''' is tested with = 0 but warehouse and division with &gt; 0, so a negative parent is written
	''' as is while a negative warehouse becomes NULL.
	''' </summary>
	Function SaveSQL() As String
		Dim r As String
		Dim c As New SQL.classSQLCollection

		With c
			.Add("actGUID", c_actGUID, False)

			If c_actParent = 0 Then
				.Add("actParent", Nothing, False)
			Else
				.Add("actParent", c_actParent, False)
			End If

			.Add("actExternalNumber", c_actExternalNumber, False)
			.Add("actType", c_actType, False)
			.Add("actTitle", c_actTitle, False)
			.Add("actSerial", c_actSerial, False)

			If c_actWarehouse > 0 Then
				.Add("actWarehouse", c_actWarehouse, False)
			Else
				.Add("actWarehouse", Nothing, False)
			End If

			If c_actDevision > 0 Then
				.Add("actDevision", c_actDevision, False)
			Else
				.Add("actDevision", Nothing, False)
			End If

			If c_actManager <> "" Then
				.Add("actManager", c_actManager, False)
			Else
				.Add("actManager", Nothing, False)
			End If

			If c_actLink <> Nothing Then
				.Add("actLink", c_actLink, False)
			Else
				.Add("actLink", Nothing, False)
			End If

			.Add("actPrice", c_actPrice, False)
			.Add("actComment", c_actComment, False)
			.Add("actPlace", c_actPlace, False)
			.Add("actFree", c_actFree, False)

			.Add("actEx", c_actEx.InnerXml, False)

		End With

		r = ""

		If c_IsNew Then
			' The insert and the identity query go in one batch, which lets Save read the new ID
			' with a single ExecuteScalar.
			r = "INSERT INTO [Actives]" + c.InsertData + " SELECT @@IDENTITY"
		Else
			r = "UPDATE [Actives]" + c.UpdateData + " WHERE actID = " & c_actID
			' The collection is rebuilt with only warehouse and division, so the second statement
			' copies those two values to rows whose actParent is this ID. For example, ID 12 with
			' warehouse 3 sets actWarehouse to 3 on every row with actParent = 12. Only direct
			' children are affected.
			c.Clear()
			With c
				If c_actWarehouse > 0 Then
					.Add("actWarehouse", c_actWarehouse, False)
				Else
					.Add("actWarehouse", Nothing, False)
				End If

				If c_actDevision > 0 Then
					.Add("actDevision", c_actDevision, False)
				Else
					.Add("actDevision", Nothing, False)
				End If
			End With
			r += vbCrLf + "UPDATE [Actives] " + c.UpdateData + " where actParent = " & c_actID
		End If

		Return r
	End Function

	ReadOnly Property Definition() As DeviceType
		Get
			' The key is the type number as a string, so Type 7 looks up "7".
			Return DeviceType.DeviceTypes.Item(CStr(Me.Type))
		End Get
	End Property
	Function Edit() As Boolean
		Return New frmActive().Edit(Me)
	End Function

	''' <summary>
	''' The next Save inserts a new row holding the current field values, including the same GUID.
	''' Changed is left untouched.
	''' </summary>
	Friend Sub SetNew()
		c_IsNew = True
		c_actID = 0
	End Sub

#End Region

End Class
