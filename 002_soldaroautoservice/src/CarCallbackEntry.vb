' Holds one row of the CarCallbackEntry table in memory and tracks whether it has been edited. The
' constructors either start a blank record (id 0 or an empty Guid) or query the row by integer ID
' or by GUID and pass the open reader to LoadInfo, which copies each column into the backing
' fields. Each property setter raises the Changed flag only when the new value differs from the
' stored one. Save gets an INSERT or UPDATE statement from SaveSQL, chosen by IsNew, runs it
' through Session, and clears the flags only if Session.LastException stays Nothing. Extra named
' values live as child elements of a "data" root in an XML document, read and written through
' GetEx and SetEx.
Imports System.Xml
Imports soldaro.services

Public Class CarCallbackEntry

#Region "Data Property"
Private c_Loading As Boolean = True
Private c_Changed As Boolean = False
''' <summary>
''' True only for a record built with id 0 or Guid.Empty; a successful Save of an insert sets it
''' back to False.
''' </summary>
Private c_IsNew As Boolean = False
Public ReadOnly Property IsNew() As Boolean
Get
IsNew = c_IsNew
End Get
End Property
''' <summary>
''' Set by any setter that receives a different value, and cleared only by a successful Save or by
''' Reload finding the row.
''' </summary>
Public ReadOnly Property Changed() As Boolean
Get
Changed = c_Changed
End Get
End Property
Private c_ccbeID As Integer
Public ReadOnly Property ID() As Integer
Get
ID = c_ccbeID
End Get
End Property
''' <summary>
''' Every instance gets a fresh Guid when it is created; LoadInfo replaces it with the stored one
''' when a row is read.
''' </summary>
Private c_ccbeGUID As System.Guid = System.Guid.NewGuid
Public Property GUID() As System.Guid
Get
GUID = c_ccbeGUID
End Get
Set(ByVal _Value As System.Guid)
If (c_ccbeGUID <> _Value) Then
c_ccbeGUID = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeVIN As String = ""
Public Property VIN() As String
Get
VIN = c_ccbeVIN
End Get
Set(ByVal _Value As String)
If (c_ccbeVIN <> _Value) Then
c_ccbeVIN = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeModel As String = ""
Public Property Model() As String
Get
Model = c_ccbeModel
End Get
Set(ByVal _Value As String)
If (c_ccbeModel <> _Value) Then
c_ccbeModel = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeSerial As String = ""
Public Property Serial() As String
Get
Serial = c_ccbeSerial
End Get
Set(ByVal _Value As String)
If (c_ccbeSerial <> _Value) Then
c_ccbeSerial = _Value
c_Changed = True
End If
End Set
End Property
''' <summary>
''' A new record defaults to today's date, with no time part.
''' </summary>
Private c_ccbeSelled As Date = Today
Public Property Selled() As Date
Get
Selled = c_ccbeSelled
End Get
Set(ByVal _Value As Date)
If (c_ccbeSelled <> _Value) Then
c_ccbeSelled = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeSeller As String = ""
Public Property Seller() As String
Get
Seller = c_ccbeSeller
End Get
Set(ByVal _Value As String)
If (c_ccbeSeller <> _Value) Then
c_ccbeSeller = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeCar As Integer = 0
Public Property Car() As Integer
Get
Car = c_ccbeCar
End Get
Set(ByVal _Value As Integer)
If (c_ccbeCar <> _Value) Then
c_ccbeCar = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeCallback As Integer = 0
Public Property Callback() As Integer
Get
Callback = c_ccbeCallback
End Get
Set(ByVal _Value As Integer)
If (c_ccbeCallback <> _Value) Then
c_ccbeCallback = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeNotifyType As Integer = 0
Public Property NotifyType() As Integer
Get
NotifyType = c_ccbeNotifyType
End Get
Set(ByVal _Value As Integer)
If (c_ccbeNotifyType <> _Value) Then
c_ccbeNotifyType = _Value
c_Changed = True
End If
End Set
End Property
''' <summary>
''' Nothing here gives the Date type's default value, and LoadInfo stores the same value when the
''' column is DBNull.
''' </summary>
Private c_ccbeNotifyDate As Date = Nothing
Public Property NotifyDate() As Date
Get
NotifyDate = c_ccbeNotifyDate
End Get
Set(ByVal _Value As Date)
If (c_ccbeNotifyDate <> _Value) Then
c_ccbeNotifyDate = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeNotifer As String = ""
Public Property Notifer() As String
Get
Notifer = c_ccbeNotifer
End Get
Set(ByVal _Value As String)
If (c_ccbeNotifer <> _Value) Then
c_ccbeNotifer = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeNaryad As Integer = 0
Public Property Naryad() As Integer
Get
Naryad = c_ccbeNaryad
End Get
Set(ByVal _Value As Integer)
If (c_ccbeNaryad <> _Value) Then
c_ccbeNaryad = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeAGO As String = ""
Public Property AGO() As String
Get
AGO = c_ccbeAGO
End Get
Set(ByVal _Value As String)
If (c_ccbeAGO <> _Value) Then
c_ccbeAGO = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeCloser As String = ""
Public Property Closer() As String
Get
Closer = c_ccbeCloser
End Get
Set(ByVal _Value As String)
If (c_ccbeCloser <> _Value) Then
c_ccbeCloser = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeClosed As Date = Nothing
Public Property Closed() As Date
Get
Closed = c_ccbeClosed
End Get
Set(ByVal _Value As Date)
If (c_ccbeClosed <> _Value) Then
c_ccbeClosed = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeCloseComment As String = ""
Public Property CloseComment() As String
Get
CloseComment = c_ccbeCloseComment
End Get
Set(ByVal _Value As String)
If (c_ccbeCloseComment <> _Value) Then
c_ccbeCloseComment = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeCloseType As Integer = 0
Public Property CloseType() As Integer
Get
CloseType = c_ccbeCloseType
End Get
Set(ByVal _Value As Integer)
If (c_ccbeCloseType <> _Value) Then
c_ccbeCloseType = _Value
c_Changed = True
End If
End Set
End Property
Private c_ccbeEx As XmlDocument
Public Property Ex() As XmlDocument
Get
Ex = c_ccbeEx
End Get
Set(ByVal _Value As XmlDocument)
' Comparison is by InnerXml, so assigning a different document with the same markup neither
' replaces the stored document nor sets Changed.
If (c_ccbeEx.InnerXml <> _Value.InnerXml) Then
c_ccbeEx = _Value
c_Changed = True
End If
End Set
End Property
''' <summary>
''' Adds the named child under the "data" root if it is absent, then sets its text; for example,
''' SetEx("phone", "123") on "&lt;data /&gt;" gives
''' "&lt;data&gt;&lt;phone&gt;123&lt;/phone&gt;&lt;/data&gt;". It edits the document in place
''' without touching Changed, but SaveSQL always writes the current InnerXml.
''' </summary>
Public Sub SetEx(ByVal name As String, ByVal value As String)
If (c_ccbeEx("data")(name) Is Nothing) Then
c_ccbeEx("data").AppendChild(c_ccbeEx.CreateElement(name))
End If
c_ccbeEx("data")(name).InnerText = value
End Sub
''' <summary>
''' Returns def when no child element with that name exists; otherwise it returns the element's
''' text, so the result is a String even though the declared type is Object.
''' </summary>
Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
If (c_ccbeEx("data")(name) Is Nothing) Then
GetEx = def
Else
GetEx = c_ccbeEx("data")(name).InnerText
End If
End Function
#End Region

	''' <summary>
	''' Nullable string columns become Nothing on DBNull, integer columns become 0, and date columns
	''' get the Date default; ID, GUID, VIN, Callback and Ex are read without a DBNull check.
	''' </summary>
	Private Sub LoadInfo(reader As SessionReader)
		c_ccbeID = reader.Item("ccbeID")
		c_ccbeGUID = reader.Item("ccbeGUID")
		c_ccbeVIN = reader.Item("ccbeVIN")
		If Not IsDBNull(reader.Item("ccbeModel")) Then
			c_ccbeModel = reader.Item("ccbeModel")
		Else
			c_ccbeModel = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeSerial")) Then
			c_ccbeSerial = reader.Item("ccbeSerial")
		Else
			c_ccbeSerial = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeSelled")) Then
			c_ccbeSelled = reader.Item("ccbeSelled")
		Else
			c_ccbeSelled = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeSeller")) Then
			c_ccbeSeller = reader.Item("ccbeSeller")
		Else
			c_ccbeSeller = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeCar")) Then
			c_ccbeCar = reader.Item("ccbeCar")
		Else
			c_ccbeCar = 0
		End If
		c_ccbeCallback = reader.Item("ccbeCallback")
		If Not IsDBNull(reader.Item("ccbeNotifyType")) Then
			c_ccbeNotifyType = reader.Item("ccbeNotifyType")
		Else
			c_ccbeNotifyType = 0
		End If
		If Not IsDBNull(reader.Item("ccbeNotifyDate")) Then
			c_ccbeNotifyDate = reader.Item("ccbeNotifyDate")
		Else
			c_ccbeNotifyDate = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeNotifer")) Then
			c_ccbeNotifer = reader.Item("ccbeNotifer")
		Else
			c_ccbeNotifer = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeNaryad")) Then
			c_ccbeNaryad = reader.Item("ccbeNaryad")
		Else
			c_ccbeNaryad = 0
		End If
		If Not IsDBNull(reader.Item("ccbeAGO")) Then
			c_ccbeAGO = reader.Item("ccbeAGO")
		Else
			c_ccbeAGO = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeCloser")) Then
			c_ccbeCloser = reader.Item("ccbeCloser")
		Else
			c_ccbeCloser = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeClosed")) Then
			c_ccbeClosed = reader.Item("ccbeClosed")
		Else
			c_ccbeClosed = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeCloseComment")) Then
			c_ccbeCloseComment = reader.Item("ccbeCloseComment")
		Else
			c_ccbeCloseComment = Nothing
		End If
		If Not IsDBNull(reader.Item("ccbeCloseType")) Then
			c_ccbeCloseType = reader.Item("ccbeCloseType")
		Else
			c_ccbeCloseType = 0
		End If
		c_ccbeEx = New XmlDocument
		' The stored text must be well-formed XML, and GetEx and SetEx also expect its root
		' element to be named "data".
		c_ccbeEx.LoadXml(reader.Item("ccbeEx"))
		c_Loading = False
	End Sub

	Public Sub New(reader As SessionReader)
		MyBase.New()
		LoadInfo(reader)
	End Sub

	Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
		MyBase.New()

		' A zero id means a record that does not exist yet, so Ex starts as an empty "data" root
		' to let GetEx and SetEx work before the first Save.
		If (id = 0) Then
			c_IsNew = True
			c_ccbeEx = New XmlDocument
			c_ccbeEx.LoadXml("<data />")
		Else
			Dim reader = Session.ExecuteReader(String.Format("SELECT * FROM [CarCallbackEntry] WHERE ccbeID = {0}", id), False, connection)
			' If no row matches, every field keeps its initial value, Ex starts as an empty "<data />"
			' document and IsNew stays False.
			If (reader.Read) Then
				LoadInfo(reader)
			Else
				c_ccbeEx = New XmlDocument
				c_ccbeEx.LoadXml("<data />")
			End If
			reader.Close()
		End If
	End Sub

	''' <summary>
	''' Does nothing for an unsaved record; otherwise it re-reads the row by the current ID,
	''' dropping unsaved edits, and leaves every field as it was if the row is not found.
	''' </summary>
	Public Sub Reload()
		If (Me.IsNew) Then Return

		Dim reader = Session.ExecuteReader(String.Format("SELECT * FROM [CarCallbackEntry] WHERE ccbeID = {0}", c_ccbeID), False, Nothing)
		If (reader.Read) Then
			LoadInfo(reader)
			' Changed is reset because the fields now match the database again.
			c_Changed = False
		End If
		reader.Close()
	End Sub

	Public Sub New(id As System.Guid, Optional connection As SqlClient.SqlConnection = Nothing)
		MyBase.New()

		If (id = System.Guid.Empty) Then
			c_IsNew = True
			c_ccbeEx = New XmlDocument
			c_ccbeEx.LoadXml("<data />")
		Else
			Dim reader = Session.ExecuteReader(String.Format("SELECT * FROM [CarCallbackEntry] WHERE ccbeGUID = '{0}'", id), False, connection)
			If (reader.Read) Then
				LoadInfo(reader)
			End If
			reader.Close()
		End If
	End Sub

	''' <summary>
	''' Returns True only when Session reports no exception after the statement runs.
	''' </summary>
	Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql = SaveSQL()
		If c_IsNew Then
			' The INSERT batch ends with SELECT @@IDENTITY, so the scalar returned here is the new
			' row's identity value, which becomes the ID for later UPDATE statements.
			c_ccbeID = Session.ExecuteScalar(sql, False, connection)
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(sql, False, connection)
			If Session.LastException Is Nothing Then
				c_Changed = False
				Return True
			Else
				Return False
			End If
		End If
	End Function

	''' <summary>
	''' Writes only GUID, VIN, Model, Serial, Selled, Seller, Car, Callback and Ex; the
	''' notification, Naryad, AGO and closing fields are filled by LoadInfo but are not part of this
	''' statement.
	''' </summary>
	Public Function SaveSQL() As String
		Dim collection As New SQL.classSQLCollection
		With collection
			.Add("ccbeGUID", c_ccbeGUID, False)
			.Add("ccbeVIN", c_ccbeVIN, False)
			.Add("ccbeModel", c_ccbeModel, False)
			.Add("ccbeSerial", c_ccbeSerial, False)
			.Add("ccbeSelled", c_ccbeSelled, False)
			.Add("ccbeSeller", c_ccbeSeller, False)
			.Add("ccbeCar", c_ccbeCar, False)
			.Add("ccbeCallback", c_ccbeCallback, False)
			.Add("ccbeEx", c_ccbeEx.InnerXml, False)
		End With
		SaveSQL = ""
		If (c_IsNew) Then
			' Built from the same column list as the UPDATE so both statements write the same
			' fields, and the trailing SELECT returns the identity value that Save reads.
			SaveSQL = String.Format("INSERT INTO [CarCallbackEntry]{0} SELECT @@IDENTITY", collection.InsertData())
		Else
			' Targets the row through the ID read at load time or returned by the earlier insert.
			SaveSQL = String.Format("UPDATE [CarCallbackEntry]{0} WHERE ccbeID = {1}", collection.UpdateData(), c_ccbeID)
		End If
	End Function

End Class
