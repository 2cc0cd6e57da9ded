' Holds one row of the WorksFolders table as an editable object that tracks unsaved changes. It is
' filled either from a SessionReader already on a row or by querying by ID, and id 0 gives a new
' record. While c_Loading is set, property setters store values silently; LoadInfo or the
' new-record branch clears it, and from then on setters mark the object changed and raise
' IsChanged. Save runs the INSERT or UPDATE text from SaveSQL and judges success by
' Session.LastException, then clears the changed state and raises ObjectCreated or ObjectSaved.
Imports soldaro.services
Imports soldaro.services.SQL
Imports taa.ui

Public Class WorksFolders
	''' <summary>
	''' True from construction until loading ends; while set, setters neither set c_Changed nor
	''' raise IsChanged.
	''' </summary>
	Private c_Loading As Boolean
	''' <summary>
	''' Set by any setter that changes a value after loading; cleared by a successful Save or
	''' Reload.
	''' </summary>
	Private c_Changed As Boolean
	''' <summary>
	''' True only when constructed with id 0; makes SaveSQL emit INSERT instead of UPDATE, and is
	''' cleared after a successful insert.
	''' </summary>
	Private c_IsNew As Boolean
	Private c_mwfID As Int32
	Private c_mwfGUID As System.Guid
	Private c_mwfParent As Int32
	Private c_mwfTitle As String
	''' <summary>
	''' XML whose root element is data; each child element's name is a key and its text is the
	''' value, read and written through GetEx and SetEx.
	''' </summary>
	Private c_mwfEx As System.Xml.XmlDocument
	Private c_mwfWeb As Boolean
	Private c_mwfActive As Boolean
	Private c_mwfAuthor As String
	Private c_mwfCreated As DateTime
	Private c_mwfIcon As String
	Private c_wmfPosition As Int32
	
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
	
	Public ReadOnly Property ID() As Int32
		Get
			Return c_mwfID
		End Get
	End Property
	
	Public Property GUID() As System.Guid
		Get
			Return c_mwfGUID
		End Get
		Set(value As System.Guid)
			' Assigning an equal value does nothing; otherwise IsChanged fires with the column
			' name before the field is updated, so a handler reading the property still sees the
			' old value.
			If c_mwfGUID <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfGUID")
				End If
				c_mwfGUID = value
			End If
		End Set
	End Property
	
	Public Property Parent() As Int32
		Get
			Return c_mwfParent
		End Get
		Set(value As Int32)
			If c_mwfParent <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfParent")
				End If
				c_mwfParent = value
			End If
		End Set
	End Property
	
	Public Property Title() As String
		Get
			Return c_mwfTitle
		End Get
		Set(value As String)
			If c_mwfTitle <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfTitle")
				End If
				c_mwfTitle = value
			End If
		End Set
	End Property

    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_mwfEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Compared by markup, so a different document with identical InnerXml is neither
            ' stored nor counted as a change.
            If c_mwfEx.InnerXml <> value.InnerXml Then
                If Not(c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mwfEx")
                End If
                c_mwfEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the child element if it is missing, then sets its text; SetEx("a","1") on &lt;data
    ''' /&gt; gives &lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt;. It does not set c_Changed or
    ''' raise IsChanged.
    ''' </summary>
    Public Sub SetEx(name As [String], value As [String])
        If c_mwfEx("data")(name) Is Nothing Then
            c_mwfEx("data").AppendChild(c_mwfEx.CreateElement(name))
        End If
        c_mwfEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when the key has no element; otherwise returns the element's text as a String.
    ''' </summary>
    Public Function GetEx(name As [String], Optional def As [String] = "") As Object
        If c_mwfEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_mwfEx("data")(name).InnerText
        End If
    End Function



    Public Property Web() As Boolean
		Get
			Return c_mwfWeb
		End Get
		Set(value As Boolean)
			If c_mwfWeb <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfWeb")
				End If
				c_mwfWeb = value
			End If
		End Set
	End Property
	
	Public Property Active() As Boolean
		Get
			Return c_mwfActive
		End Get
		Set(value As Boolean)
			If c_mwfActive <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfActive")
				End If
				c_mwfActive = value
			End If
		End Set
	End Property
	
	Public Property Author() As String
		Get
			Return c_mwfAuthor
		End Get
		Set(value As String)
			If c_mwfAuthor <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfAuthor")
				End If
				c_mwfAuthor = value
			End If
		End Set
	End Property
	
	Public Property Created() As DateTime
		Get
			Return c_mwfCreated
		End Get
		Set(value As DateTime)
			If c_mwfCreated <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfCreated")
				End If
				c_mwfCreated = value
			End If
		End Set
	End Property
	
	Public Property Icon() As String
		Get
			Return c_mwfIcon
		End Get
		Set(value As String)
			If c_mwfIcon <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "mwfIcon")
				End If
				c_mwfIcon = value
			End If
		End Set
	End Property
	
	Public Property Position() As Int32
		Get
			Return c_wmfPosition
		End Get
		Set(value As Int32)
			If c_wmfPosition <> value Then
				If Not(c_Loading) Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wmfPosition")
				End If
				c_wmfPosition = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Copies every column from the current reader row; mwfEx must hold well-formed XML or LoadXml
	''' throws.
	''' </summary>
	Private Sub LoadInfo(reader As SessionReader)
		c_mwfID = reader("mwfID")
		c_mwfGUID = reader("mwfGUID")
		' A NULL parent is held as 0, matching SaveSQL, which writes NULL back for 0.
		If Not(IsDBNull(reader("mwfParent"))) Then
			c_mwfParent = reader("mwfParent")
		Else
			c_mwfParent = 0
		End If
		c_mwfTitle = reader("mwfTitle")
		c_mwfEx = new Xml.XmlDocument()
		c_mwfEx.LoadXml(reader("mwfEx"))
		c_mwfWeb = reader("mwfWeb")
		c_mwfActive = reader("mwfActive")
		c_mwfAuthor = reader("mwfAuthor")
		c_mwfCreated = reader("mwfCreated")
		c_mwfIcon = reader("mwfIcon")
		c_wmfPosition = reader("wmfPosition")
		' Ends loading so that later assignments count as edits.
		c_Loading = False
	End Sub
	
	''' <summary>
	''' Defaults are set first and then overwritten by LoadInfo from the reader's current row.
	''' </summary>
	Public Sub New(reader As SessionReader)
		c_Loading = True
        c_Changed = False
        c_IsNew = False
		c_mwfGUID = System.Guid.NewGuid()
		c_mwfParent = 0
        c_mwfTitle = ""
		c_mwfWeb = True
		c_mwfActive = True
		' Author and creation time are not included in SaveSQL, so these defaults are never
		' written by Save.
		c_mwfAuthor = Session.CurrentLogin.Login
		c_mwfCreated = Now()
		c_mwfIcon = ""
		c_wmfPosition = 0
		LoadInfo(reader)
	End Sub
	
	Public Sub New(Optional id As Object = 0, Optional connection As SqlClient.SqlConnection = Nothing)
		c_Loading = True
        c_Changed = False
        c_IsNew = False
		c_mwfGUID = System.Guid.NewGuid()
		c_mwfParent = 0
		c_mwfTitle = ""
		c_mwfWeb = True
		c_mwfActive = True
		c_mwfAuthor = Session.CurrentLogin.Login
		c_mwfCreated = Now()
		c_mwfIcon = ""
		c_wmfPosition = 0
		' When no row matches a non-zero id, the defaults stay with an empty <data /> document and
		' IsNew stays False, so a later Save issues an UPDATE for that id.
		If id = 0 Then
			c_IsNew = True
			c_mwfEx = new Xml.XmlDocument()
			c_mwfEx.LoadXml("<data />")
			c_Loading = False
		Else
            Dim reader As SessionReader =
                    Session.ExecuteReader(String.Format("SELECT * FROM [WorksFolders] WHERE mwfID = {0}", id), False, connection)
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_mwfEx = New Xml.XmlDocument()
                c_mwfEx.LoadXml("<data />")
                c_Loading = False
            End If
            reader.Close()
		End If
	End Sub
	
    ''' <summary>
    ''' Does nothing for an unsaved object; if the row is missing, the current values and changed
    ''' state are left as they are.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader =
                Session.ExecuteReader(String.Format("SELECT * FROM [WorksFolders] WHERE mwfID = {0}", c_mwfID), False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
            c_Changed = False
        End If
        reader.Close()
    End Sub
	
	Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If c_IsNew Then
			' ExecuteScalar returns the value of SELECT @@IDENTITY, which SaveSQL appends to the
			' INSERT, and that value becomes this object's ID.
			c_mwfID = Session.ExecuteScalar(sql, False, connection)
			' Failure is detected through Session.LastException rather than by a thrown exception,
			' and a failed save leaves IsNew and Changed as they were.
			If Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(sql, False, connection)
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
		Dim sql As New classSQLCollection()
		With sql
			.Add("mwfGUID", c_mwfGUID, False)
			' 0 means no parent and is stored as NULL.
			If c_mwfParent = 0 Then
				.Add("mwfParent", Nothing, False)
			Else
				.Add("mwfParent", c_mwfParent, False)
			End If
			.Add("mwfTitle", c_mwfTitle, False)
			.Add("mwfEx", c_mwfEx.InnerXml, False)
			.Add("mwfWeb", c_mwfWeb, False)
			.Add("mwfActive", c_mwfActive, False)
			.Add("mwfIcon", c_mwfIcon, False)
			.Add("wmfPosition", c_wmfPosition, False)
		End with
		Dim t as String = ""
		if c_IsNew then
			' The column list and values come from classSQLCollection; mwfID is not added because
			' it comes back from the SELECT.
			t = String.format("INSERT INTO [WorksFolders]{0} SELECT @@IDENTITY", sql.InsertData())
		else
			t = String.format("UPDATE [WorksFolders]{0} WHERE mwfID = {1}", sql.UpdateData(), c_mwfID)
		end if
		Return t
	End Function
	
	''' <summary>
	''' Opens frmWorksFolder on this object and returns what its Edit returns.
	''' </summary>
	Public Function Edit() as Boolean
		Dim w As frmWorksFolder = new frmWorksFolder()
		return w.Edit(me)
	End Function
End Class
