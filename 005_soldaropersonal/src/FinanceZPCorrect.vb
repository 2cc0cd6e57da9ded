' Holds one row of the FinanceZPCorrect table as an object that can be loaded, edited and saved.
' Constructors fill it from an open reader, from an integer ID or from a GUID, or leave it as a
' new record, and LoadInfo is the one place fields are read from a row. Setters record edits in
' Changed and raise IsChanged, but only after a load has cleared the loading flag. Save sends the
' SQL built by SaveSQL, inserting new records and updating stored ones, then raises ObjectCreated
' or ObjectSaved.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class FinanceZPCorrect
	''' <summary>
	''' Stays True until LoadInfo runs, and while it is True setters store values silently. An
	''' object built with id 0, or whose lookup found no row, therefore never sets Changed or raises
	''' IsChanged.
	''' </summary>
	Private c_Loading As Boolean = True
	Private c_Changed As Boolean = False
	Private c_IsNew As Boolean = False
	Private c_zpcID As Integer
	''' <summary>
	''' Every instance starts with a fresh GUID, which SaveSQL writes on insert. LoadInfo overwrites
	''' it for stored rows.
	''' </summary>
	Private c_zpcGUID As Guid = Guid.NewGuid
	Private c_zpcFix As Integer
	Private c_zpcComment As String
	''' <summary>
	''' Author and Created default to the current login and the construction time, but SaveSQL
	''' writes neither column.
	''' </summary>
	Private c_zpcAuthor As String = PublicData.Session.CurrentLogin.Login
	Private c_zpcCreated As Date = Now()
	Private c_zpcSum As Double
	Private c_zpcLocked As Boolean = False
	Private c_zpcIsPreout As Boolean = False
	Private c_zpcType As Integer = 0

	Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
	Public Event ObjectCreated(ByVal sender As Object)
	Public Event ObjectSaved(ByVal sender As Object)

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

    Public Property ID As Integer
        Get
            Return c_zpcID
        End Get
        Set(value As Integer)
            ' Every setter follows this pattern: an equal value exits at once, and after loading a
            ' different value sets Changed and raises IsChanged with the column name rather than
            ' the property name. For example, Sum going from 100 to 150 raises "zpcSum", while 100
            ' to 100 raises nothing.
            If c_zpcID = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcID")
			End If
            c_zpcID = value
        End Set
    End Property

    Public Property GUID As Guid
        Get
            Return c_zpcGUID
        End Get
        Set(value As Guid)
            If c_zpcGUID = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcGUID")
			End If
            c_zpcGUID = value
        End Set
    End Property

    Public Property Fix As Integer
        Get
            Return c_zpcFix
        End Get
        Set(value As Integer)
            If c_zpcFix = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcFix")
			End If
            c_zpcFix = value
        End Set
    End Property

    Public Property Comment As String
        Get
            Return c_zpcComment
        End Get
        Set(value As String)
            If c_zpcComment = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcComment")
			End If
            c_zpcComment = value
        End Set
    End Property

    Public Property Author As String
        Get
            Return c_zpcAuthor
        End Get
        Set(value As String)
            If c_zpcAuthor = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcAuthor")
			End If
            c_zpcAuthor = value
        End Set
    End Property

    Public Property Created As Date
        Get
            Return c_zpcCreated
        End Get
        Set(value As Date)
            If c_zpcCreated = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcCreated")
			End If
            c_zpcCreated = value
        End Set
    End Property

    Public Property [Sum] As Double
        Get
            Return c_zpcSum
        End Get
        Set(value As Double)
            If c_zpcSum = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcSum")
			End If
            c_zpcSum = value
        End Set
    End Property

    Public Property Locked As Boolean
        Get
            Return c_zpcLocked
        End Get
        Set(value As Boolean)
            If c_zpcLocked = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcLocked")
			End If
            c_zpcLocked = value
        End Set
    End Property

    Public Property IsPreout As Boolean
        Get
            Return c_zpcIsPreout
        End Get
        Set(value As Boolean)
            If c_zpcIsPreout = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcIsPreout")
			End If
            c_zpcIsPreout = value
        End Set
    End Property

    Public Property [Type] As Integer
        Get
            Return c_zpcType
        End Get
        Set(value As Integer)
            ' Like the other setters, Type marks the object changed and raises
            ' IsChanged when the value differs.
            If c_zpcType = value Then Exit Property
			If Not c_Loading Then
				c_Changed = True
				RaiseEvent IsChanged(Me, "zpcType")
			End If
            c_zpcType = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each column of the current reader row straight into the fields, bypassing the setters
    ''' so no change events fire. Only then does it clear c_Loading, so later edits are tracked.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_zpcID = reader("zpcID")
		c_zpcGUID = reader("zpcGUID")
		c_zpcFix = reader("zpcFix")
		c_zpcComment = reader("zpcComment")
		c_zpcAuthor = reader("zpcAuthor")
		c_zpcCreated = reader("zpcCreated")
		c_zpcSum = reader("zpcSum")
		c_zpcLocked = reader("zpcLocked")
		c_zpcIsPreout = reader("zpcIsPreout")
		c_zpcType = reader("zpcType")
        c_Loading = False
	End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
	End Sub

	''' <summary>
	''' An id of 0 marks a new record and any other id is looked up. If no row matches, the object
	''' keeps its defaults with IsNew False and c_Loading True.
	''' </summary>
	Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
		If id = 0 Then
            c_IsNew = True
        Else
            Dim reader = PublicData.Session.ExecuteReader("SELECT * FROM [FinanceZPCorrect] WHERE zpcID = " & id,, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

	Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
		' Nothing for a Guid is Guid.Empty, so an empty GUID marks a new record, as 0 does in the
		' integer constructor.
		If id = Nothing Then
            c_IsNew = True
        Else
            Dim reader = PublicData.Session.ExecuteReader("SELECT * FROM [FinanceZPCorrect] WHERE zpcGUID = '" & id.ToString() & "'",, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rereads the row by c_zpcID and replaces field values without raising events. Changed keeps
    ''' whatever value it had.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader = PublicData.Session.ExecuteReader("SELECT * FROM [FinanceZPCorrect] WHERE zpcID = " & c_zpcID,, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Runs the statement from SaveSQL on the given connection and treats a Nothing LastException
    ''' afterwards as success. Failure returns False and leaves IsNew and Changed as they were, with
    ''' no event raised.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim st = SaveSQL()
        If c_IsNew Then
            ' The insert ends with SELECT @@IDENTITY, so the scalar result becomes the new row's
            ' ID.
            c_zpcID = PublicData.Session.ExecuteScalar(st,, connection)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(st,, connection)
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
    ''' Writes only GUID, Fix, Comment, Sum, Locked, IsPreout and Type. ID, Author and Created are
    ''' left out, so changes to them are not saved.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim cols As New classSQLCollection
		With cols
			.Add("zpcGUID", c_zpcGUID)
			.Add("zpcFix", c_zpcFix)
			.Add("zpcComment", c_zpcComment)
			.Add("zpcSum", c_zpcSum)
			.Add("zpcLocked", c_zpcLocked)
			.Add("zpcIsPreout", c_zpcIsPreout)
			.Add("zpcType", c_zpcType)
		End With
        Dim st As String = ""
        ' IsNew picks the statement: INSERT for a record not yet saved, otherwise an UPDATE of the
        ' row with the current c_zpcID.
        If c_IsNew Then
            st = "INSERT INTO [FinanceZPCorrect]" & cols.InsertData & " SELECT @@IDENTITY"
        Else
            st = "UPDATE [FinanceZPCorrect]" & cols.UpdateData & " WHERE zpcID = " & c_zpcID
        End If
        Return st
    End Function
    
End Class
