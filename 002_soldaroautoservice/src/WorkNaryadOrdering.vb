' Maps one row of the WorkNaryadOrdering table to an object that tracks its own edits.
' Constructors either mark an instance as new (id 0) or fill it from a row through LoadInfo.
' LoadInfo also ends the loading phase, so later property setters set Changed and raise IsChanged.
' Save builds an INSERT or UPDATE through SaveSQL and runs it on the shared PublicData.Session. It
' judges success by the session's LastException, then clears Changed and raises ObjectCreated or
' ObjectSaved. Edit passes the instance to a form.
Imports System.Data.SqlClient
Imports soldaro.services


Public Class WorkNaryadOrdering

#Region "Events"

	Public Event IsChanged(sender As Object, prop As String)

	Public Event ObjectCreated(sender As Object)

	Public Event ObjectSaved(sender As Object)
#End Region

#Region "Fields"

	''' <summary>
	''' Stays True until LoadInfo runs, and while True the setters store values without flagging a
	''' change. An instance built with id 0 never calls LoadInfo, so its edits never set Changed or
	''' raise IsChanged.
	''' </summary>
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False


    Private c_worID As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID, and LoadInfo replaces it for stored rows.
    ''' </summary>
    Private c_worGUID As Guid = Guid.NewGuid
    Private c_worNaryad As Integer
    Private c_worPosition As Integer = 1
    Private c_worTitle As String = ""
    ''' <summary>
    ''' Nothing for a Date is DateTime.MinValue. LoadInfo uses that value for NULL columns, and
    ''' SaveSQL sends it unchanged.
    ''' </summary>
    Private c_worBegin As Date = Nothing
    Private c_worEnds As Date = Nothing
    Private c_worWeb As Boolean = True

#End Region

#Region "Properties"

' Read only properties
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
			Return c_worID
		End Get
    End Property

    ' GUID
    Public Property GUID() As Guid
        Get
            Return c_worGUID
        End Get
        Set(ByVal value As Guid)
            ' Every setter follows this pattern: it acts only on a real change and raises
            ' IsChanged before assigning, so a handler that reads the property still sees the old
            ' value.
            If c_worGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worGUID")
                End If

                c_worGUID = value
            End If
        End Set
    End Property

    ' Naryad
    Public Property Naryad() As Integer
        Get
            Return c_worNaryad
        End Get
        Set(ByVal value As Integer)
            If c_worNaryad <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worNaryad")
                End If

                c_worNaryad = value
            End If
        End Set
    End Property

    ' Position
    Public Property Position() As Integer
        Get
            Return c_worPosition
        End Get
        Set(ByVal value As Integer)
            If c_worPosition <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worPosition")
                End If

                c_worPosition = value
            End If
        End Set
    End Property

    ' Title
    Public Property Title() As String
        Get
            Return c_worTitle
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not counted as a change.
            If c_worTitle <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worTitle")
                End If

                c_worTitle = value
            End If
        End Set
    End Property

    ' Begin
    Public Property Begin() As Date
        Get
            Return c_worBegin
        End Get
        Set(ByVal value As Date)
            If c_worBegin <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worBegin")
                End If

                c_worBegin = value
            End If
        End Set
    End Property

    ' Ends
    Public Property Ends() As Date
        Get
            Return c_worEnds
        End Get
        Set(ByVal value As Date)
            If c_worEnds <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worEnds")
                End If

                c_worEnds = value
            End If
        End Set
    End Property

    ' Web
    Public Property Web() As Boolean
        Get
            Return c_worWeb
        End Get
        Set(ByVal value As Boolean)
            If c_worWeb <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "worWeb")
                End If

                c_worWeb = value
            End If
        End Set
    End Property

    ' Load object internal info
	Private Sub LoadInfo(ByVal reader As SessionReader)
        ' Values are assigned by implicit conversion. Only worBegin and worEnds are checked for
        ' DBNull, so a NULL in another column fails the conversion.
        c_worID = reader("worID")
        c_worGUID = reader("worGUID")
        c_worNaryad = reader("worNaryad")
        c_worPosition = reader("worPosition")
        c_worTitle = reader("worTitle")
        If IsDBNull(reader("worBegin")) = False Then c_worBegin = reader("worBegin") Else c_worBegin = Nothing
        If IsDBNull(reader("worEnds")) = False Then c_worEnds = reader("worEnds") Else c_worEnds = Nothing
        c_worWeb = reader("worWeb")

		' From here on, setters report changes.
		c_Loading = False
	End Sub

#End Region

#Region "Creators and destructors"

    ' Create object by id
	Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' Id 0 means a row not yet stored, so nothing is queried.
        If id = 0 Then
            c_IsNew = True
            Return
        End If

        ' If no row matches, the fields keep their defaults, IsNew stays False and the loading
        ' phase never ends.
        Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadOrdering] WHERE worID = {0}", id),, connection)

        If reader.Read Then
            LoadInfo(reader)
        End If

        reader.Close()
    End Sub

    ' Create object by reader
	Public Sub New(ByVal reader As SessionReader)
        ' The reader must already be positioned on a row, and the caller keeps ownership of it,
        ' including closing it.
        LoadInfo(reader)
    End Sub

	Public Sub Reload()
		' A new object has no row to read back.
		If IsNew Then Return

		Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadOrdering] WHERE worID = {0}", c_worID))

		If reader.Read Then
			LoadInfo(reader)
        End If

        reader.Close()
    End Sub

	Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

		If c_IsNew Then
			' The batch's scalar result is the new identity and becomes the ID. Success is judged
			' by the session's LastException, not by this return value.
			c_worID = PublicData.Session.ExecuteScalar(sql,, connection)
			If PublicData.Session.LastException Is Nothing Then
				c_IsNew = False
				c_Changed = False
				RaiseEvent ObjectCreated(Me)
				Return True
			Else
				Return False
			End If
		Else
			' On failure Changed stays True and no event is raised.
			PublicData.Session.Execute(sql,, connection)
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
	''' worID is not added to the collection; it appears only in the UPDATE's WHERE clause.
	''' </summary>
	Public Function SaveSQL() As String
        Dim sqlData As New SQL.classSQLCollection

        With sqlData
            .Add("worGUID", c_worGUID)
            .Add("worNaryad", c_worNaryad)
            .Add("worPosition", c_worPosition)
            .Add("worTitle", c_worTitle)
            .Add("worBegin", c_worBegin)
            .Add("worEnds", c_worEnds)
            .Add("worWeb", c_worWeb)
        End With

        Dim sql As String = ""

        If c_IsNew Then
            ' For a new object this gives "INSERT INTO [WorkNaryadOrdering]" followed by the
            ' InsertData text and " SELECT @@IDENTITY". One batch both inserts the row and returns
            ' its identity for Save.
            sql = String.Format("INSERT INTO [WorkNaryadOrdering]{0} SELECT @@IDENTITY", sqlData.InsertData)
        Else
            ' For example, with worID 42 the statement ends "WHERE worID = 42", so only that row
            ' is updated.
            sql = String.Format("UPDATE [WorkNaryadOrdering]{0} WHERE worID = {1}", sqlData.UpdateData, c_worID)
        End If

        Return sql
    End Function

#End Region

#Region "Edit"
	Public Function Edit() As Boolean
		Dim f As New frmWorkNaryadOrdering()

		' Returns whatever the form's Edit reports for this instance.
		Return f.Edit(Me)
	End Function
#End Region
End Class
