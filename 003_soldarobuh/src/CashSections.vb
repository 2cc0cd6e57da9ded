Public Class CashSections
	''' <summary>
	''' True only when a constructor gets id 0 or an empty Guid; it makes Save and SaveSQL insert
	''' instead of update, and a successful insert clears it.
	''' </summary>
	Private c_IsNew As Boolean = False

	Private c_cshsID As Integer
	''' <summary>
	''' A new record gets a fresh Guid up front, so its insert already carries one; LoadInfo
	''' overwrites it for loaded rows.
	''' </summary>
	Private c_cshsGUID As Guid = Guid.NewGuid()
	Private c_cshsTitle As String
	Private c_cshsActive As Boolean
	Private c_cshsKKMID As Integer

	Public ReadOnly Property IsNew() As Boolean
		Get
			Return c_IsNew
		End Get
	End Property

	Public Overrides Function ToString() As String
		Return String.Format("{0} - {1}", c_cshsKKMID, c_cshsTitle)
	End Function

	Public ReadOnly Property ID() As Integer
		Get
			Return c_cshsID
		End Get
	End Property

	Public Property [GUID]() As Guid
		Get
			Return c_cshsGUID
		End Get
		Set(ByVal value As Guid)
			c_cshsGUID = value
		End Set
	End Property

	Public Property Title() As String
		Get
			Return c_cshsTitle
		End Get
		Set(ByVal value As String)
			c_cshsTitle = value
		End Set
	End Property

	Public Property Active() As Boolean
		Get
			Return c_cshsActive
		End Get
		Set(ByVal value As Boolean)
			c_cshsActive = value
		End Set
	End Property

	Public Property KKMID() As Integer
		Get
			Return c_cshsKKMID
		End Get
		Set(ByVal value As Integer)
			c_cshsKKMID = value
		End Set
	End Property


	''' <summary>
	''' Copies the row's columns by name into the fields, relying on implicit conversion of the
	''' reader values.
	''' </summary>
	Private Sub LoadInfo(reader As soldaro.services.SessionReader)
		c_cshsID = reader("cshsID")
		c_cshsGUID = reader("cshsGUID")
		c_cshsTitle = reader("cshsTitle")
		c_cshsActive = reader("cshsActive")
		c_cshsKKMID = reader("cshsKKMID")
	End Sub


	Public Sub New(reader As soldaro.services.SessionReader)
		LoadInfo(reader)
	End Sub


	Public Sub New(id As Integer)
		' An id of 0 marks a record not yet in the table; otherwise, if the query fails or finds
		' no row, the fields keep their defaults and IsNew stays False.
		If (id = 0) Then
			c_IsNew = True

		Else
			Database.Session.ExecuteReader(
			"SELECT * FROM [CashSections] WHERE cshsID = " & id,
			Sub(e)
				If (e.IsOk) Then
					If (e.Reader.Read()) Then
						Me.LoadInfo(e.Reader)
					End If
				End If
			End Sub, 60)
		End If
	End Sub

	Public Sub Reload()
		' A new record has no row to re-read, so Reload does nothing until Save has set its ID.
		If (Not IsNew) Then
			Database.Session.ExecuteReader(
				"SELECT * FROM [CashSections] WHERE cshsID = " & c_cshsID,
				Sub(e)
					If (e.IsOk) Then
						If (e.Reader.Read()) Then
							Me.LoadInfo(e.Reader)
						End If
					End If
				End Sub, 60)
		End If
	End Sub


	Public Sub New(id As Guid)
		' Comparing a Guid with Nothing tests for Guid.Empty.
		If (id = Nothing) Then
			c_IsNew = True
		Else
			Database.Session.ExecuteReader(
			"SELECT * FROM [CashSections] WHERE cshsGUID = '" & id.ToString() & "'",
			Sub(e)
				If (e.IsOk) Then
					If (e.Reader.Read()) Then
						Me.LoadInfo(e.Reader)
					End If
				End If
			End Sub, 60)
		End If
	End Sub

	Public Function Save() As Boolean
		Dim SQL As String = Me.SaveSQL()

		If (c_IsNew = True) Then
			' The identity select runs in the same batch as the insert, so the scalar result is
			' the new row's cshsID.
			c_cshsID = Database.Session.ExecuteScalar(SQL & " SELECT @@IDENTITY", False, Nothing)
			' Success is judged only by whether the session recorded an exception.
			If (Database.Session.LastException Is Nothing) Then
				c_IsNew = False
				Return True
			Else
				Return False
			End If
		Else
			Database.Session.Execute(SQL, False, Nothing)
			If (Database.Session.LastException Is Nothing) Then
				Return True
			Else
				Return False
			End If
		End If
	End Function

	Public Function SaveSQL() As String
		Dim SQL As New soldaro.services.SQL.classSQLCollection
		With SQL
			' cshsID is left out because the table assigns it; an update targets it through the
			' WHERE clause instead.
			.Add("cshsGUID", c_cshsGUID, False)
			.Add("cshsTitle", c_cshsTitle, False)
			.Add("cshsActive", c_cshsActive, False)
			.Add("cshsKKMID", c_cshsKKMID, False)
		End With

		Dim result As String = ""
		If (c_IsNew = True) Then
			result = "INSERT INTO [CashSections]" & SQL.InsertData()
		Else
			result = "UPDATE [CashSections]" & SQL.UpdateData() & " WHERE cshsID = " & c_cshsID
		End If

		Return result
	End Function

	''' <summary>
	''' Filled once on the first GetSections call and shared by every caller; Save does not add to
	''' or refresh it.
	''' </summary>
	Private Shared c_cache As List(Of CashSections)
	Public Shared Function GetSections() As List(Of CashSections)
		If (c_cache Is Nothing) Then
			c_cache = New List(Of CashSections)
			Database.Session.ExecuteReader(
				"select * from [dbo].[CashSections] order by [cshsKKMID]",
				Sub(e As soldaro.services.Session.ReaderArgs)
					If (e.IsOk) Then
						Do While (e.Read())
							c_cache.Add(New CashSections(e.Reader))
						Loop
					Else
						taa.ui.UI.Error(Database.Session.LastException, Nothing)
					End If
				End Sub, 60)
		End If

		Return c_cache
	End Function

	Public Shared Function GetSection(id As Integer) As CashSections
		' Linear search over the cache, so id 0 or an unknown id returns Nothing.
		For Each c In GetSections()
			If (c.ID = id) Then
				Return c
			End If
		Next

		Return Nothing
	End Function


End Class
