' Maps one row of the DirectMoney table to an editable object. An instance is built in one of
' three ways: from a reader already positioned on a row, from an id that is then queried, or with
' id 0 as a new record. LoadInfo copies columns straight into the fields, so loading raises no
' events. After loading, property setters mark the object Changed and raise IsChanged. Save gets
' an INSERT or UPDATE from SaveSQL according to IsNew and runs it through publicdata.Session. When
' Session.LastException is null, Save clears the flags and raises ObjectCreated or ObjectSaved.
Imports System.Data.SqlClient
Imports soldaro.services, soldaro.services.SQL
Imports soldaro.pos

Public Class DirectMoney

    #Region "VARIABLES"
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so the setters neither flag changes nor raise IsChanged
    ''' during loading. A record built with an id that matches no row never leaves
    ''' this state.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter that receives a different value after loading; cleared only by a
    ''' successful Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for objects built with id 0. SaveSQL uses it to choose between INSERT and UPDATE,
    ''' and it is cleared once the INSERT succeeds.
    ''' </summary>
    Private c_IsNew As Boolean = False

    ''' <summary>
    ''' ID
    ''' </summary>
    Private c_dimID As Integer
    ''' <summary>
    ''' GUID
    ''' </summary>
    Private c_dimGUID As Guid = Guid.newGuid

    ''' <summary>
    ''' IDREF - 
    ''' </summary>
    Private c_dimLink As Guid = CType(Nothing, Guid)
    Private c_dimEntry As Integer = 0
    Private c_dimSumm As Double = 0
    ''' <summary>
    ''' Defaults to the current manager's UID at construction; LoadInfo overwrites it for stored
    ''' rows.
    ''' </summary>
    Private c_dimAuthor As String = soldaro.pos.ManagersService.CurrentManager.UID
    ''' <summary>
    ''' Local time of construction; a loaded row replaces it with its stored dimCreated.
    ''' </summary>
    Private c_dimCreated As DateTime = Now
    Private c_dimComment As String = ""
    Private c_dimManual As Boolean = False
    #End Region

    #Region "EVENTS"
    ' Событие, которое вызывается при изменении значения таблицы 
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    ' Событие, которое вызывается при сохранении новой записи в таблицу 
    Public Event ObjectCreated(ByVal sender As Object)
    ' Событие, которое вызывается при сохранении существующей записи в таблицу
    Public Event ObjectSaved(ByVal sender As Object)
    #End Region

    #Region "PROPERTIES"
    ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    ReadOnly Property ID() As Integer
        Get
            Return c_dimID
        End Get
    End Property

    ''' <summary>
    ''' dimGUID
    ''' </summary>
    Public Property GUID() As Guid
        Get
            Return c_dimGUID
        End Get
        Set(ByVal value As Guid)
            ' An equal value is ignored entirely, so assigning the current value neither marks the
            ' object changed nor raises IsChanged.
            If c_dimGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    ' The event fires before the field is assigned, so a handler reading the
                    ' property still sees the old value. The reported name is the column name, not
                    ' the property name, in every setter.
                    RaiseEvent IsChanged(Me, "dimGUID")
                End If
                c_dimGUID = value
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_dimLink
        End Get
        Set(ByVal value As Guid)
            If c_dimLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "dimLink")
                End If
                c_dimLink = value
            End If
        End Set
    End Property

    Public Property Entry() As Integer
        Get
            Return c_dimEntry
        End Get
        Set(ByVal value As Integer)
            If c_dimEntry <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimEntry")
                End If
                c_dimEntry = value
            End If
        End Set
    End Property

    Public Property Summ() As Double
        Get
            Return c_dimSumm
        End Get
        Set(ByVal value As Double)
            If c_dimSumm <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimSumm")
                End If
                c_dimSumm = value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_dimAuthor
        End Get
        Set(ByVal value As String)
            If c_dimAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimAuthor")
                End If
                c_dimAuthor = value
            End If
        End Set
    End Property

    Public Property Created() As DateTime
        Get
            Return c_dimCreated
        End Get
        Set(ByVal value As DateTime)
            If c_dimCreated <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimCreated")
                End If
                c_dimCreated = value
            End If
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return c_dimComment
        End Get
        Set(ByVal value As String)
            If c_dimComment <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimComment")
                End If
                c_dimComment = value
            End If
        End Set
    End Property

    Public Property Manual() As Boolean
        Get
            Return c_dimManual
        End Get
        Set(ByVal value As Boolean)
            If c_dimManual <> value Then
                If Not c_Loading Then
                    c_Changed = true
                    RaiseEvent IsChanged(Me, "dimManual")
                End If
                c_dimManual = value
            End If
        End Set
    End Property
    #End Region


	#Region "CONSTRUCTOR"
	''' <summary>
	''' Writes the fields directly rather than through the properties, so no IsChanged fires and
	''' Changed is not set. Every column except dimLink is cast without a DBNull check, so those
	''' columns must hold values.
	''' </summary>
	Private Sub LoadInfo(ByVal reader As SessionReader)
		Me.c_dimID = CType(reader("dimID"), Integer)
		Me.c_dimGUID = reader("dimGUID")
		' dimLink may be NULL in the table; in that case the field keeps its initial default.
		If Not IsDBNull(reader("dimLink")) Then Me.c_dimLink = reader("dimLink")
		Me.c_dimEntry = CType(reader("dimEntry"), Integer)
		Me.c_dimSumm = CType(reader("dimSumm"), Double)
		Me.c_dimAuthor = CType(reader("dimAuthor"), String)
		Me.c_dimCreated = CType(reader("dimCreated"), DateTime)
		Me.c_dimComment = CType(reader("dimComment"), String)
		Me.c_dimManual = CType(reader("dimManual"), Boolean)

		' конец загрузки
		c_Loading = False
	End Sub

	''' <summary>
	''' For callers that have already read the row. IsNew stays False, so a later Save issues an
	''' UPDATE.
	''' </summary>
	Public Sub New(ByVal reader As SessionReader)
		Me.LoadInfo(reader)
	End Sub

	Public Sub New( _
		Optional ByVal id As Integer = 0,
		Optional ByVal connection As SqlConnection = Nothing)
		' класс создается, загружая информацию из базы данных
		If id = 0 Then
			' A new record has no row to load, so loading ends here and later property assignments
			' count as changes.
			c_IsNew = True
			c_Loading = False
		Else
			' For id 42 the query ends with "WHERE dimID = 42". The optional connection is handed
			' on to the session.
			Dim reader As SessionReader = publicdata.Session.ExecuteReader("SELECT * FROM [DirectMoney] WHERE dimID = " & id, False, connection)
			Try
				If reader.Read Then Me.LoadInfo(reader)
			Finally
				' Closing in Finally releases the reader even when LoadInfo throws on a bad
				' column.
				reader.Close()
			End Try
		End If
	End Sub


	Public Sub Reload()
		' A new record has no stored row and still has ID 0, so there is nothing to query.
		If Me.IsNew Then Exit Sub

		' Passes no connection, unlike the constructor and Save.
		Dim reader As SessionReader = publicdata.Session.ExecuteReader("SELECT * FROM [DirectMoney] WHERE dimID = " & Me.c_dimID, False, Nothing)
		Try
			If reader.Read Then Me.LoadInfo(reader)
		Finally
			reader.Close()
		End Try
	End Sub

	Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
		' The statement is built before any flag changes, because SaveSQL reads c_IsNew to choose
		' INSERT or UPDATE.
		Dim sql As String = Me.SaveSQL

		If Me.c_IsNew Then
			' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new row's dimID,
			' which later UPDATEs target.
			Me.c_dimID = CType(publicdata.Session.ExecuteScalar(sql, False, connection), Integer)
			' Success is judged by the session's LastException, not by an exception here. On
			' failure IsNew and Changed stay as they were, so the same object can be saved again.
			If publicdata.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			publicdata.Session.Execute(sql, False, connection)
			If publicdata.Session.LastException Is Nothing Then
				c_Changed = False
				RaiseEvent ObjectSaved(Me)
				Return True
			Else
				Return False
			End If
		End If
	End Function

	''' <summary>
	''' Returns the statement text without executing it. The same eight columns, all but dimID, go
	''' into both the INSERT and the UPDATE.
	''' </summary>
	Public Function SaveSQL() As String
		Dim sqlCMD As New classSQLCollection
		With sqlCMD
			.Add("dimGUID", Me.c_dimGUID, False)
			.Add("dimLink", Me.c_dimLink, False)
			.Add("dimEntry", Me.c_dimEntry, False)
			.Add("dimSumm", Me.c_dimSumm, False)
			.Add("dimAuthor", Me.c_dimAuthor, False)
			.Add("dimCreated", Me.c_dimCreated, False)
			.Add("dimComment", Me.c_dimComment, False)
			.Add("dimManual", Me.c_dimManual, False)
		End With

		Dim sql As String = ""

		If Me.c_IsNew Then
			sql = "INSERT INTO [DirectMoney]" & sqlCMD.InsertData & " SELECT @@IDENTITY"
		Else
			' For a record with ID 42 this gives "UPDATE [DirectMoney]", then the collection's
			' update text, then " WHERE dimID = 42".
			sql = "UPDATE [DirectMoney]" & sqlCMD.UpdateData & " WHERE dimID = " & Me.c_dimID

		End If

		Return sql
	End Function
	#End Region

End Class
