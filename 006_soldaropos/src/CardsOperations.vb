' Represents one row of the CardsOperations table as an editable object. Constructors either load
' a row by numeric id or GUID through Session readers, or start a new record with defaults and an
' empty "<data />" extra-XML document. Property setters mark the object changed; SaveSQL turns the
' fields into an INSERT that returns the new identity or an UPDATE keyed by copID, and Save runs
' it and clears the flags on success. Complete and UnComplete raise a shared event so handlers can
' veto or add SQL, then run the collected statements, reload the row and raise CompletedChanged.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports System.Xml
Imports soldaro.services
Imports soldaro.services.SQL
Public Class CardsOperations
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by property setters only when the value actually differs; LoadInfo writes the backing
    ''' fields directly, so loading or Reload never sets it, and only a successful Save clears it.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only when a constructor receives id 0 or an empty Guid; a nonzero id that matches no
    ''' row leaves it False with ID still 0.
    ''' </summary>
    Private c_IsNew As Boolean = False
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
    ''' <summary>
    ''' Comes from the loaded row or from the identity returned by the insert in Save; stays 0 until
    ''' one of those happens.
    ''' </summary>
    Private c_copID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_copID
        End Get
    End Property
    Private c_copGUID As Guid
    Public Property GUID() As Guid
        Get
            Return c_copGUID
        End Get
        Set(ByVal Value As Guid)
            ' The equality check means assigning the current value does not mark the object
            ' changed; the other setters follow the same pattern.
            If c_copGUID = Value Then Return
            c_copGUID = Value
            c_Changed = True
        End Set
    End Property
    Public Delegate Sub OperationAcceptEventHandler(ByVal e As CardOperationArgs)
    ''' <summary>
    ''' Shared, so one handler sees completions of every instance; it can set Cancel, add Exceptions
    ''' to show the user, or add SQL statements that run before the completion stamp.
    ''' </summary>
    Public Shared Event OperationAccept As OperationAcceptEventHandler
    ''' <summary>
    ''' One instance is passed to every handler of a single raise, so all handlers share the same
    ''' Cancel flag, error list and SQL collection.
    ''' </summary>
    Public Class CardOperationArgs
        Public Operation As CardsOperations
        Public Card As Cards
        Public Cancel As Boolean = False
        Public Exceptions As New List(Of Exception)
        Public SQL As New StringCollection
    End Class
    Public Event CompletedChanged()
    Public Function Complete() As Boolean
        Dim args As New CardOperationArgs
        With args
            .Operation = Me
            ' Handlers receive a new Cards object built from this operation's Card number.
            .Card = New Cards(Card, Nothing)
        End With
        RaiseEvent OperationAccept(args)
        If args.Cancel = False Then
            ' The completion stamp is appended after any handler statements, so it runs last;
            ' getdate() takes the database server's clock, not the local one.
            args.SQL.Add("update [dbo].[CardsOperations] set copCompleted = getdate() where [copID] = " & ID)
            ' On failure the object is not reloaded, so Completed keeps its old value;
            ' Session.LastException is shown together with any handler errors.
            If Session.ExecuteCollection(args.SQL, False) Then
                Reload()
                RaiseEvent CompletedChanged()
                Return True
            Else
                args.Exceptions.Add(Session.LastException)
                frmCompleteErrors.ShowErrors(args.Exceptions)
            End If
        Else
            ' When cancelled nothing is executed, and the handlers' error list is shown even if it
            ' is empty.
            frmCompleteErrors.ShowErrors(args.Exceptions)
        End If
        Return False
    End Function
    ''' <summary>
    ''' Same contract as OperationAccept, but UnComplete reports no result to its caller.
    ''' </summary>
    Public Shared Event OperationUnAccept(ByVal e As CardOperationArgs)
    Public Sub UnComplete()
        Dim args As New CardOperationArgs
        With args
            .Operation = Me
            .Card = New Cards(Card, Nothing)
        End With
        RaiseEvent OperationUnAccept(args)
        If args.Cancel = False Then
            ' Clearing copCompleted to null makes Reload map it back to Nothing, i.e.
            ' Date.MinValue, in Completed.
            args.SQL.Add("update [dbo].[CardsOperations] set copCompleted = null where [copID] = " & ID)
            If Session.ExecuteCollection(args.SQL, False) Then
                Reload()
                RaiseEvent CompletedChanged()
            Else
                args.Exceptions.Add(Session.LastException)
                frmCompleteErrors.ShowErrors(args.Exceptions)
            End If
        Else
            frmCompleteErrors.ShowErrors(args.Exceptions)
        End If
    End Sub
    Public Function Edit() As Boolean
        ' Editing is delegated to the CardOperation definition that GetDefinition picks by Type.
        Return GetDefinition.Edit(Me)
    End Function
    Private c_copLink As Guid
    Public Property Link() As Guid
        Get
            Return c_copLink
        End Get
        Set(ByVal Value As Guid)
            If c_copLink = Value Then Return
            c_copLink = Value
            c_Changed = True
        End Set
    End Property
    Private c_copDate As Date
    Public Property [Date]() As Date
        Get
            Return c_copDate
        End Get
        Set(ByVal Value As Date)
            If c_copDate = Value Then Return
            c_copDate = Value
            c_Changed = True
        End Set
    End Property
    Private c_copType As Integer
    Public Property Type() As Integer
        Get
            Return c_copType
        End Get
        Set(ByVal Value As Integer)
            If c_copType = Value Then Return
            c_copType = Value
            c_Changed = True
        End Set
    End Property
    Private c_copCard As Integer
    Public Property [Card]() As Integer
        Get
            Return c_copCard
        End Get
        Set(ByVal Value As Integer)
            If c_copCard = Value Then Return
            c_copCard = Value
            c_Changed = True
        End Set
    End Property
    Private c_copSum As Double
    Public Property [Sum]() As Double
        Get
            Return c_copSum
        End Get
        Set(ByVal Value As Double)
            If c_copSum = Value Then Return
            c_copSum = Value
            c_Changed = True
        End Set
    End Property
    Private c_copDevision As Integer
    Public Property [Devision]() As Integer
        Get
            Return c_copDevision
        End Get
        Set(ByVal Value As Integer)
            If c_copDevision = Value Then Return
            c_copDevision = Value
            c_Changed = True
        End Set
    End Property
    Private c_copAuthor As String
    Public Property [Author]() As String
        Get
            Return c_copAuthor
        End Get
        Set(ByVal Value As String)
            If c_copAuthor = Value Then Return
            c_copAuthor = Value
            c_Changed = True
        End Set
    End Property
    Private c_copCreated As Date
    Public Property [Created]() As Date
        Get
            Return c_copCreated
        End Get
        Set(ByVal Value As Date)
            If c_copCreated = Value Then Return
            c_copCreated = Value
            c_Changed = True
        End Set
    End Property
    Private c_copEx As XmlDocument
    Public Property [Ex]() As XmlDocument
        Get
            Return c_copEx
        End Get
        Set(ByVal Value As XmlDocument)
            ' Compares markup, so assigning a different document with identical InnerXml is
            ' ignored; both the current and the new document must be non-null here.
            If c_copEx.InnerXml = Value.InnerXml Then Return
            c_copEx = Value
            c_Changed = True
        End Set
    End Property
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' Writes into the existing document instead of replacing it, so c_Changed is not set; Save
        ' still stores it because SaveSQL always writes copEx. Example: SetEx("phone", "5") on
        ' "<data />" gives "<data><phone>5</phone></data>".
        If c_copEx("data")(name) Is Nothing Then c_copEx("data").AppendChild(c_copEx.CreateElement(name))
        c_copEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when the element is absent; an existing empty element returns "".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If c_copEx("data")(name) Is Nothing Then Return def
        Return c_copEx("data")(name).InnerText
    End Function
    Private c_copCompleted As Date
    ''' <summary>
    ''' Nothing (Date.MinValue) means not completed; the value changes only through Complete or
    ''' UnComplete, via Reload.
    ''' </summary>
    Public ReadOnly Property [Completed]() As Date
        Get
            Return c_copCompleted
        End Get
    End Property
    Private c_copDescription As String
    Public Property [Description]() As String
        Get
            Return c_copDescription
        End Get
        Set(ByVal Value As String)
            ' Unlike the other setters, there is no equality check, so any assignment marks the
            ' object changed.
            c_copDescription = Value
            c_Changed = True
        End Set
    End Property
#Region "Create"
    ''' <summary>
    ''' Only copLink and copCompleted are checked for DBNull; every other column is assigned
    ''' directly and must hold a non-null value of the matching type.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_copID = reader("copID")
        c_copGUID = reader("copGUID")
        If Not IsDBNull(reader("copLink")) Then c_copLink = reader("copLink") Else c_copLink = Nothing
        c_copDate = reader("copDate")
        c_copType = reader("copType")
        c_copCard = reader("copCard")
        c_copSum = reader("copSum")
        c_copDevision = reader("copDevision")
        c_copAuthor = reader("copAuthor")
        c_copCreated = reader("copCreated")
        c_copDescription = reader("copDescription")
        c_copEx = New XmlDocument
        ' copEx must contain well-formed XML, and SetEx/GetEx also expect its root element to be
        ' named data.
        c_copEx.LoadXml(reader("copEx"))
        If Not IsDBNull(reader("copCompleted")) Then c_copCompleted = reader("copCompleted") Else c_copCompleted = Nothing
        c_Loading = False
    End Sub
    ''' <summary>
    ''' The defaults are all overwritten by LoadInfo; the caller must have already positioned the
    ''' reader on a row and remains responsible for closing it.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_copGUID = Guid.NewGuid
        c_copLink = Nothing
        c_copDate = Today
        c_copType = 0
        c_copCard = 0
        c_copSum = 0
        c_copDevision = CurrentDevision
        c_copAuthor = Session.CurrentLogin.Login
        c_copCreated = Now
        c_copCompleted = Nothing
        c_copDescription = ""
        LoadInfo(reader)
    End Sub
    ''' <summary>Type numbers of the card operations that code creates by name (CardOperation.ID).</summary>
    Public Enum CardsOperationsTypes
        Money = 2
    End Enum

    ''' <summary>
    ''' With id 0 the record starts as new, dated today, with the current division, the login and
    ''' Now as its creation time. If a nonzero id finds no row, those defaults stay, but IsNew is
    ''' False, so Save would issue an UPDATE for copID 0.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_copGUID = Guid.NewGuid
        c_copLink = Nothing
        c_copDate = Today
        c_copType = 0
        c_copCard = 0
        c_copSum = 0
        c_copDevision = CurrentDevision
        c_copAuthor = Session.CurrentLogin.Login
        c_copCreated = Now
        c_copCompleted = Nothing
        c_copDescription = ""
        If id = 0 Then
            c_IsNew = True
            c_copEx = New XmlDocument
            c_copEx.LoadXml("<data />")
            Return
        End If
        ' The optional connection is passed through to Session so the read can use the caller's
        ' connection.
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [CardsOperations] WHERE copID = " & id, False, connection)
        If reader.Read Then
            LoadInfo(reader)
        Else
            c_copEx = New XmlDocument
            c_copEx.LoadXml("<data />")
        End If
        reader.Close()
    End Sub
    Public Sub Reload()
        ' New records have no row to read. If the row no longer exists, the fields keep their
        ' current values.
        If IsNew Then Return
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [CardsOperations] WHERE copID = " & c_copID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_copGUID = Guid.NewGuid
        c_copLink = Nothing
        c_copDate = Today
        c_copType = 0
        c_copCard = 0
        c_copSum = 0
        c_copDevision = CurrentDevision
        c_copAuthor = Session.CurrentLogin.Login
        c_copCreated = Now
        c_copCompleted = Nothing
        c_copDescription = ""
        ' Comparing a Guid to Nothing tests for Guid.Empty.
        If id = Nothing Then
            c_IsNew = True
            c_copEx = New XmlDocument
            c_copEx.LoadXml("<data />")
            Return
        End If
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [CardsOperations] WHERE copGUID = '" & id.ToString & "'", False, connection)
        If reader.Read Then
            LoadInfo(reader)
        Else
            c_copEx = New XmlDocument
            c_copEx.LoadXml("<data />")
        End If
        reader.Close()
    End Sub
#End Region
#Region "Save"
    Public Event CreatedNew()
    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call. Only the
    ''' insert path raises CreatedNew.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The insert returns SELECT @@IDENTITY as a scalar, and that value becomes this
            ' object's ID.
            c_copID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False : c_Changed = False
                RaiseEvent CreatedNew()
                Return True
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Every column is written on each save, whether or not it changed. copID is left out because
    ''' the database assigns it, and copCompleted is left out, so Save never alters completion.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim com As New classSQLCollection
        With com
            .Add("copGUID", c_copGUID, False)
            .Add("copLink", c_copLink, False)
            .Add("copDate", c_copDate, False)
            .Add("copType", c_copType, False)
            .Add("copCard", c_copCard, False)
            .Add("copSum", c_copSum, False)
            .Add("copDevision", c_copDevision, False)
            .Add("copAuthor", c_copAuthor, False)
            .Add("copCreated", c_copCreated, False)
            .Add("copEx", c_copEx.InnerXml, False)
            .Add("copDescription", c_copDescription, False)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [CardsOperations]" & com.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [CardsOperations]" & com.UpdateData & " WHERE copID = " & Me.c_copID
        End If
        Return sql
    End Function
#End Region
    Public Function GetDefinition() As CardOperation
        ' The definition is looked up by the type number as a string; for example, Type 2
        ' (CardsOperationsTypes.Money) uses the key "2".
        Return CardOperation.Types(CStr(Type))
    End Function
End Class
