''' <summary>
''' Represents one row of the OrderPayments table in memory. A row is loaded by numeric ID, by GUID
''' or from an open reader, and every path goes through LoadInfo. An ID of 0 or an empty GUID
''' instead starts a new payment whose Ex document is an empty "&lt;data /&gt;" root. Setters raise
''' Changed only when the value differs. Save then runs the statement that SaveSQL builds, an INSERT
''' for new rows or an UPDATE keyed by orpID, and clears the flags only if the session records no
''' exception.
''' </summary>
Public Class OrderPayments


	Dim c_Loading As Boolean = True
	''' <summary>
	''' Raised by the change-checking setters and cleared after a successful Save. LoadInfo and
	''' SetEx leave it untouched.
	''' </summary>
	Dim c_Changed As Boolean = False
	''' <summary>
	''' True only when a constructor got 0 or an empty Guid. It makes SaveSQL emit an INSERT instead
	''' of an UPDATE and is cleared after a successful insert.
	''' </summary>
	Dim c_IsNew As Boolean = False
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

	Dim c_orpID As Integer
	Public ReadOnly Property ID As Integer
		Get
			Return c_orpID
		End Get
	End Property

	''' <summary>
	''' A new payment gets a fresh GUID, and LoadInfo overwrites it with the stored value.
	''' </summary>
	Dim c_orpGUID As Guid = Guid.NewGuid
	Public Property GUID As Guid
		Get
			Return c_orpGUID
		End Get
		Set(ByVal Value As Guid)
			If c_orpGUID <> Value Then
				c_orpGUID = Value
				c_Changed = True
			End If
		End Set
	End Property

	''' <summary>
	''' Nothing here is Guid.Empty, and LoadInfo also uses it to stand for a NULL orpLink column.
	''' </summary>
	Dim c_orpLink As Guid = Nothing
	Public Property Link As Guid
		Get
			Return c_orpLink
		End Get
		Set(ByVal Value As Guid)
			If c_orpLink <> Value Then
				c_orpLink = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpDate As DateTime = Now
	Public Property [Date] As DateTime
		Get
			Return c_orpDate
		End Get
		Set(ByVal Value As DateTime)
			If c_orpDate <> Value Then
				c_orpDate = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpSource As Integer = 0
	Public Property Source As Integer
		Get
			Return c_orpSource
		End Get
		Set(ByVal Value As Integer)
			If c_orpSource <> Value Then
				c_orpSource = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpOrder As Integer = 0
	Public Property Order As Integer
		Get
			Return c_orpOrder
		End Get
		Set(ByVal Value As Integer)
			If c_orpOrder <> Value Then
				c_orpOrder = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpType As Integer = 0
	Public Property Type As Integer
		Get
			Return c_orpType
		End Get
		Set(ByVal Value As Integer)
			If c_orpType <> Value Then
				c_orpType = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpContract As Integer = 0
	Public Property Contract As Integer
		Get
			Return c_orpContract
		End Get
		Set(ByVal Value As Integer)
			If c_orpContract <> Value Then
				c_orpContract = Value
				c_Changed = True
			End If
		End Set
	End Property

	''' <summary>
	''' Set from the current login when the object is built and replaced only by LoadInfo. SaveSQL
	''' never writes it.
	''' </summary>
	Dim c_orpAuthor As String = Program.Session.CurrentLogin.Login
	Public ReadOnly Property Author As String
		Get
			Return c_orpAuthor
		End Get
	End Property

	Dim c_orpCreated As DateTime = Now
	Public ReadOnly Property Created As DateTime
		Get
			Return c_orpCreated
		End Get
	End Property

	Dim c_orpSum As Double = 0
	Public Property [Sum] As Double
		Get
			Return c_orpSum
		End Get
		Set(ByVal Value As Double)
			If c_orpSum <> Value Then
				c_orpSum = Value
				c_Changed = True
			End If
		End Set
	End Property

	Dim c_orpDescription As String = ""
	Public Property Description As String
		Get
			Return c_orpDescription
		End Get
		Set(ByVal Value As String)
			If c_orpDescription <> Value Then
				c_orpDescription = Value
				c_Changed = True
			End If
		End Set
	End Property

	''' <summary>
	''' Stays Nothing until a constructor or LoadInfo fills it. SetEx and GetEx expect a root
	''' element named "data".
	''' </summary>
	Dim c_orpEx As Xml.XmlDocument
	Public Property Ex As Xml.XmlDocument
		Get
			Return c_orpEx
		End Get
		Set(ByVal Value As Xml.XmlDocument)
			' Two Nothing values count as equal. Otherwise the documents are compared by InnerXml
			' text, so assigning a different document with identical markup does not set Changed.
			If If(c_orpEx Is Nothing, Value IsNot Nothing, Value Is Nothing OrElse c_orpEx.InnerXml <> Value.InnerXml) Then
				c_orpEx = Value
				c_Changed = True
			End If
		End Set
	End Property
	''' <summary>
	''' Creates the named child under "data" on first use and then overwrites its text. The edit
	''' goes straight into the document and does not set Changed.
	''' </summary>
	Public Sub SetEx(name As String, value As String)
		If c_orpEx("data")(name) Is Nothing Then
			c_orpEx("data").AppendChild(c_orpEx.CreateElement(name))
		End If
		c_orpEx("data")(name).InnerText = value
	End Sub
	''' <summary>
	''' Returns def when the child is missing, for example GetEx("x", "0") on "&lt;data /&gt;" gives
	''' "0". Otherwise it returns the child's text.
	''' </summary>
	Public Function GetEx(name As String, Optional def As String = "")
		If c_orpEx("data")(name) Is Nothing Then
			Return def
		Else
			Return c_orpEx("data")(name).InnerText
		End If
	End Function

	Dim c_orpLocked As Integer = 0
	Public ReadOnly Property Locked As Integer
		Get
			Return c_orpLocked
		End Get
	End Property

	''' <summary>
	''' Defaults to the current device's division. The setter stores the value without touching
	''' Changed.
	''' </summary>
	Dim c_orpDevision As Integer = DevisionServices.CurrentDevice.Devision
	Public Property Devision As Integer
		Get
			Return c_orpDevision
		End Get
		Set(ByVal Value As Integer)
			c_orpDevision = Value
		End Set
	End Property

	''' <summary>
	''' Copies each column into its field, maps a NULL orpLink to Guid.Empty and parses orpEx into a
	''' new XmlDocument. It does not alter IsNew or Changed.
	''' </summary>
	Private Sub LoadInfo(reader As soldaro.services.SessionReader)

		c_orpID = reader("orpID")
		c_orpGUID = reader("orpGUID")
		If IsDBNull(reader("orpLink")) = False Then
			c_orpLink = reader("orpLink")
		Else
			c_orpLink = Nothing
		End If
		c_orpDate = reader("orpDate")
		c_orpSource = reader("orpSource")
		c_orpOrder = reader("orpOrder")
		c_orpType = reader("orpType")
		c_orpContract = reader("orpContract")
		c_orpAuthor = reader("orpAuthor")
		c_orpCreated = reader("orpCreated")
		c_orpSum = reader("orpSum")
		c_orpDescription = reader("orpDescription")
		c_orpEx = New Xml.XmlDocument
		c_orpEx.LoadXml(reader("orpEx"))

		c_orpLocked = reader("orpLocked")
		c_orpDevision = reader("orpDevision")

		c_Loading = False
	End Sub
	Sub New(reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub

	''' <summary>
	''' If no row matches a nonzero id, the fields keep their defaults, IsNew stays False and Ex
	''' stays Nothing.
	''' </summary>
	Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)

		If id = 0 Then
			c_IsNew = True
			c_orpEx = New Xml.XmlDocument
			c_orpEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("SELECT * FROM [OrderPayments] WHERE orpID = {0}", id), , connection)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If

	End Sub
	''' <summary>
	''' New payments have no stored row and are skipped. A reload overwrites the fields but does not
	''' reset Changed.
	''' </summary>
	Sub Reload()
		If IsNew Then Exit Sub
		Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("SELECT * FROM [OrderPayments] WHERE orpID = {0}", c_orpID))
		If reader.Read Then
			LoadInfo(reader)
		End If
		reader.Close()
	End Sub
	''' <summary>
	''' Nothing for a Guid means Guid.Empty, so an empty id starts a new payment the same way an ID
	''' of 0 does.
	''' </summary>
	Sub New(id As Guid, Optional connection As SqlClient.SqlConnection = Nothing)

		If id = Nothing Then
			c_IsNew = True
			c_orpEx = New Xml.XmlDocument
			c_orpEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrderPayments] WHERE orpGUID = '" & id.ToString & "'", , connection)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If

	End Sub

	Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If c_IsNew Then
			c_orpID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", , connection)
			If Program.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				Return True
			Else
				Return False
			End If
		Else
			Program.Session.Execute(sql, , connection)
			If Program.Session.LastException Is Nothing Then
				c_Changed = False
				Return True
			Else
				Return False
			End If
		End If
	End Function
	''' <summary>
	''' Only the editable columns are listed. ID, Author, Created, Locked and Devision are left out
	''' of both the INSERT and the UPDATE.
	''' </summary>
	Public Function SaveSQL() As String

		Dim sql As New soldaro.services.SQL.classSQLCollection

		With sql
			.Add("orpGUID", c_orpGUID)
			.Add("orpLink", c_orpLink)
			.Add("orpDate", c_orpDate)
			.Add("orpSource", c_orpSource)
			.Add("orpOrder", c_orpOrder)
			.Add("orpType", c_orpType)
			.Add("orpContract", c_orpContract)
			.Add("orpSum", c_orpSum)
			.Add("orpDescription", c_orpDescription)
			.Add("orpEx", c_orpEx.InnerXml)
		End With

		Dim out As String = ""
		If c_IsNew Then
			out = "INSERT INTO [OrderPayments]" & sql.InsertData
		Else
			out = "UPDATE [OrderPayments]" & sql.UpdateData & " WHERE orpID = " & c_orpID
		End If

		Return out

	End Function

End Class
