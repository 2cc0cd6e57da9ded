' Represents one row of the Works table as an editable object: it is filled from a reader or
' created empty, tracks edits, and writes itself back as an INSERT or an UPDATE. Most property
' setters compare before storing. Once loading has finished, they set the changed flag and raise
' IsChanged with the column name. Save runs the SQL from SaveSQL through the shared session, and
' on success it clears the changed flag and raises ObjectCreated or ObjectSaved. Extra per-work
' values live in the Ex XML document under its data root, read and written through GetEx and
' SetEx.
Imports XTable = DevExpress.XtraEditors.XtraTabPage
Imports System.Xml

Public Class Works

#Region "Events"
''' <summary>
''' Raised by setters, with the column name of the field, only when the value differs and loading is
''' over.
''' </summary>
Public Event IsChanged As IsChangedEventHandler
Public Delegate Sub IsChangedEventHandler(ByVal sender As Object, ByVal prop As String)

''' <summary>
''' Raised by Save after a new row is inserted and its identity is stored in ID.
''' </summary>
Public Event ObjectCreated As ObjectCreatedEventHandler
Public Delegate Sub ObjectCreatedEventHandler(ByVal sender As Object)

''' <summary>
''' Raised by Save after an existing row is updated.
''' </summary>
Public Event ObjectSaved As ObjectSavedEventHandler
Public Delegate Sub ObjectSavedEventHandler(ByVal sender As Object)
#End Region

''' <summary>
''' Starts True so that filling fields during construction raises no events. Only LoadInfo clears
''' it, so on a work built with id 0 the setters neither set Changed nor raise IsChanged.
''' </summary>
Private c_Loading As Boolean = True
Private c_Changed As Boolean = False
''' <summary>
''' True only for a work built with id 0. Save and SaveSQL use it to choose INSERT over UPDATE, and
''' Save clears it after a successful insert.
''' </summary>
Private c_IsNew As Boolean = False

#Region "PROPERTIES"
Private c_workID As Integer
''' <summary>
''' Each instance gets a fresh GUID, and LoadInfo replaces it with the stored one.
''' </summary>
Private c_workGUID As Guid = System.Guid.NewGuid()
Private c_workCatalog As Integer = 0
Private c_workGroup As Integer = 0
Private c_workDetail As String = ""
Private c_workCode As String = ""
Private c_workTitle As String = ""
Private c_workDescription As String = ""
Private c_workTime As Double = 0
Private c_workCount As Double = 1
Private c_workType As Integer = 0
''' <summary>
''' The value -1 means no category: SaveSQL writes it as null, and LoadInfo maps a null back to -1.
''' </summary>
Private c_workCategory As Integer = -1
Private c_workPrice As Double = 0
''' <summary>
''' Holds extra values under a data root element. Only LoadInfo, the id 0 constructor (which starts
''' it as an empty data element) and the Ex setter assign it.
''' </summary>
Private c_workEx As XmlDocument
Private c_workAuthor As String
Private c_workCreated As Date
Private c_workRealTime As Integer = 0
Private c_workMaterialNeed As Integer = 1
Private c_workDisallowClientParts As Boolean = False
Private c_workActive As Boolean = True


''' <summary>
''' Looks up the definition in WorkType.WorkTypes with the Type number as a string key, so Type 4
''' uses the key "4".
''' </summary>
Public Function GetDefinition() As WorkType
	Return CType(WorkType.WorkTypes(CStr(Me.Type)), WorkType)
End Function
''' <summary>
''' Delegates to the type definition's Edit, so how a work is edited depends on its Type.
''' </summary>
Public Function Edit() As Boolean
	Return Me.GetDefinition().Edit(Me)
End Function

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
		Return c_workID
	End Get
End Property
   Public Property GUID() As Guid
       Get
           Return c_workGUID
       End Get
       Set(ByVal value As Guid)
           ' Each change-tracked setter follows this pattern: nothing happens when the value is
           ' unchanged, and the flag and event come only after loading has finished.
           If c_workGUID <> value Then
               If Not c_Loading Then
                   c_Changed = True
                   RaiseEvent IsChanged(Me, "workGUID")
               End If
               c_workGUID = value
           End If
       End Set
   End Property
Public Property Catalog() As Integer
	Get
		Return c_workCatalog
	End Get
	Set(ByVal value As Integer)
		If c_workCatalog <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workCatalog")
			End If
			c_workCatalog = value
		End If
	End Set
End Property
Public Property Group() As Integer
	Get
		Return c_workGroup
	End Get
	Set(ByVal value As Integer)
		If c_workGroup <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workGroup")
			End If
			c_workGroup = value
		End If
	End Set
End Property
Public Property Detail() As String
	Get
		Return c_workDetail
	End Get
	Set(ByVal value As String)
		If c_workDetail <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workDetail")
			End If
			c_workDetail = value
		End If
	End Set
End Property
Public Property Code() As String
	Get
		Return c_workCode
	End Get
	Set(ByVal value As String)
		If c_workCode <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workCode")
			End If
			c_workCode = value
		End If
	End Set
End Property
Public Property Title() As String
	Get
		Return c_workTitle
	End Get
	Set(ByVal value As String)
		If c_workTitle <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workTitle")
			End If
			c_workTitle = value
		End If
	End Set
End Property
Public Property Description() As String
	Get
		Return c_workDescription
	End Get
	Set(ByVal value As String)
		If c_workDescription <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workDescription")
			End If
			c_workDescription = value
		End If
	End Set
End Property
Public Property Time() As Double
	Get
		Return c_workTime
	End Get
	Set(ByVal value As Double)
		If c_workTime <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workTime")
			End If
			c_workTime = value
		End If
	End Set
End Property
Public Property Count() As Double
	Get
		Return c_workCount
	End Get
	Set(ByVal value As Double)
		If c_workCount <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workCount")
			End If
			c_workCount = value
		End If
	End Set
End Property
Public Property Type() As Integer
	Get
		Return c_workType
	End Get
	Set(ByVal value As Integer)
		If c_workType <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workType")
			End If
			c_workType = value
		End If
	End Set
End Property
Public Property Category() As Integer
	Get
		Return c_workCategory
	End Get
	Set(ByVal value As Integer)
		If c_workCategory <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workCategory")
			End If
			c_workCategory = value
		End If
	End Set
End Property
Public Property Price() As Double
	Get
		Return c_workPrice
	End Get
	Set(ByVal value As Double)
		If c_workPrice <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workPrice")
			End If
			c_workPrice = value
		End If
	End Set
End Property
Public Property Ex() As Xml.XmlDocument
	Get
		Return c_workEx
	End Get
	Set(ByVal value As XmlDocument)
		' Compares the documents by their serialized XML rather than by reference, so assigning an
		' equal copy changes nothing.
		If c_workEx.InnerXml <> value.InnerXml Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workEx")
			End If
			c_workEx = value
		End If
	End Set
End Property
''' <summary>
''' Creates the child element under data when it is missing, then sets its text, so repeated calls
''' overwrite the same element. It does not set Changed or raise IsChanged.
''' </summary>
Public Sub SetEx(ByVal name As String, ByVal value As String)
	If (c_workEx("data")(name) Is Nothing) Then
		c_workEx("data").AppendChild(c_workEx.CreateElement(name))
	End If
	c_workEx("data")(name).InnerText = value
End Sub
''' <summary>
''' Returns def when the element is absent; an element that exists but is empty returns empty text
''' instead.
''' </summary>
Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
       If (c_workEx("data")(name) Is Nothing) Then Return def
	Return c_workEx("data")(name).InnerText
End Function
Public Property Author() As String
	Get
		Return c_workAuthor
	End Get
	Set(ByVal value As String)
		If c_workAuthor <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workAuthor")
			End If
			c_workAuthor = value
		End If
	End Set
End Property
Public Property Created() As Date
	Get
		Return c_workCreated
	End Get
	Set(ByVal value As Date)
		If c_workCreated <> value Then
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "workCreated")
			End If
			c_workCreated = value
		End If
	End Set
End Property

Public Property RealTime() As Integer
	 Get
		 Return c_workRealTime
	 End Get
	 Set(ByVal value As Integer)
		 If c_workRealTime <> value Then
			 If Not c_Loading Then
				 c_Changed = True
				 RaiseEvent IsChanged(Me, "workRealTime")
			 End If
			 c_workRealTime = value
		 End If
	 End Set
End Property

   Public Property MaterialNeed() As Integer
       Get
           Return c_workMaterialNeed
       End Get
       Set(ByVal value As Integer)
           If c_workMaterialNeed <> value Then
               If Not c_Loading Then
                   c_Changed = True
                   RaiseEvent IsChanged(Me, "workMaterialNeed")
               End If
               c_workMaterialNeed = value
           End If
       End Set
   End Property

   ''' <summary>
   ''' This property and Active store the value directly, without setting Changed or raising
   ''' IsChanged.
   ''' </summary>
   Public Property DisallowClientParts() As Boolean
       Get
           Return c_workDisallowClientParts
       End Get
       Set(ByVal value As Boolean)
           c_workDisallowClientParts = value
       End Set
   End Property

   Public Property Active() As Boolean
       Get
           Return c_workActive
       End Get
       Set(ByVal value As Boolean)
           c_workActive = value
       End Set
   End Property

#End Region

''' <summary>
''' Copies every column of the current row into the fields. Nullable numeric columns fall back to 0,
''' or to -1 for category, matching the values SaveSQL turns back into nulls. Fields are assigned
''' directly, so no IsChanged events fire.
''' </summary>
Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
		c_workID = CInt(reader("workID"))
		c_workGUID = CType(reader("workGUID"), Guid)
		If Not IsDBNull(reader("workCatalog")) Then
			c_workCatalog = CInt(reader("workCatalog"))
		Else
			c_workCatalog = 0
		End If
		If Not IsDBNull(reader("workGroup")) Then
			c_workGroup = CInt(reader("workGroup"))
		Else
			c_workGroup = 0
		End If
		c_workDetail = CStr(reader("workDetail"))
		c_workCode = CStr(reader("workCode"))
		c_workTitle = CStr(reader("workTitle"))
		c_workDescription = CStr(reader("workDescription"))
		If Not IsDBNull(reader("workTime")) Then
			c_workTime = CDbl(reader("workTime"))
		Else
			c_workTime = 0
		End If
		c_workCount = CDbl(reader("workCount"))
		c_workType = CInt(reader("workType"))
		If Not IsDBNull(reader("workPrice")) Then
			c_workPrice = CDbl(reader("workPrice"))
		Else
			c_workPrice = 0
		End If
		If Not IsDBNull(reader("workCategory")) Then
			c_workCategory = CInt(reader("workCategory"))
		Else
			c_workCategory = -1
		End If
		If Not IsDBNull(reader("workRealTime")) Then
			c_workRealTime = CInt(reader("workRealTime"))
		Else
			c_workRealTime = 0
		End If
		' Ex is rebuilt from the stored text, so the workEx column must hold well-formed XML.
		c_workEx = New Xml.XmlDocument
		c_workEx.LoadXml(CStr(reader("workEx")))
		c_workAuthor = CStr(reader("workAuthor"))
       c_workCreated = CDate(reader("workCreated"))
       c_workMaterialNeed = CInt(reader("workMaterialNeed"))
       c_workDisallowClientParts = CBool(reader("workDisallowClientParts"))
       c_workActive = CBool(reader("workActive"))
	' From here on, setters mark the object changed and raise IsChanged.
	c_Loading = False
End Sub

''' <summary>
''' Expects a reader already positioned on a row, because Read is not called here.
''' </summary>
Public Sub New(ByVal reader As soldaro.services.SessionReader)
	MyBase.New()
	LoadInfo(reader)
End Sub

''' <summary>
''' An id of 0 makes a new, unsaved work with an empty data document. Otherwise the row with that
''' workID is read. If no row matches, the fields keep their defaults, IsNew stays False and loading
''' is never marked finished.
''' </summary>
Public Sub New(Optional ByVal id As Object = 0, Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing)
	MyBase.New()
	If id = 0 Then
		c_IsNew = True
		c_workEx = New Xml.XmlDocument
		c_workEx.LoadXml("<data />")
	Else
		Dim reader As soldaro.services.SessionReader

		reader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [Works] WHERE workID = {0}", id), False, connection)
		If reader.Read Then
			LoadInfo(reader)
		End If
		reader.Close()
	End If
End Sub

''' <summary>
''' Does nothing for unsaved works. Otherwise it rereads the row by ID and overwrites every field,
''' discarding edits, though the Changed flag is left as it was.
''' </summary>
Public Sub Reload()
	If IsNew Then Exit Sub
	Dim reader As soldaro.services.SessionReader
	reader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [Works] WHERE workID = {0}", c_workID), False, Nothing)
	If reader.Read Then
		LoadInfo(reader)
	End If
	reader.Close()
End Sub

''' <summary>
''' Success is judged by the session's LastException being Nothing after the call, not by any
''' returned value.
''' </summary>
Public Function Save(Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing) As Boolean
	Dim SQLData As String = Me.SaveSQL()
	If c_IsNew Then
		' The INSERT ends with SELECT @@IDENTITY, so the scalar result is taken as the new workID.
		c_workID = CInt(PublicData.Session.ExecuteScalar(SQLData, False, connection))
		If PublicData.Session.LastException Is Nothing Then
			c_IsNew = False
			c_Changed = False
			RaiseEvent ObjectCreated(Me)
			Return True
		Else
			Return False
		End If
	Else
		PublicData.Session.Execute(SQLData, False, connection)
		If PublicData.Session.LastException Is Nothing Then
			c_Changed = False
			RaiseEvent ObjectSaved(Me)
			Return True
		Else
			Return False
		End If
	End If
End Function

''' <summary>
''' Builds the column set and maps 0 to null for catalog, group, time, price and real time, and -1
''' to null for category. For example, a price of 0 is saved as null and LoadInfo reads it back as
''' 0.
''' </summary>
Public Function SaveSQL() As String
	Dim sparam As New soldaro.services.SQL.classSQLCollection()
	With sparam
		.Add("workGUID", c_workGUID, False)
		If (c_workCatalog = 0) Then
			.Add("workCatalog", Nothing, False)
		Else
			.Add("workCatalog", c_workCatalog, False)
		End If
		If (c_workGroup = 0) Then
			.Add("workGroup", Nothing, False)
		Else
			.Add("workGroup", c_workGroup, False)
		End If
		.Add("workDetail", c_workDetail, False)
		.Add("workCode", c_workCode, False)
		.Add("workTitle", c_workTitle, False)
		.Add("workDescription", c_workDescription, False)
		If (c_workTime = 0) Then
			.Add("workTime", Nothing, False)
		Else
			.Add("workTime", c_workTime, False)
		End If
		.Add("workCount", c_workCount, False)
		.Add("workType", c_workType, False)
		If (c_workPrice = 0) Then
			.Add("workPrice", Nothing, False)
		Else
			.Add("workPrice", c_workPrice, False)
		End If
		.Add("workEx", c_workEx.InnerXml, False)
		If (c_workCategory = -1) Then
			.Add("workCategory", Nothing, False)
		Else
			.Add("workCategory", c_workCategory, False)
		End If
		If (c_workRealTime = 0) Then
			.Add("workRealTime", Nothing, False)
		Else
			.Add("workRealTime", c_workRealTime, False)
		End If
		.Add("workMaterialNeed", c_workMaterialNeed, False)
		.Add("workActive", c_workActive, False)
		.Add("workDisallowClientParts", c_workDisallowClientParts, False)
	End With

	Dim sqltext As String = ""
	If c_IsNew Then
		' InsertData and UpdateData supply the column part of each statement, and the UPDATE is
		' limited to this work's ID.
		sqltext = String.Format("INSERT INTO [Works]{0} SELECT @@IDENTITY", sparam.InsertData())
	Else
		sqltext = String.Format("UPDATE [Works]{0} WHERE workID = {1}", sparam.UpdateData(), c_workID)
	End If

	Return sqltext
End Function

End Class

'Namespace soldaro.autoservice
