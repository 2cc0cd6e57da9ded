' Data object for one row of the WorkNaryadRequests table, linked to a work order through
' NaryadID. Each property setter ignores an unchanged value. Otherwise, outside loading, it sets
' Changed and raises IsChanged with the column name. Values come in through LoadInfo, from a
' reader passed in or from a query by ID. Save uses SaveSQL to insert when IsNew and to update
' otherwise, then clears Changed and raises ObjectCreated or ObjectSaved only when the session
' reports no exception.
Imports soldaro.pos
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Windows.Forms.DataVisualization.Charting
Imports DevExpress.XtraWizard
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports soldaro.device.client

'Заявка на работу со склада
Public Class WorkNaryadRequests
	''' <summary>
	''' Starts True so that setting fields while loading does not count as an edit. LoadInfo
	''' clears it, and the id constructor clears it even when LoadInfo does not run.
	''' </summary>
	Private c_Loading As Boolean = True 'идет загрузка
	''' <summary>
	''' Set by any setter that changes a value after loading. It is cleared only by a successful
	''' Save or by a Reload that finds the row.
	''' </summary>
	Private c_Changed As Boolean = False 'были ли изменения
	''' <summary>
	''' True only when the id constructor got 0. A successful Save clears it, so later saves update
	''' instead of insert.
	''' </summary>
	Private c_IsNew As Boolean = False 'новая ли запись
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


	Private c_wrqID As Integer 'ID
	Public ReadOnly Property ID As Integer
		Get
			Return c_wrqID
		End Get
	End Property

	''' <summary>
	''' Each new object gets a fresh GUID; LoadInfo overwrites it with the stored one.
	''' </summary>
	Private c_wrqGUID As Guid = Guid.NewGuid
	''' <summary> GUID </summary>
	Public Property GUID As Guid
		Get
			Return c_wrqGUID
		End Get
		Set(value As Guid)
			' Assigning the same value does nothing. A different value marks the object changed
			' and raises IsChanged, except while c_Loading is True. The setters below follow the
			' same pattern.
			If c_wrqGUID <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqGUID")
				End If
				c_wrqGUID = value
			End If
		End Set
	End Property


	Private c_wrqNaryadID As Integer 'Ссылка на наряд
	''' <summary> Ссылка на наряд </summary>
	Public Property NaryadID() As Integer
		Get
			Return c_wrqNaryadID
		End Get
		Set(ByVal value As Integer)
			If Not c_wrqNaryadID = value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqNaryadID")
				End If
				c_wrqNaryadID = value
			End If
		End Set
	End Property

	Private c_wrqCreateDate As Date 'Дата создания наряда
	''' <summary> Дата создания наряда </summary>
	Public Property CreateDate() As Date
		Get
			Return c_wrqCreateDate
		End Get
		Set(ByVal value As Date)
			If c_wrqCreateDate <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqCreateDate")
				End If
				c_wrqCreateDate = value
			End If
		End Set
	End Property

	Private c_wrqAuthor As String 'Создатель
	''' <summary> Создатель </summary>
	Public Property Author() As String
		Get
			Return c_wrqAuthor
		End Get
		Set(ByVal value As String)
			' VB string comparison treats Nothing and an empty string as equal, so switching
			' between them is not counted as a change.
			If c_wrqAuthor <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqAuthor")
				End If
				c_wrqAuthor = value
			End If
		End Set
	End Property

	Private c_wrqMemo As String = "" 'Примечание
	''' <summary> Примечание </summary>
	Public Property Memo() As String
		Get
			Return c_wrqMemo
		End Get
		Set(ByVal value As String)
			If c_wrqMemo <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqMemo")
				End If
				c_wrqMemo = value
			End If
		End Set
	End Property

	''' <summary>
	''' Evaluated at construction, so a new request starts with the current manager's UID as master.
	''' LoadInfo replaces it for stored rows.
	''' </summary>
	Private c_wrqMaster As String = ManagersService.CurrentManager.UID 'Мастер
	''' <summary> Мастер </summary>
	Public Property Master() As String
		Get
			Return c_wrqMaster
		End Get
		Set(ByVal value As String)
			If c_wrqMaster <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqMaster")
				End If
				c_wrqMaster = value
			End If
		End Set
	End Property

	Private c_wrqFeedback As String = "" 'Обратная связь
	''' <summary> Обратная связь </summary>
	Public Property Feedback() As String
		Get
			Return c_wrqFeedback
		End Get
		Set(ByVal value As String)
			If c_wrqFeedback <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqFeedback")
				End If
				c_wrqFeedback = value
			End If
		End Set
	End Property

	''' <summary>
	''' Nothing here is the default Date value, which SaveSQL treats as no feedback at all.
	''' </summary>
	Private c_wrqFeedbackDate As Date = Nothing 'Дата обратной связи
	''' <summary> Дата обратной связи </summary>
	Public Property FeedbackDate() As Date
		Get
			Return c_wrqFeedbackDate
		End Get
		Set(ByVal value As Date)
			If c_wrqFeedbackDate <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqFeedbackDate")
				End If
				c_wrqFeedbackDate = value
			End If
		End Set
	End Property


	Private c_wrqLocked As Boolean = False 'Безвозвратно закрыто
	''' <summary> Безвозвратно закрыто </summary>
	Public Property Locked() As Boolean
		Get
			Return c_wrqLocked
		End Get
		Set(ByVal value As Boolean)
			If Not c_wrqLocked = value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqLocked")
				End If
				c_wrqLocked = value
			End If
		End Set
	End Property


	''' <summary>
	''' Nothing is Guid.Empty, which SaveSQL writes as NULL.
	''' </summary>
	Private c_wrqLink As Guid = Nothing 'Связь с заказчиком 
	''' <summary> Связь с заказчиком  </summary>
	Public Property Link() As Guid
		Get
			Return c_wrqLink
		End Get
		Set(ByVal value As Guid)
			If c_wrqLink <> value Then
				If Not c_Loading Then
					c_Changed = True
					RaiseEvent IsChanged(Me, "wrqLink")
				End If
				c_wrqLink = value
			End If
		End Set
	End Property


	''' <summary>
	''' Writes straight into the backing fields, bypassing the setters, so no IsChanged events fire
	''' and Changed is untouched. The three nullable columns fall back to Nothing on DBNull.
	''' </summary>
	Private Sub LoadInfo(ByVal reader As SessionReader)
		c_wrqID = reader("wrqID")
		c_wrqGUID = reader("wrqGUID")
		c_wrqNaryadID = reader("wrqNaryadID")
		c_wrqCreateDate = reader("wrqCreateDate")
		c_wrqAuthor = reader("wrqAuthor")
		c_wrqMemo = reader("wrqMemo")
		c_wrqMaster = reader("wrqMaster")
		c_wrqLocked = reader("wrqLocked")
		If Not IsDBNull(reader("wrqFeedback")) Then c_wrqFeedback = reader("wrqFeedback") Else c_wrqFeedback = Nothing
		If Not IsDBNull(reader("wrqFeedbackDate")) Then c_wrqFeedbackDate = reader("wrqFeedbackDate") Else c_wrqFeedbackDate = Nothing
		If Not IsDBNull(reader("wrqLink")) Then c_wrqLink = reader("wrqLink") Else c_wrqLink = Nothing
		c_Loading = False
	End Sub

	''' <summary>Создает объект</summary>
	''' <param name="reader">поток данных из хранимой процедуры</param>
	Sub New(reader As SessionReader)
		' The reader must already be on a row. Only the current row is read, and the reader is not
		' closed here.
		LoadInfo(reader)
	End Sub
	''' <summary>Создает объект</summary>
	''' <param name="id">Идентификатор объекта</param>
	Sub New(id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
		' Id 0 means a new, unsaved request. For any other id with no matching row, the object
		' keeps its defaults with IsNew False.
		If id = 0 Then
			c_IsNew = True
		Else
			Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadRequests] WHERE wrqID = {0}", id), False, connection)
			If reader.Read Then LoadInfo(reader)
			reader.Close()
		End If
		c_Loading = False
	End Sub

	''' <summary>Перечитывает свойства объекта</summary>
	Public Sub Reload()
		' A new object has no row yet, so there is nothing to reread.
		If IsNew Then Return
		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadRequests] WHERE wrqID = {0}", c_wrqID), False, Nothing)
		' Reloading clears Changed once the stored values are read.
		If reader.Read Then
			LoadInfo(reader)
			c_Changed = False
		End If
		' A missing row leaves the fields and Changed as they were; the reader is closed either
		' way.
		reader.Close()
	End Sub

	''' <summary>Сохраняет объект</summary>
	Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
		Dim sql As String = SaveSQL()
		If c_IsNew Then
			' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new wrqID.
			' Success is judged by the session's LastException, not by a thrown exception.
			c_wrqID = CInt(PublicData.Session.ExecuteScalar(sql, False, connection))
			' On failure IsNew and Changed keep their values, so a later Save attempts the insert
			' again.
			If PublicData.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			' On failure Changed stays True and ObjectSaved is not raised.
			PublicData.Session.Execute(sql, False, connection)
			If PublicData.Session.LastException Is Nothing Then
				c_Changed = False
				RaiseEvent ObjectSaved(Me)
				Return True
			Else
				Return False
			End If
		End If
	End Function
	''' <summary>Сохраняет объект</summary>
	Public Function SaveSQL() As String
		' Only these columns are written. wrqID, wrqAuthor and wrqCreateDate are left out, so an
		' insert leaves them to the table and an update keeps their stored values.
		Dim q As New classSQLCollection
		With q
			.Add("wrqGUID", c_wrqGUID, False)
			.Add("wrqNaryadID", c_wrqNaryadID, False)
			.Add("wrqMemo", c_wrqMemo, False)
			.Add("wrqMaster", c_wrqMaster, False)
			' Feedback text is saved only together with a date. For example, Feedback "ok" with no
			' FeedbackDate is written as NULL for both columns.
			If c_wrqFeedbackDate = Nothing Then
				.Add("wrqFeedback", Nothing, False)
				.Add("wrqFeedbackDate", Nothing, False)
			Else
				.Add("wrqFeedback", c_wrqFeedback, False)
				.Add("wrqFeedbackDate", c_wrqFeedbackDate, False)
			End If
			' Guid.Empty goes to the table as NULL, matching LoadInfo's mapping of DBNull back to
			' Nothing.
			If c_wrqLink = Nothing Then
				.Add("wrqLink", Nothing, False)
			Else
				.Add("wrqLink", c_wrqLink, False)
			End If
			.Add("wrqLocked", c_wrqLocked, False)
		End With
		Dim sql As String = ""
		If c_IsNew Then
			sql = String.Format("INSERT INTO [WorkNaryadRequests]{0} SELECT @@IDENTITY", q.InsertData)
		Else
			' The id is formatted into the statement, so the update targets the row this object
			' was loaded from or created as.
			sql = String.Format("UPDATE [WorkNaryadRequests]{0} WHERE wrqID = {1}", q.UpdateData, c_wrqID)
		End If
		Return sql
	End Function

	''' <summary>
	''' Opens a frmWorkNaryadRequest on this object and returns the form's result.
	''' </summary>
	Public Function Edit() As Boolean
		Dim f As New frmWorkNaryadRequest()
		Edit = f.Edit(Me)
	End Function


End Class
