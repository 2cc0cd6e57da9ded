''' <summary>
''' Holds one row of the CarMarks table and tracks edits to it. Values come either from a
''' SessionReader row through LoadInfo, or, for id 0, start as a new record whose Ex document is an
''' empty data root. Once loading has ended, each setter sets Changed and raises IsChanged. Save
''' builds its statement with SaveSQL and runs it through Session. It inserts a new record and takes
''' its id from the scalar result, or updates an existing one by cmkID. It then clears the change
''' flag and raises ObjectCreated or ObjectSaved. Extra named values live as child elements of the
''' data root in Ex.
''' </summary>
Public Class CarMarks

	Public Event IsChanged(sender As Object, prop As String)
	Public Event ObjectCreated(sender As Object)
	Public Event ObjectSaved(sender As Object)

	Public Overrides Function ToString() As String
		Return Title
	End Function

	''' <summary>
	''' LoadInfo and the first successful Save clear this flag. An object built with id 0 stays
	''' in the loading state until it is saved, and one whose row was not found never leaves
	''' it; meanwhile its setters never set Changed or raise IsChanged.
	''' </summary>
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	''' <summary>
	''' Set only by the constructor when given id 0 and cleared by a successful Save; while it is
	''' set, Reload does nothing.
	''' </summary>
	Private c_IsNew As Boolean = False

	Private c_cmkID As Integer = 0
	Private c_cmkGUID As Guid = Guid.NewGuid()
	Private c_cmkTitle As String = ""
	Private c_cmkImport As Boolean = False
	''' <summary>
	''' SaveSQL writes getdate() rather than this value, so the server's time reaches this field
	''' only through a later Reload.
	''' </summary>
	Private c_cmkUpdated As Date = Now
	''' <summary>
	''' Assigned only by LoadInfo or the id-0 constructor; GetEx, SetEx, the Ex setter and SaveSQL
	''' all read it.
	''' </summary>
	Private c_cmkEx As System.Xml.XmlDocument
	Private c_cmkCostPack As Integer
	''' <summary>
	''' SaveSQL writes suser_sname() instead of this field, so the stored author is the server login
	''' name whatever is set here.
	''' </summary>
	Private c_cmkAuthor As String = Session.CurrentLogin.Login
	Private c_cmkOwn As Boolean = True

	'***********************************************************************************
	'Получение состояние объекта
	'***********************************************************************************

	'Новый объект
	Public ReadOnly Property IsNew() As Boolean
		Get
			Return c_IsNew
		End Get
	End Property

	'Изменен
	Public ReadOnly Property Changed() As Boolean
		Get
			Return c_Changed
		End Get
	End Property

	'***********************************************************************************
	'Объявление свойств объекта
	'***********************************************************************************

	'cmkID - Идентификатор марки
	Public Property ID() As Integer
		Get
			Return c_cmkID
		End Get
		Set(ByVal value As Integer)
			If c_cmkID <> value Then
				' In a single-line If, both statements after Then depend on the condition, and the
				' event fires before the field is assigned, so handlers reading ID still see the
				' old value.
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkID")
				c_cmkID = value
			End If
		End Set
	End Property

	'cmkGUID - Глобальный идентификатор
	Public Property GUID() As Guid
		Get
			Return c_cmkGUID
		End Get
		Set(ByVal value As Guid)
			If c_cmkGUID <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkGUID")
				c_cmkGUID = value
			End If
		End Set
	End Property

	'cmkTitle - Название марки
	Public Property Title() As String
		Get
			Return c_cmkTitle
		End Get
		Set(ByVal value As String)
			If c_cmkTitle <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkTitle")
				c_cmkTitle = value
			End If
		End Set
	End Property

	'cmkImport - Импортируемая марка
	Public Property Import() As Boolean
		Get
			Return c_cmkImport
		End Get
		Set(ByVal value As Boolean)
			If c_cmkImport <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkImport")
				c_cmkImport = value
			End If
		End Set
	End Property

	'cmkUpdated - Дата последнего обновления
	Public Property Updated() As Date
		Get
			Return c_cmkUpdated
		End Get
		Set(ByVal value As Date)
			If c_cmkUpdated <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkUpdated")
				c_cmkUpdated = value
			End If
		End Set
	End Property

	'cmkEx - Расширенный XML
	Public Property Ex() As System.Xml.XmlDocument
		Get
			Return c_cmkEx
		End Get
		Set(ByVal value As System.Xml.XmlDocument)
			' Compares serialized content, so a different document instance with identical XML is
			' not stored and raises no event.
			If c_cmkEx.InnerXml <> value.InnerXml Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkEx")
				c_cmkEx = value
			End If
		End Set
	End Property

	''' <summary>
	''' Edits the document in place, creating the element on first use; it neither sets Changed nor
	''' raises IsChanged.
	''' </summary>
	Public Sub SetEx(name As String, value As String)
		If c_cmkEx("data")(name) Is Nothing Then
			c_cmkEx("data").AppendChild(c_cmkEx.CreateElement(name))
		End If
		c_cmkEx("data")(name).InnerText = value
	End Sub

	''' <summary>
	''' Has no declared return type, so it returns Object; for example, GetEx("x", "0") returns "0"
	''' when the data root has no x child.
	''' </summary>
	Public Function GetEx(name As String, Optional def As String = "")
		If c_cmkEx("data")(name) Is Nothing Then
			Return def
		Else
			Return c_cmkEx("data")(name).InnerText
		End If
	End Function

	'cmkCostPack - Стоимость упаковки
	Public Property CostPack() As Integer
		Get
			Return c_cmkCostPack
		End Get
		Set(ByVal value As Integer)
			If c_cmkCostPack <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkCostPack")
				c_cmkCostPack = value
			End If
		End Set
	End Property

	'cmkAuthor - Автор
	Public Property Author() As String
		Get
			Return c_cmkAuthor
		End Get
		Set(ByVal value As String)
			If c_cmkAuthor <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkAuthor")
				c_cmkAuthor = value
			End If
		End Set
	End Property

	'cmkOwn - Собственная запись
	Public Property Own() As Boolean
		Get
			Return c_cmkOwn
		End Get
		Set(ByVal value As Boolean)
			If c_cmkOwn <> value Then
				If Not c_Loading Then c_Changed = True : RaiseEvent IsChanged(Me, "cmkOwn")
				c_cmkOwn = value
			End If
		End Set
	End Property

	'***********************************************************************************
	'Подгрузка данных из источника
	'***********************************************************************************

	Private Sub LoadInfo(reader As soldaro.services.SessionReader)
		' Writes the fields directly instead of through the setters, so loading raises no
		' IsChanged events.
		c_cmkID = reader("cmkID")
		c_cmkGUID = reader("cmkGUID")
		c_cmkTitle = reader("cmkTitle")
		c_cmkImport = reader("cmkImport")
		c_cmkUpdated = reader("cmkUpdated")
		c_cmkEx = New System.Xml.XmlDocument
		c_cmkEx.LoadXml(reader("cmkEx"))
		' A null cost leaves the field unchanged, which is 0 on a newly built object.
		If Not IsDBNull(reader("cmkCostPack")) Then c_cmkCostPack = reader("cmkCostPack")
		c_cmkAuthor = reader("cmkAuthor")
		c_cmkOwn = reader("cmkOwn")
		c_Loading = False
	End Sub

	Public Sub New(reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub

	Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
		If id = 0 Then
			c_IsNew = True
			c_cmkEx = New System.Xml.XmlDocument
			c_cmkEx.LoadXml("<data />")
		Else
			Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [CarMarks] WHERE cmkID = " & id, False, connection)
			' When no row matches, the fields keep their defaults and the object never leaves the
			' loading state.
			If reader.Read() Then LoadInfo(reader)
			reader.Close()
		End If
	End Sub

	Public Sub Reload()
		If Me.IsNew Then Exit Sub
		Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [CarMarks] WHERE cmkID = " & c_cmkID, False, Nothing)
		' Overwrites unsaved edits with the stored row, but LoadInfo does not reset c_Changed, so
		' Changed keeps its earlier value.
		If reader.Read() Then LoadInfo(reader)
		reader.Close()
	End Sub

	Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
		Dim SQL As String = SaveSQL()

		If c_IsNew Then
			' The scalar is the result of the leading SELECT dbo.car_MarkID() in the batch from
			' SaveSQL; success is judged only by Session.LastException being Nothing.
			c_cmkID = Session.ExecuteScalar(SQL, False, connection)
			If Session.LastException Is Nothing Then
				' Ending the loading state here is what lets later setter calls mark the object
				' changed.
				c_IsNew = False : c_Loading = False : c_Changed = False : RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			Session.Execute(SQL, False, connection)
			If Session.LastException Is Nothing Then
				c_Changed = False : RaiseEvent ObjectSaved(Me)
				Return True
			Else
				Return False
			End If
		End If
	End Function

	Public Function SaveSQL() As String
		Dim SQL As New soldaro.services.SQL.classSQLCollection

		With SQL
			.Add("cmkGUID", c_cmkGUID, False)
			.Add("cmkTitle", c_cmkTitle, False)
			.Add("cmkImport", c_cmkImport, False)
			' Server expressions are passed with True as the third argument, while stored values
			' use False.
			.Add("cmkUpdated", "getdate()", True)
			.Add("cmkEx", c_cmkEx.InnerXml, False)
			' Costs of zero or less are sent as Nothing; for example, 0 gives Nothing and 150
			' gives 150.
			If c_cmkCostPack > 0 Then
				.Add("cmkCostPack", c_cmkCostPack, False)
			Else
				.Add("cmkCostPack", Nothing, False)
			End If
			.Add("cmkAuthor", "suser_sname()", True)
			.Add("cmkOwn", c_cmkOwn, False)
		End With

		Dim SQLText As String = "" : If c_IsNew Then
			' A new row gets its cmkID from the same database function whose value the leading
			' SELECT returns to Save.
			SQL.Add("cmkID", "dbo.car_MarkID()", True)
			SQLText = "SELECT dbo.car_MarkID()" & vbNewLine &
					  "INSERT INTO [CarMarks]" & SQL.InsertData
		Else
			' The row is found by the current c_cmkID, which the ID setter can change before
			' saving.
			SQLText = "UPDATE [CarMarks]" & SQL.UpdateData & " WHERE cmkID = " & c_cmkID
		End If

		Return SQLText
	End Function

End Class
