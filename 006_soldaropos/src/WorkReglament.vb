' Maps rows of the WorkReglament and CarSchemes tables to objects that track their own changes.
' Each object is built from a SessionReader row already positioned on a record, or from an id,
' where 0 means a new unsaved record and any other value runs a SELECT by that id. LoadInfo copies
' columns straight into fields and then ends the loading phase, after which property setters mark
' the object changed and raise IsChanged. Save builds its statement through SaveSQL, which picks
' an INSERT returning the new identity for new records or an UPDATE by id otherwise. Success is
' judged by Session.LastException being Nothing.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class WorkReglament
	''' <summary>
	''' True while a constructor fills the fields; setters still store values then, but set no
	''' Changed flag and raise no event until LoadInfo turns this off.
	''' </summary>
	Private c_Loading As Boolean
	''' <summary>
	''' Set by any setter that receives a different value after loading, and cleared only by a
	''' successful Save.
	''' </summary>
	Private c_Changed As Boolean
	''' <summary>
	''' Decides whether SaveSQL emits INSERT or UPDATE, and makes Reload return early because a new
	''' record has no row to read.
	''' </summary>
	Private c_IsNew As Boolean
	Private c_wrgID As Integer
	Private c_wrgGUID As Guid
	Private c_wrgTitle As String
	Private c_wrgDescription As String
	Private c_wrgNaryadType As Integer
	Private c_wrgActive As Boolean
	''' <summary>
	''' Holds extra values as child elements under a root element named data; GetEx and SetEx index
	''' that root, so the document must keep it.
	''' </summary>
	Private c_wrgEx As System.Xml.XmlDocument
	Private c_wrgAuthor As String
	Private c_wrgCreated As DateTime
	''' <summary>
	''' The prop argument carries the column name, such as "wrgTitle", not the property name.
	''' </summary>
	Public Event IsChanged(sender As Object, prop As String)
	Public Event ObjectCreated(sender As Object)
	Public Event ObjectSaved(sender As Object)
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
			Return c_wrgID
		End Get
	End Property
	Public Property GUID() As Guid
		Get
			Return c_wrgGUID
		End Get
		Set(ByVal value As Guid)
			' Every setter follows this pattern: an equal value is ignored, and a different one is
			' stored and, outside loading, flags the change and raises IsChanged.
			If (c_wrgGUID <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgGUID")
				End If
				c_wrgGUID = value
			End If
		End Set
	End Property
	Public Property Title() As String
		Get
			Return c_wrgTitle
		End Get
		Set(ByVal value As String)
			' VB string comparison treats Nothing and "" as equal, so setting "" on a Title that
			' is Nothing records no change.
			If (c_wrgTitle <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgTitle")
				End If
				c_wrgTitle = value
			End If
		End Set
	End Property
	Public Property Description() As String
		Get
			Return c_wrgDescription
		End Get
		Set(ByVal value As String)
			If (c_wrgDescription <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgDescription")
				End If
				c_wrgDescription = value
			End If
		End Set
	End Property
	Public Property NaryadType() As Integer
		Get
			Return c_wrgNaryadType
		End Get
		Set(ByVal value As Integer)
			If (c_wrgNaryadType <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgNaryadType")
				End If
				c_wrgNaryadType = value
			End If
		End Set
	End Property
	Public Property Active() As Boolean
		Get
			Return c_wrgActive
		End Get
		Set(ByVal value As Boolean)
			If (c_wrgActive <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgActive")
				End If
				c_wrgActive = value
			End If
		End Set
	End Property
	Public Property Ex() As System.Xml.XmlDocument
		Get
			Return c_wrgEx
		End Get
		Set(ByVal value As System.Xml.XmlDocument)
			' Documents are compared by their markup text, so assigning another instance with
			' identical InnerXml keeps the old instance and raises nothing.
			If (c_wrgEx.InnerXml <> value.InnerXml) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgEx")
				End If
				c_wrgEx = value
			End If
		End Set
	End Property
	''' <summary>
	''' Creates the element when it is missing, then sets its text. On "&lt;data /&gt;",
	''' SetEx("color", "red") yields "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;". It
	''' does not touch Changed, but Save still writes the current InnerXml.
	''' </summary>
	Public Sub SetEx(ByVal name As String, ByVal value As String)
		If (c_wrgEx("data").Item(name) Is Nothing) Then
			c_wrgEx("data").AppendChild(c_wrgEx.CreateElement(name))
		End If
		c_wrgEx("data").Item(name).InnerText = value
	End Sub
	''' <summary>
	''' Returns def when no child element has that name. For example, GetEx("color", "none") gives
	''' "none" before SetEx("color", …) has run. Otherwise it returns the element's text as an
	''' Object.
	''' </summary>
	Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
		If (c_wrgEx("data").Item(name) Is Nothing) Then
			Return def
		End If
		Return c_wrgEx("data").Item(name).InnerText
	End Function
	Public Property Author() As String
		Get
			Return c_wrgAuthor
		End Get
		Set(ByVal value As String)
			If (c_wrgAuthor <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgAuthor")
				End If
				c_wrgAuthor = value
			End If
		End Set
	End Property
	Public Property Created() As DateTime
		Get
			Return c_wrgCreated
		End Get
		Set(ByVal value As DateTime)
			If (c_wrgCreated <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrgCreated")
				End If
				c_wrgCreated = value
			End If
		End Set
	End Property
	''' <summary>
	''' Assigns fields directly rather than through the setters, so loading raises no events. The
	''' wrgEx column must hold well-formed XML, or LoadXml throws. Clearing c_Loading last is what
	''' switches change tracking on.
	''' </summary>
	Private Sub LoadInfo(ByVal reader As SessionReader)
		c_wrgID = reader("wrgID")
		c_wrgGUID = reader("wrgGUID")
		c_wrgTitle = reader("wrgTitle")
		c_wrgDescription = reader("wrgDescription")
		c_wrgNaryadType = reader("wrgNaryadType")
		c_wrgActive = reader("wrgActive")
		c_wrgEx = New System.Xml.XmlDocument
		c_wrgEx.LoadXml(reader("wrgEx"))
		c_wrgAuthor = reader("wrgAuthor")
		c_wrgCreated = reader("wrgCreated")
		c_Loading = False
	End Sub
	''' <summary>
	''' The caller must already have positioned the reader on a row; this constructor does not call
	''' Read.
	''' </summary>
	Public Sub New(ByVal reader As SessionReader)
		c_Loading = True
		c_Changed = False
		c_IsNew = False
		LoadInfo(reader)
	End Sub
	''' <summary>
	''' The optional connection is passed on to Session for the SELECT.
	''' </summary>
	Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
		c_Loading = True
		c_Changed = False
		c_IsNew = False
		' With id 0 nothing is read, and Ex starts as "<data />" so GetEx and SetEx have their
		' root. With id 5, the row with wrgID = 5 is read. If no row matches, LoadInfo is skipped
		' and the fields keep their defaults.
		If (id = 0) Then
			c_IsNew = True
			c_wrgEx = New System.Xml.XmlDocument
			c_wrgEx.LoadXml("<data />")
		Else
			Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [WorkReglament] WHERE wrgID = " & id, False, connection)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub
	''' <summary>
	''' Re-reads the row by the current ID and overwrites any in-memory edits with the stored
	''' values.
	''' </summary>
	Public Sub Reload()
		If (IsNew) Then
			Exit Sub
		Else
			Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [WorkReglament] WHERE wrgID = " & c_wrgID, False, Nothing)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub
	''' <summary>
	''' The SQL is built before any flags change, so it reflects the current IsNew state. On
	''' failure, IsNew and Changed keep their values and False is returned.
	''' </summary>
	Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
		Dim sqlString As String = SaveSQL()
		If c_IsNew Then
			' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new row's key.
			' For example, 42 becomes ID, and later saves then UPDATE WHERE wrgID = 42.
			c_wrgID = Session.ExecuteScalar(sqlString, False, connection)
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(sqlString, False, connection)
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
	''' The ID column is not added; the database assigns it on insert, and the UPDATE targets it
	''' only in the WHERE clause. Ex is stored as its InnerXml text.
	''' </summary>
	Public Function SaveSQL() As String
		Dim sqlData As New classSQLCollection
		With sqlData
			.Add("wrgGUID", c_wrgGUID, False)
			.Add("wrgTitle", c_wrgTitle, False)
			.Add("wrgDescription", c_wrgDescription, False)
			.Add("wrgNaryadType", c_wrgNaryadType, False)
			.Add("wrgActive", c_wrgActive, False)
			.Add("wrgEx", c_wrgEx.InnerXml, False)
			.Add("wrgAuthor", c_wrgAuthor, False)
			.Add("wrgCreated", c_wrgCreated, False)
		End With
		Dim sqlString As String = ""
		If c_IsNew Then
			sqlString = "INSERT INTO [WorkReglament]" & sqlData.InsertData() & " SELECT @@IDENTITY"
		Else
			sqlString = "UPDATE [WorkReglament]" & sqlData.UpdateData() & " WHERE wrgID = " & c_wrgID
		End If
		Return sqlString
	End Function
End Class
''' <summary>
''' Follows the same load, track and save pattern as WorkReglament for the CarSchemes table, adding
''' URL and Comment fields and an Edit entry point.
''' </summary>
Public Class CarSchemes
	Private c_Loading As Boolean
	Private c_Changed As Boolean
	Private c_IsNew As Boolean
	Private c_cshID As Integer
	Private c_cshGUID As Guid
	Private c_cshTitle As String
	Private c_cshURL As String
	Private c_cshActive As Boolean
	Private c_cshEx As System.Xml.XmlDocument
	Private c_cshComment As String
	Private c_cshCreated As DateTime
	Private c_cshAuthor As String
	Public Event IsChanged(sender As Object, prop As String)
	Public Event ObjectCreated(sender As Object)
	Public Event ObjectSaved(sender As Object)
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
			Return c_cshID
		End Get
	End Property
	Public Property GUID() As Guid
		Get
			Return c_cshGUID
		End Get
		Set(ByVal value As Guid)
			If (c_cshGUID <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshGUID")
				End If
				c_cshGUID = value
			End If
		End Set
	End Property
	Public Property Title() As String
		Get
			Return c_cshTitle
		End Get
		Set(ByVal value As String)
			If (c_cshTitle <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshTitle")
				End If
				c_cshTitle = value
			End If
		End Set
	End Property
	Public Property URL() As String
		Get
			Return c_cshURL
		End Get
		Set(ByVal value As String)
			If (c_cshURL <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshURL")
				End If
				c_cshURL = value
			End If
		End Set
	End Property
	Public Property Active() As Boolean
		Get
			Return c_cshActive
		End Get
		Set(ByVal value As Boolean)
			If (c_cshActive <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshActive")
				End If
				c_cshActive = value
			End If
		End Set
	End Property
	Public Property Ex() As System.Xml.XmlDocument
		Get
			Return c_cshEx
		End Get
		Set(ByVal value As System.Xml.XmlDocument)
			' Compared by markup text, as in WorkReglament.Ex.
			If (c_cshEx.InnerXml <> value.InnerXml) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshEx")
				End If
				c_cshEx = value
			End If
		End Set
	End Property
	''' <summary>
	''' Missing elements are added under the data root before their text is set. This does not
	''' change the Changed flag.
	''' </summary>
	Public Sub SetEx(ByVal name As String, ByVal value As String)
		If (c_cshEx("data").Item(name) Is Nothing) Then
			c_cshEx("data").AppendChild(c_cshEx.CreateElement(name))
		End If
		c_cshEx("data").Item(name).InnerText = value
	End Sub
	Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
		If (c_cshEx("data").Item(name) Is Nothing) Then
			Return def
		End If
		Return c_cshEx("data").Item(name).InnerText
	End Function
	Public Property Comment() As String
		Get
			Return c_cshComment
		End Get
		Set(ByVal value As String)
			If (c_cshComment <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshComment")
				End If
				c_cshComment = value
			End If
		End Set
	End Property
	Public Property Created() As DateTime
		Get
			Return c_cshCreated
		End Get
		Set(ByVal value As DateTime)
			If (c_cshCreated <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshCreated")
				End If
				c_cshCreated = value
			End If
		End Set
	End Property
	Public Property Author() As String
		Get
			Return c_cshAuthor
		End Get
		Set(ByVal value As String)
			If (c_cshAuthor <> value) Then
				If (Not c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "cshAuthor")
				End If
				c_cshAuthor = value
			End If
		End Set
	End Property
	Private Sub LoadInfo(ByVal reader As SessionReader)
		c_cshID = reader("cshID")
		c_cshGUID = reader("cshGUID")
		c_cshTitle = reader("cshTitle")
		c_cshURL = reader("cshURL")
		c_cshActive = reader("cshActive")
		c_cshEx = New System.Xml.XmlDocument
		c_cshEx.LoadXml(reader("cshEx"))
		c_cshComment = reader("cshComment")
		c_cshCreated = reader("cshCreated")
		c_cshAuthor = reader("cshAuthor")
		c_Loading = False
	End Sub
	''' <summary>
	''' These defaults are set first and are overwritten by LoadInfo from the reader row.
	''' </summary>
	Public Sub New(ByVal reader As SessionReader)
		c_Loading = True
		c_Changed = False
		c_IsNew = False
		c_cshGUID = Guid.NewGuid
		c_cshTitle = ""
		c_cshURL = ""
		c_cshActive = True
		c_cshComment = ""
		LoadInfo(reader)
	End Sub
	''' <summary>
	''' For a new record (id 0), these defaults are what Save will insert: a fresh GUID, empty
	''' strings and Active = True. For an existing id, LoadInfo replaces them when the row is found.
	''' </summary>
	Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
		c_Loading = True
		c_Changed = False
		c_IsNew = False
		c_cshGUID = Guid.NewGuid
		c_cshTitle = ""
		c_cshURL = ""
		c_cshActive = True
		c_cshComment = ""
		If (id = 0) Then
			c_IsNew = True
			c_cshEx = New System.Xml.XmlDocument
			c_cshEx.LoadXml("<data />")
		Else
			Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [CarSchemes] WHERE cshID = " & id, False, connection)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub
	Public Sub Reload()
		If (IsNew) Then
			Exit Sub
		Else
			' Re-reads the row by the current ID, replacing unsaved in-memory values.
			Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [CarSchemes] WHERE cshID = " & c_cshID, False, Nothing)
			If reader.Read Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub
	Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
		Dim sqlString As String = SaveSQL()
		If c_IsNew Then
			' The identity returned by the INSERT's SELECT @@IDENTITY becomes this object's ID.
			c_cshID = Session.ExecuteScalar(sqlString, False, connection)
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(sqlString, False, connection)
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
	''' The statement carries six columns: GUID, Title, URL, Active, Ex and Comment. Created and
	''' Author are loaded by LoadInfo but are not written here.
	''' </summary>
	Public Function SaveSQL() As String
		Dim sqlData As New classSQLCollection
		With sqlData
			.Add("cshGUID", c_cshGUID, False)
			.Add("cshTitle", c_cshTitle, False)
			.Add("cshURL", c_cshURL, False)
			.Add("cshActive", c_cshActive, False)
			.Add("cshEx", c_cshEx.InnerXml, False)
			.Add("cshComment", c_cshComment, False)
		End With
		Dim sqlString As String = ""
		If c_IsNew Then
			sqlString = "INSERT INTO [CarSchemes]" & sqlData.InsertData() & " SELECT @@IDENTITY"
		Else
			sqlString = "UPDATE [CarSchemes]" & sqlData.UpdateData() & " WHERE cshID = " & c_cshID
		End If
		Return sqlString
	End Function
	''' <summary>
	''' Delegates to frmCarScheme.Edit, passing this object, and returns that call's Boolean result.
	''' </summary>
	Public Function Edit() As Boolean
		Dim fEdit As New frmCarScheme
		Return fEdit.Edit(Me)
	End Function
End Class
