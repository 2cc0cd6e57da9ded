''' <summary>
''' Holds one row of the CarModels table as an editable object, with a private field per column and
''' a property whose setter, once loading is over, marks the object changed and raises IsChanged.
''' Rows arrive through LoadInfo, either from a reader given to the constructor or from a SELECT by
''' id run by the id constructor or by Reload. An id of 0 instead builds a new object with an empty
''' data extras document. Save asks SaveSQL for an INSERT or UPDATE batch, runs it through
''' Program.Session, checks LastException, then clears Changed and raises ObjectCreated or
''' ObjectSaved.
''' </summary>
Public Class CarModels
    ''' <summary>
    ''' Starts True and is cleared at the end of LoadInfo or when a new record is first saved, so a
    ''' record created with id 0 does not set Changed or raise IsChanged from its setters until saved.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for objects built with id 0; a successful Save clears it, and it selects INSERT
    ''' over UPDATE in SaveSQL and makes Reload do nothing.
    ''' </summary>
    Private c_IsNew As Boolean = False

''' <summary>
''' The prop argument carries the column name, such as "cmdTitle", not the property name.
''' </summary>
Public Event IsChanged(ByVal [sender] As Object, ByVal prop As String)
Public Event ObjectCreated(ByVal [sender] As Object)
Public Event ObjectSaved(ByVal [sender] As Object)

''' <summary>
''' Passes this object to a new frmCarModel and returns whatever its Edit returns.
''' </summary>
Public Function Edit() As Boolean
	Dim frm As New frmCarModel
	Return frm.Edit(Me)
End Function

Public Overrides Function ToString() As String
	Return Title  
End Function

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

Private c_cmdID As Integer = 0
Public Property ID As Integer
Get
	Return c_cmdID 
End Get
Set(ByVal value As Integer)
	' Every setter returns early on an equal value, so assigning the current value never sets
	' Changed or raises IsChanged.
	If c_cmdID = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdID")
	End If
	c_cmdID = value 
End Set
End Property

''' <summary>
''' A new object gets a fresh Guid here; LoadInfo overwrites it with the stored one.
''' </summary>
Private c_cmdGUID As Guid = Guid.NewGuid() 
Public Property GUID As Guid
Get
	Return c_cmdGUID 
End Get
Set(ByVal value As Guid)
	If c_cmdGUID = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdGUID")
	End If
	c_cmdGUID = value 
End Set
End Property

Private c_cmdMark As Integer = 0
Public Property Mark As Integer
Get
	Return c_cmdMark 
End Get
Set(ByVal value As Integer)
	If c_cmdMark = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdMark")
	End If
	c_cmdMark = value 
End Set
End Property

Private c_cmdTitle As String = ""
Public Property Title As String
Get
	Return c_cmdTitle 
End Get
Set(ByVal value As String)
	If c_cmdTitle = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdTitle")
	End If
	c_cmdTitle = value 
End Set
End Property

''' <summary>
''' SaveSQL writes getdate() instead of this value, so after saving the field only matches the
''' stored time once Reload runs.
''' </summary>
Private c_cmdUpated As Date = Now()
Public Property Upated As Date
Get
	Return c_cmdUpated 
End Get
Set(ByVal value As Date)
	If c_cmdUpated = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdUpated")
	End If
	c_cmdUpated = value 
End Set
End Property

Private c_cmdEx As Xml.XmlDocument 
Public Property Ex As Xml.XmlDocument
Get
	Return c_cmdEx 
End Get
Set(ByVal value As Xml.XmlDocument)
	' Compares markup through InnerXml, so a different document with identical XML counts as no
	' change; both c_cmdEx and value must be non-null here.
	If c_cmdEx.InnerXml = value.InnerXml Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdEx")
	End If
	c_cmdEx = value 
End Set
End Property

Public Sub SetEx(ByVal name As String, ByVal value As String)
' Adds the child under the data root if missing, then sets its text; SetEx("a","1") on <data />
' gives <data><a>1</a></data>. It edits the document directly, so Changed is not set and IsChanged
' is not raised.
If c_cmdEx("data")(name) Is Nothing Then c_cmdEx("data").AppendChild(c_cmdEx.CreateElement(name))
c_cmdEx("data")(name).InnerText = value
End Sub
Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
	' A missing element yields def, otherwise the element's text, returned as Object.
	If c_cmdEx("data")(name) Is Nothing Then Return def
	Return c_cmdEx("data")(name).InnerText
End Function

Private c_cmdCostPack As Integer = 0
Public Property CostPack As Integer
Get
	Return c_cmdCostPack 
End Get
Set(ByVal value As Integer)
	If c_cmdCostPack = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdCostPack")
	End If
	c_cmdCostPack = value 
End Set
End Property

Private c_cmdAuthor As String = ""
Public Property Author As String
Get
	Return c_cmdAuthor 
End Get
Set(ByVal value As String)
	If c_cmdAuthor = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdAuthor")
	End If
	c_cmdAuthor = value 
End Set
End Property

Private c_cmdOwn As Boolean = True
Public Property Own As Boolean
Get
	Return c_cmdOwn 
End Get
Set(ByVal value As Boolean)
	If c_cmdOwn = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdOwn")
	End If
	c_cmdOwn = value 
End Set
End Property

Private c_cmdClass As Integer = 0
Public Property [Class] As Integer
Get
	Return c_cmdClass 
End Get
Set(ByVal value As Integer)
	If c_cmdClass = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdClass")
	End If
	c_cmdClass = value 
End Set
End Property

''' <summary>
''' New objects start with scheme 1; loaded ones take the stored value.
''' </summary>
Private c_cmdCarScheme As Integer = 1
Private c_cmdClassFix As Boolean = False
Public Property ClassFix As Boolean
Get
	Return c_cmdClassFix
End Get
Set(ByVal value As Boolean)
	If c_cmdClassFix = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdClassFix")
	End If
	c_cmdClassFix = value
End Set
End Property

Public Property CarScheme As Integer
Get
	Return c_cmdCarScheme
End Get
Set(ByVal value As Integer)
	If c_cmdCarScheme = value Then Exit Property
	If c_Loading = False Then
		c_Changed = True
		RaiseEvent IsChanged(Me, "cmdCarScheme")
	End If
	c_cmdCarScheme = value
End Set
End Property

Private Sub LoadInfo(reader As soldaro.services.SessionReader)
	' Fields are written directly, bypassing the setters, so loading raises no IsChanged; only
	' cmdCostPack is tested for DBNull, which leaves it at its current value.
	Me.c_cmdID = CType(reader("cmdID"),Integer) 
	Me.c_cmdGUID = CType(reader("cmdGUID"),System.Guid) 
	Me.c_cmdMark = CType(reader("cmdMark"),Integer) 
	Me.c_cmdTitle = CType(reader("cmdTitle"),String) 
	Me.c_cmdUpated = CType(reader("cmdUpated"),Date) 
	Me.c_cmdEx = New Xml.XmlDocument
	Me.c_cmdEx.LoadXml(CType(reader("cmdEx"),String))
	If IsDBNull(reader("cmdCostPack")) = False Then Me.c_cmdCostPack = CType(reader("cmdCostPack"),Integer) 
	Me.c_cmdAuthor = CType(reader("cmdAuthor"),String) 
	Me.c_cmdOwn = CType(reader("cmdOwn"),Boolean) 
	Me.c_cmdClass = CType(reader("cmdClass"),Integer)
	Me.c_cmdCarScheme = CType(reader("cmdCarScheme"), Integer)
	Me.c_cmdClassFix = CType(reader("cmdClassFix"), Boolean)
	' Cleared last so that only property sets made after loading count as changes.
	c_Loading = False
End Sub

Public Sub New(reader As soldaro.services.SessionReader)
	LoadInfo(reader)
End Sub

Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
	If id = 0 Then
		Me.c_IsNew = True
		Me.c_cmdEx = New Xml.XmlDocument
Me.c_cmdEx.LoadXml("<data />")
	Else
		Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarModels] WHERE cmdID = " & id, False, connection)
		' When no row matches, LoadInfo never runs, so the object keeps its defaults, stays in
		' loading mode and is not flagged new.
		If reader.Read = True Then LoadInfo(reader)
		reader.Close()
	End If
End Sub

Public Sub Reload()
	' Reload replaces field values from the database but leaves c_Changed as it was.
	If me.IsNew = True Then Exit Sub
	Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarModels] WHERE cmdID = " & Me.c_cmdID, False, Nothing)
	If reader.Read = True Then LoadInfo(reader)
	reader.Close()
End Sub

Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
	Dim sql As String = SaveSQL()
	If (Me.c_IsNew = True) Then
		' The batch's leading SELECT supplies the scalar, which becomes the new id; success is
		' judged only by LastException being Nothing.
		c_cmdID = CInt(Program.Session.ExecuteScalar(sql, False, connection))
		If Program.Session.LastException Is Nothing Then
			Me.c_IsNew = False
			c_Changed = False
			c_Loading = False
			RaiseEvent ObjectCreated(Me)
			Return True
		Else
			Return False
		End If
	Else 
		Program.Session.Execute(sql, False, connection)
		If Program.Session.LastException Is Nothing Then
			c_Changed = False
			RaiseEvent ObjectSaved(Me)
			Return True
		Else
			Return False
		End If
	End If
End Function


Public Function SaveSQL() As String 
	Dim autoSQL As New soldaro.services.SQL.classSQLCollection
	With autoSQL
		.Add("cmdGUID", c_cmdGUID, False) 
		.Add("cmdMark", c_cmdMark, False) 
		.Add("cmdTitle", c_cmdTitle, False) 
		' Pairs added with True carry SQL function text such as getdate() and suser_sname() in
		' place of field values, so Upated and Author are never written from this object.
		.Add("cmdUpated", "getdate()", True) 
		.Add("cmdEx", c_cmdEx.InnerXml, False) 
		' A CostPack of 0 or less is sent as Nothing, matching LoadInfo, which leaves the field at
		' 0 when the column is DBNull.
		If c_cmdCostPack > 0 Then .Add("cmdCostPack", c_cmdCostPack, False) Else .Add("cmdCostPack", Nothing, False) 
		.Add("cmdAuthor", "suser_sname()", True) 
		.Add("cmdOwn", c_cmdOwn, False) 
		.Add("cmdClass", c_cmdClass, False)
		.Add("cmdCarScheme", c_cmdCarScheme, False)
        .Add("cmdClassFix", c_cmdClassFix, False)
	End With

	Dim result As String = "" 
	If Me.c_IsNew = True Then
		' cmdID is added only for inserts; the batch selects dbo.car_ModelID() for Save to read,
		' then inserts with cmdID set by its own call of that function.
		autoSQL.Add("cmdID", "dbo.car_ModelID()", True)
		result = "SELECT dbo.car_ModelID()" & vbCrLf &
				 "INSERT INTO [CarModels]" & autoSQL.InsertData()
	Else
		' Updates are keyed on c_cmdID, and the cmdID column itself is never rewritten.
		result = "UPDATE [CarModels]" & autoSQL.UpdateData() & " WHERE cmdID = " & Me.c_cmdID 
	End If
	Return result
End Function
End Class
