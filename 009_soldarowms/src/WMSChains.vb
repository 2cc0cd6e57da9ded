''' <summary>
''' Holds one row of the WMSChains table in memory, loaded either from a reader already positioned
''' on a row or by querying that table by ID, and writes it back with SQL built from the current
''' property values. The c_IsNew flag drives persistence: constructing with ID zero marks the record
''' as new, SaveSQL then builds an INSERT that also selects the new identity, and Save stores that
''' identity as the ID and clears the flag so later saves become UPDATEs keyed on it. Edit passes
''' the object to frmMoveChain's Edit and returns that call's result.
''' </summary>
Public Class WMSChains

	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False

	'wtrtID
	Private c_wtrtID As Integer

	'wtrtGUID
	Private c_wtrtGUID As Guid = Guid.NewGuid()

	'wrtrSource
	Private c_wrtrSource As Integer = 0

	'wrtrSourceWH
	Private c_wrtrSourceWH As Integer = 0

	'wrtrSourceDevision
	Private c_wrtrSourceDevision As Integer = 0

	'wrtrDestinationWH
	Private c_wrtrDestinationWH As Integer = 0

	'wrtrDestinationDevision
	Private c_wrtrDestinationDevision As Integer = 0

	'wrtrVia
	Private c_wrtrVia As Integer = 0

	'wrtrLength
	Private c_wrtrLength As Integer = 0

	'wrtrTill
	Private c_wrtrTill As Date = Nothing

	'wrtrAuthor
	Private c_wrtrAuthor As String = Program.Session.CurrentLogin.Login

	'wrtrCreated
	Private c_wrtrCreated As Date = Now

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

	''' <summary>wtrtID</summary>
	Public Property ID() As Integer
		Get
			Return c_wtrtID
		End Get
		Set(ByVal value As Integer)
			If c_wtrtID = value Then Exit Property
			c_wtrtID = value
		End Set
	End Property

	''' <summary>wtrtGUID</summary>
	Public Property GUID() As Guid
		Get
			Return c_wtrtGUID
		End Get
		Set(ByVal value As Guid)
			If c_wtrtGUID = value Then Exit Property
			c_wtrtGUID = value
		End Set
	End Property

	''' <summary>wrtrSource</summary>
	Public Property Source() As Integer
		Get
			Return c_wrtrSource
		End Get
		Set(ByVal value As Integer)
			If c_wrtrSource = value Then Exit Property
			c_wrtrSource = value
		End Set
	End Property

	''' <summary>wrtrSourceWH</summary>
	Public Property SourceWH() As Integer
		Get
			Return c_wrtrSourceWH
		End Get
		Set(ByVal value As Integer)
			If c_wrtrSourceWH = value Then Exit Property
			c_wrtrSourceWH = value
		End Set
	End Property

	''' <summary>wrtrSourceDevision</summary>
	Public Property SourceDevision() As Integer
		Get
			Return c_wrtrSourceDevision
		End Get
		Set(ByVal value As Integer)
			If c_wrtrSourceDevision = value Then Exit Property
			c_wrtrSourceDevision = value
		End Set
	End Property

	''' <summary>wrtrDestinationWH</summary>
	Public Property DestinationWH() As Integer
		Get
			Return c_wrtrDestinationWH
		End Get
		Set(ByVal value As Integer)
			If c_wrtrDestinationWH = value Then Exit Property
			c_wrtrDestinationWH = value
		End Set
	End Property

	''' <summary>wrtrDestinationDevision</summary>
	Public Property DestinationDevision() As Integer
		Get
			Return c_wrtrDestinationDevision
		End Get
		Set(ByVal value As Integer)
			If c_wrtrDestinationDevision = value Then Exit Property
			c_wrtrDestinationDevision = value
		End Set
	End Property

	''' <summary>wrtrVia</summary>
	Public Property Via() As Integer
		Get
			Return c_wrtrVia
		End Get
		Set(ByVal value As Integer)
			If c_wrtrVia = value Then Exit Property
			c_wrtrVia = value
		End Set
	End Property

	''' <summary>wrtrLength</summary>
	Public Property Length() As Integer
		Get
			Return c_wrtrLength
		End Get
		Set(ByVal value As Integer)
			If c_wrtrLength = value Then Exit Property
			c_wrtrLength = value
		End Set
	End Property

	''' <summary>wrtrTill</summary>
	Public Property Till() As Date
		Get
			Return c_wrtrTill
		End Get
		Set(ByVal value As Date)
			If c_wrtrTill = value Then Exit Property
			c_wrtrTill = value
		End Set
	End Property

	''' <summary>wrtrAuthor</summary>
	Public Property Author() As String
		Get
			Return c_wrtrAuthor
		End Get
		Set(ByVal value As String)
			If c_wrtrAuthor = value Then Exit Property
			c_wrtrAuthor = value
		End Set
	End Property

	''' <summary>wrtrCreated</summary>
	Public Property Created() As Date
		Get
			Return c_wrtrCreated
		End Get
		Set(ByVal value As Date)
			If c_wrtrCreated = value Then Exit Property
			c_wrtrCreated = value
		End Set
	End Property

	''' <summary>
	''' Only wrtrSource, wrtrSourceDevision, wrtrDestinationDevision and wrtrTill are checked for
	''' DBNull, falling back to 0 or Nothing; the other columns are assigned directly and are
	''' expected to hold non-NULL values.
	''' </summary>
	Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)

		c_wtrtID = reader("wtrtID")
		c_wtrtGUID = CType(reader("wtrtGUID"), Guid)
		If Not IsDBNull(reader("wrtrSource")) Then c_wrtrSource = reader("wrtrSource") Else c_wrtrSource = 0
		c_wrtrSourceWH = reader("wrtrSourceWH")
		If Not IsDBNull(reader("wrtrSourceDevision")) Then c_wrtrSourceDevision = reader("wrtrSourceDevision") Else c_wrtrSourceDevision = 0
		c_wrtrDestinationWH = reader("wrtrDestinationWH")
		If Not IsDBNull(reader("wrtrDestinationDevision")) Then c_wrtrDestinationDevision = reader("wrtrDestinationDevision") Else c_wrtrDestinationDevision = 0
		c_wrtrVia = reader("wrtrVia")
		c_wrtrLength = reader("wrtrLength")
		If Not IsDBNull(reader("wrtrTill")) Then c_wrtrTill = reader("wrtrTill") Else c_wrtrTill = Nothing
		c_wrtrAuthor = reader("wrtrAuthor")
		c_wrtrCreated = reader("wrtrCreated")

		c_Loading = False

	End Sub

	Public Sub New(ByVal reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub

	''' <summary>
	''' An id of 0 only sets the new-record flag and runs no query. For any other id, a missing row
	''' leaves every field at its default and IsNew False, so the object is then treated as an
	''' existing record with that id only if the caller sets it.
	''' </summary>
	Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
		If id = 0 Then
			c_IsNew = True
		Else
			Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WMSChains] WHERE wtrtID = " & id.ToString, False, connection)
			' Only the first returned row is used; the reader is closed whether or not a row was
			' found.
			If reader.Read Then LoadInfo(reader)
			reader.Close()
		End If
	End Sub

	Public Sub Reload()
		' A new record has no stored row yet, so there is nothing to reread.
		If Me.IsNew Then Exit Sub
		Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WMSChains] WHERE wtrtID = " & c_wtrtID.ToString, False, Nothing)
		If reader.Read Then LoadInfo(reader)
		reader.Close()
	End Sub

	''' <summary>
	''' Success is judged only by Session.LastException being Nothing after the call, not by a
	''' return value from the database.
	''' </summary>
	Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
		Dim strSql As String = SaveSQL()
		If c_IsNew Then
			' The result of the trailing SELECT @@IDENTITY becomes the record's ID, so later
			' SaveSQL calls build an UPDATE for that key.
			c_wtrtID = Program.Session.ExecuteScalar(strSql, False, connection)
			If Program.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				Return True
			End If
			Return False
		Else
			Program.Session.Execute(strSql, False, connection)
			If Program.Session.LastException Is Nothing Then
				c_Changed = False
				Return True
			End If
			Return False
		End If
	End Function

	''' <summary>
	''' Values of zero or below for Source, SourceDevision and DestinationDevision are written as
	''' NULL, matching LoadInfo, which reads NULL back as 0. For example, SourceDevision = 0 is
	''' saved as NULL and reloads as 0.
	''' </summary>
	Public Function SaveSQL() As String
		Dim s As New soldaro.services.SQL.classSQLCollection
		With s
			.Add("wtrtGUID", Me.GUID, False)
			If Me.Source > 0 Then .Add("wrtrSource", Me.Source, False) Else .Add("wrtrSource", Nothing, False)
			.Add("wrtrSourceWH", Me.SourceWH, False)
			If Me.SourceDevision > 0 Then .Add("wrtrSourceDevision", Me.SourceDevision, False) Else .Add("wrtrSourceDevision", Nothing, False)
			.Add("wrtrDestinationWH", Me.DestinationWH, False)
			If Me.DestinationDevision > 0 Then .Add("wrtrDestinationDevision", Me.DestinationDevision, False) Else .Add("wrtrDestinationDevision", Nothing, False)
			.Add("wrtrVia", Me.Via, False)
			.Add("wrtrLength", Me.Length, False)
			' An unset Till (the default Date) is saved as NULL rather than as a real date.
			If Me.Till = Nothing Then .Add("wrtrTill", Nothing, False) Else .Add("wrtrTill", Me.Till, False)
		End With
		Dim strSql As String = ""
		If c_IsNew Then
			' The INSERT and the identity select run as a single batch, so the scalar result is
			' the key of the new row.
			strSql = "INSERT INTO [WMSChains]" & s.InsertData() & " SELECT @@IDENTITY"
		Else
			' The UPDATE targets the ID held in memory, so the ID must match an existing row for
			' the statement to change anything.
			strSql = "UPDATE [WMSChains]" & s.UpdateData() & " WHERE wtrtID = " & c_wtrtID
		End If
		Return strSql
	End Function

	''' <summary>
	''' Returns whatever frmMoveChain.Edit reports for this instance.
	''' </summary>
	Public Function Edit() As Boolean
		Dim frm As New frmMoveChain
		Return frm.Edit(Me)
	End Function

End Class
