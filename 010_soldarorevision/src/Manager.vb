' Maps one row of the [Managers] table to an object with change tracking. The constructors fill
' the fields from a SessionReader through LoadInfo. They can take a reader directly, look a row up
' by UID, or look it up by ID, where ID 0 starts a new record. After loading, each property setter
' flags Changed and raises IsChanged. Save sends the INSERT or UPDATE that SaveSQL builds, then
' clears the flag and raises ObjectCreated or ObjectSaved. Ex holds an XML document rooted at
' "data" for extra name/value pairs that are stored in one column.
Imports soldaro.services

Public Class Manager
	Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
	Public Event ObjectCreated(ByVal sender As Object)
	Public Event ObjectSaved(ByVal sender As Object)
	''' <summary>
	''' Stays True until LoadInfo completes. While it is True, setters store the new value but do
	''' not set Changed or raise IsChanged. For an object created with ID 0, LoadInfo never runs, so
	''' this stays True.
	''' </summary>
	Private c_Loading As Boolean = True
	''' <summary>
	''' Any setter sets this after loading. Only a successful Save clears it.
	''' </summary>
	Private c_Changed As Boolean = False
	''' <summary>
	''' Set only when the ID constructor receives 0. It selects INSERT over UPDATE in SaveSQL and
	''' Save, and it makes Reload do nothing.
	''' </summary>
	Private c_IsNew As Boolean = False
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
	''' <summary>
	''' ID has no setter. It is filled from the reader, or from the identity value returned when a
	''' new row is inserted.
	''' </summary>
	Private c_mngID As Integer
	Public ReadOnly Property ID() As Integer
		Get
			Return c_mngID
		End Get
	End Property
	'***********************************************************
	Private c_mngGUID As System.Guid
	Public Property GUID() As System.Guid
		Get
			Return c_mngGUID
		End Get
		Set(ByVal value As System.Guid)
			' Every setter follows this pattern. Assigning an equal value does nothing. The event
			' fires before the field is assigned, so a handler that reads the property sees the
			' old value. The event reports the column name, here "mngGUID", not the property name.
			If (c_mngGUID <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngGUID")
				End If
				c_mngGUID = value
			End If
		End Set
	End Property
	Private c_mngUID As String
	Public Property UID() As String
		Get
			Return c_mngUID
		End Get
		Set(ByVal value As String)
			' VB string comparison treats Nothing and "" as equal. So setting "" on a field that
			' holds Nothing counts as no change and raises no event.
			If (c_mngUID <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngUID")
				End If
				c_mngUID = value
			End If
		End Set
	End Property
	Private c_mngName As String
	Public Property Name() As String
		Get
			Return c_mngName
		End Get
		Set(ByVal value As String)
			If (c_mngName <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngName")
				End If
				c_mngName = value
			End If
		End Set
	End Property
	Private c_mngFullName As String
	Public Property FullName() As String
		Get
			Return c_mngFullName
		End Get
		Set(ByVal value As String)
			If (c_mngFullName <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngFullName")
				End If
				c_mngFullName = value
			End If
		End Set
	End Property
	Private c_mngFirm As Integer
	Public Property Firm() As Integer
		Get
			Return c_mngFirm
		End Get
		Set(ByVal value As Integer)
			If (c_mngFirm <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngFirm")
				End If
				c_mngFirm = value
			End If
		End Set
	End Property
	Private c_mngOtdel As Integer
	Public Property Otdel() As Integer
		Get
			Return c_mngOtdel
		End Get
		Set(ByVal value As Integer)
			If (c_mngOtdel <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngOtdel")
				End If
				c_mngOtdel = value
			End If
		End Set
	End Property
	Private c_mngIsWorker As Boolean
	Public Property IsWorker() As Boolean
		Get
			Return c_mngIsWorker
		End Get
		Set(ByVal value As Boolean)
			If (c_mngIsWorker <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngIsWorker")
				End If
				c_mngIsWorker = value
			End If
		End Set
	End Property
	Private c_mngZPEformula As String
	Public Property ZPEformula() As String
		Get
			Return c_mngZPEformula
		End Get
		Set(ByVal value As String)
			If (c_mngZPEformula <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngZPEformula")
				End If
				c_mngZPEformula = value
			End If
		End Set
	End Property
	Private c_mngLink As Integer
	Public Property Link() As Integer
		Get
			Return c_mngLink
		End Get
		Set(ByVal value As Integer)
			If (c_mngLink <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngLink")
				End If
				c_mngLink = value
			End If
		End Set
	End Property
	Private c_mngHourPay As Double
	Public Property HourPay() As Double
		Get
			Return c_mngHourPay
		End Get
		Set(ByVal value As Double)
			' The Double is compared exactly. 10.0 against 10.000001 counts as a change.
			If (c_mngHourPay <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngHourPay")
				End If
				c_mngHourPay = value
			End If
		End Set
	End Property
	Private c_mngScanner As String
	Public Property Scanner() As String
		Get
			Return c_mngScanner
		End Get
		Set(ByVal value As String)
			If (c_mngScanner <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngScanner")
				End If
				c_mngScanner = value
			End If
		End Set
	End Property
	Private c_mngLastPlace As Integer
	Public Property LastPlace() As Integer
		Get
			Return c_mngLastPlace
		End Get
		Set(ByVal value As Integer)
			If (c_mngLastPlace <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngLastPlace")
				End If
				c_mngLastPlace = value
			End If
		End Set
	End Property
	Private c_mngByZPMode As Double
	Public Property ByZPMode() As Double
		Get
			Return c_mngByZPMode
		End Get
		Set(ByVal value As Double)
			If (c_mngByZPMode <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngByZPMode")
				End If
				c_mngByZPMode = value
			End If
		End Set
	End Property
	Private c_mngEx As System.Xml.XmlDocument
	Public Property Ex() As System.Xml.XmlDocument
		Get
			Return c_mngEx
		End Get
		Set(ByVal value As System.Xml.XmlDocument)
			' Documents are compared by their serialized markup, not by reference. A new document
			' with identical markup is ignored and the old instance kept. Both the current and the
			' new document must be non-Nothing.
			If (c_mngEx.InnerXml <> value.InnerXml) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngEx")
				End If
				c_mngEx = value
			End If
		End Set
	End Property
	''' <summary>
	''' Edits the current document in place, creating the child under "data" on first use.
	''' SetEx("color","red") on "&lt;data /&gt;" gives
	''' "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;". It bypasses the Ex setter, so
	''' Changed and IsChanged are untouched, yet Save still writes the change because SaveSQL
	''' serializes InnerXml.
	''' </summary>
	Public Sub SetEx(ByVal name As String, ByVal value As String)
		If (c_mngEx("data")(name) Is Nothing) Then
			c_mngEx("data").AppendChild(c_mngEx.CreateElement(name))
		End If
		c_mngEx("data")(name).InnerText = value
	End Sub
	''' <summary>
	''' Returns def only when the child element is missing. An existing empty element returns "",
	''' not def.
	''' </summary>
	Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
		If (c_mngEx("data")(name) Is Nothing) Then Return def
		Return c_mngEx("data")(name).InnerText
	End Function
	Private c_mngRights As Integer
	Public Property Rights() As Integer
		Get
			Return c_mngRights
		End Get
		Set(ByVal value As Integer)
			If (c_mngRights <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngRights")
				End If
				c_mngRights = value
			End If
		End Set
	End Property
	Private c_mngCanDoWorks As Boolean
	Public Property CanDoWorks() As Boolean
		Get
			Return c_mngCanDoWorks
		End Get
		Set(ByVal value As Boolean)
			If (c_mngCanDoWorks <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngCanDoWorks")
				End If
				c_mngCanDoWorks = value
			End If
		End Set
	End Property
	Private c_mngPass As String
	Public Property Pass() As String
		Get
			Return c_mngPass
		End Get
		Set(ByVal value As String)
			If (c_mngPass <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngPass")
				End If
				c_mngPass = value
			End If
		End Set
	End Property
	Private c_mngAvatar As String
	Public Property Avatar() As String
		Get
			Return c_mngAvatar
		End Get
		Set(ByVal value As String)
			If (c_mngAvatar <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngAvatar")
				End If
				c_mngAvatar = value
			End If
		End Set
	End Property
	Private c_mngExternalAccess As Boolean
	Public Property ExternalAccess() As Boolean
		Get
			Return c_mngExternalAccess
		End Get
		Set(ByVal value As Boolean)
			If (c_mngExternalAccess <> value) Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mngExternalAccess")
				End If
				c_mngExternalAccess = value
			End If
		End Set
	End Property
	'***********************************************************

	Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
		' Assigns fields directly instead of through the properties, so loading never looks like
		' an edit. Column names here match those written by SaveSQL, plus mngID.
		c_mngID = reader("mngID")
		c_mngGUID = reader("mngGUID")
		c_mngUID = reader("mngUID")
		c_mngName = reader("mngName")
		c_mngFullName = reader("mngFullName")
		c_mngFirm = reader("mngFirm")
		c_mngOtdel = reader("mngOtdel")
		c_mngIsWorker = reader("mngIsWorker")
		c_mngZPEformula = reader("mngZPEformula")
		c_mngLink = reader("mngLink")
		c_mngHourPay = reader("mngHourPay")
		c_mngScanner = reader("mngScanner")
		c_mngLastPlace = reader("mngLastPlace")
		c_mngByZPMode = reader("mngByZPMode")
		' A fresh document on every load means Reload replaces the old Ex content rather than
		' merging into it. LoadXml throws if the column text is not well-formed XML.
		c_mngEx = New System.Xml.XmlDocument()
		c_mngEx.LoadXml(reader("mngEx"))
		c_mngRights = reader("mngRights")
		c_mngCanDoWorks = reader("mngCanDoWorks")
		c_mngPass = reader("mngPass")
		c_mngAvatar = reader("mngAvatar")
		c_mngExternalAccess = reader("mngExternalAccess")
		' Cleared only after every field is assigned, so none of the assignments above count as
		' changes.
		c_Loading = False
	End Sub
	''' <summary>
	''' The caller must already have positioned the reader on a row. This constructor neither
	''' advances nor closes it.
	''' </summary>
	Public Sub New(ByVal reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub
	Public Sub New(ByVal uid As String, ByVal Session As soldaro.services.Session)
		' An empty login is rejected before any query is run.
		If uid = "" Then
			Throw New Exception("Не верный логин")
		End If
		' Single quotes in uid are doubled so it fits inside the SQL string literal. If no row
		' matches, LoadInfo is skipped, the fields keep their defaults and Ex stays Nothing.
		Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [Managers] WHERE mngUID = '" & uid.Replace("'", "''") & "'", False, Nothing)
		Try
			If reader.Read Then
				LoadInfo(reader)
			End If
		Finally
			' Finally closes the reader even when LoadInfo throws, for example on bad XML.
			reader.Close()
		End Try
	End Sub
	Public Sub New(ByVal id As Integer, ByVal Session As soldaro.services.Session)
		' ID 0 makes a new record. Ex starts as an empty "<data />" so that SetEx and GetEx have a
		' root to work with.
		If id = 0 Then
			c_IsNew = True
			c_mngEx = New System.Xml.XmlDocument()
			c_mngEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [Managers] WHERE mngID = " & id, False, Nothing)
			Try
				If reader.Read Then
					LoadInfo(reader)
				Else
					' If no row has this ID, Ex gets the same empty document but IsNew stays
					' False. A later Save would then issue an UPDATE for this ID.
					c_mngEx = New System.Xml.XmlDocument()
					c_mngEx.LoadXml("<data />")
				End If
			Finally
				reader.Close()
			End Try
		End If
	End Sub
	Public Sub Reload(ByVal Session As soldaro.services.Session)
		' Reloading overwrites unsaved edits through LoadInfo but leaves c_Changed as it was.
		If IsNew Then Return
		Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [Managers] WHERE mngID = " & c_mngID, False, Nothing)
		If reader.Read Then
			LoadInfo(reader)
		End If
		reader.Close()
	End Sub
	Public Function Save(ByVal Session As soldaro.services.Session) As Boolean
		' SaveSQL reads c_IsNew itself, so the statement it builds always matches the branch taken
		' below.
		Dim sql As String = SaveSQL()
		If c_IsNew Then
			' The returned value is the new key from the trailing SELECT @@IDENTITY. Success is
			' judged by Session.LastException being Nothing, not by a thrown exception, and on
			' failure the object stays new and changed.
			c_mngID = Session.ExecuteScalar(sql, False, Nothing)
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			' On failure Changed stays True and no event is raised, so the caller can retry.
			Session.Execute(sql, False, Nothing)
			If Session.LastException Is Nothing Then
				c_Changed = False
				RaiseEvent ObjectSaved(Me)
				Return True
			Else
				Return False
			End If
		End If
	End Function
	Public Function SaveSQL() As String
		'generated: 20-06-2023 15:27:15
		Dim sql As New SQL.classSQLCollection
		With sql
			.Add("mngGUID", c_mngGUID, False)
			.Add("mngUID", c_mngUID, False)
			.Add("mngName", c_mngName, False)
			.Add("mngFullName", c_mngFullName, False)
			.Add("mngFirm", c_mngFirm, False)
			.Add("mngOtdel", c_mngOtdel, False)
			.Add("mngIsWorker", c_mngIsWorker, False)
			.Add("mngZPEformula", c_mngZPEformula, False)
			.Add("mngLink", c_mngLink, False)
			.Add("mngHourPay", c_mngHourPay, False)
			.Add("mngScanner", c_mngScanner, False)
			.Add("mngLastPlace", c_mngLastPlace, False)
			.Add("mngByZPMode", c_mngByZPMode, False)
			.Add("mngEx", c_mngEx.InnerXml, False)
			.Add("mngRights", c_mngRights, False)
			.Add("mngCanDoWorks", c_mngCanDoWorks, False)
			.Add("mngPass", c_mngPass, False)
			.Add("mngAvatar", c_mngAvatar, False)
			.Add("mngExternalAccess", c_mngExternalAccess, False)
		End With
		Dim result As String = ""
		If c_IsNew Then
			' Appending SELECT @@IDENTITY makes the batch return the generated key for
			' ExecuteScalar in Save. For an existing row with ID 42, the update instead ends with
			' "WHERE mngID = 42".
			result = "INSERT INTO [Managers]" & sql.InsertData() & " SELECT @@IDENTITY"
		Else
			result = "UPDATE [Managers]" & sql.UpdateData() & " WHERE mngID = " & c_mngID
		End If
		Return result
	End Function
End Class
