' Keeps one row of the [Revision] table in memory. The constructors either start a blank record
' (id 0) or read a row through Session.ExecuteReader and copy its columns in LoadInfo. Each
' property setter ignores a value equal to the stored one; once loading has finished, it marks the
' object changed and raises IsChanged with the column name. Save runs the INSERT or UPDATE that
' SaveSQL builds. It clears the changed flag and raises ObjectCreated or ObjectSaved only when
' Session.LastException is Nothing afterwards. Extra named values are kept as child elements of a
' data root in the revEx XML document.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports System.Xml

Public Class Revision

    ''' <summary>
    ''' Only LoadInfo sets this to False. A record built with id 0, or with an id whose row was not
    ''' found, stays in loading mode, so its setters never set Changed or raise IsChanged.
    ''' </summary>
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    ''' <summary>
    ''' True only for a record built with id 0 until its first successful insert. SaveSQL reads it
    ''' to choose INSERT or UPDATE, and Save reads it to choose ExecuteScalar or Execute.
    ''' </summary>
    Dim c_IsNew As Boolean = False

    Dim c_revID As Integer
    Dim c_revGUID As Guid = Guid.NewGuid()
    Dim c_revTitle As String = ""
    Dim c_revDate As Date = Now
    ''' <summary>
    ''' Warehouse, division and author default to the current division and login at construction
    ''' time. LoadInfo overwrites them for rows read from the table.
    ''' </summary>
    Dim c_revWarehouse As Integer = DevisionServices.CurrentDevision.Warehouse
    Dim c_revDevision As Integer = DevisionServices.CurrentDevision.ID
    ''' <summary>
    ''' Nothing for a Date is DateTime.MinValue. SaveSQL treats that value as unset and writes
    ''' Nothing for the column.
    ''' </summary>
    Dim c_revLockChanges As Date = Nothing
    Dim c_revClosed As Date = Nothing
    Dim c_revCloser As String = Nothing
    Dim c_revAuthor As String = Session.CurrentLogin.Login
    Dim c_revComment As String = ""
    ''' <summary>
    ''' Assigned only by the id 0 constructor (an empty data root) and by LoadInfo (the revEx
    ''' column). SetEx, GetEx, the Ex setter and SaveSQL all reach the extra values through it.
    ''' </summary>
    Dim c_revEx As XmlDocument

    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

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

    Public ReadOnly Property ID As Integer
        Get
            Return c_revID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_revGUID
        End Get
        Set(ByVal value As Guid)
            ' This pattern repeats in every setter. An equal value returns at once with no event.
            ' During loading, the value is stored without touching Changed.
            If c_revGUID = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revGUID")
            End If
            c_revGUID = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_revTitle
        End Get
        Set(ByVal value As String)
            If c_revTitle = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revTitle")
            End If
            c_revTitle = value
        End Set
    End Property

    Public Property [Date]() As Date
        Get
            Return c_revDate
        End Get
        Set(ByVal value As Date)
            If c_revDate = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revDate")
            End If
            c_revDate = value
        End Set
    End Property

    Public Property Warehouse() As Integer
        Get
            Return c_revWarehouse
        End Get
        Set(ByVal value As Integer)
            If c_revWarehouse = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revWarehouse")
            End If
            c_revWarehouse = value
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_revDevision
        End Get
        Set(ByVal value As Integer)
            If c_revDevision = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revDevision")
            End If
            c_revDevision = value
        End Set
    End Property


    Public Property LockChanges() As Date
        Get
            Return c_revLockChanges
        End Get
        Set(ByVal value As Date)
            If c_revLockChanges = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revLockChanges")
            End If
            c_revLockChanges = value
        End Set
    End Property

    Public Property Closed() As Date
        Get
            Return c_revClosed
        End Get
        Set(ByVal value As Date)
            If c_revClosed = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revClosed")
            End If
            c_revClosed = value
        End Set
    End Property

    Public Property Closer() As String
        Get
            Return c_revCloser
        End Get
        Set(ByVal value As String)
            If c_revCloser = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revCloser")
            End If
            c_revCloser = value
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_revAuthor
        End Get
        Set(ByVal value As String)
            If c_revAuthor = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revAuthor")
            End If
            c_revAuthor = value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return c_revComment
        End Get
        Set(ByVal value As String)
            If c_revComment = value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revComment")
            End If
            c_revComment = value
        End Set
    End Property

    Public Property Ex() As XmlDocument
        Get
            Return c_revEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares the markup text, not the instances, so assigning another document with
            ' identical InnerXml counts as no change.
            If c_revEx.InnerXml = value.InnerXml Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "revEx")
            End If
            c_revEx = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the child element under the data root if it is missing, then overwrites its text.
    ''' For example, SetEx("note", "x") on an empty root gives
    ''' &lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;. This writes straight into the document,
    ''' so it neither sets Changed nor raises IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_revEx("data")(name) Is Nothing Then c_revEx("data").AppendChild(c_revEx.CreateElement(name))
        c_revEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when the data root has no element with that name. With no declared return type,
    ''' the result is typed Object.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_revEx("data")(name) Is Nothing Then Return def
        Return c_revEx("data")(name).InnerText
    End Function

    ''' <summary>
    ''' Columns that may hold DBNull become Nothing: 0 for revDevision, DateTime.MinValue for the
    ''' dates, and Nothing for revCloser. The other columns are assigned as read.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)

        c_revID = reader.Item("revID")
        c_revGUID = reader.Item("revGUID")
        c_revTitle = reader.Item("revTitle")
        c_revDate = reader.Item("revDate")
        c_revWarehouse = reader.Item("revWarehouse")
        If Not IsDBNull(reader.Item("revDevision")) Then c_revDevision = reader.Item("revDevision") Else c_revDevision = Nothing
        If Not IsDBNull(reader.Item("revLockChanges")) Then c_revLockChanges = reader.Item("revLockChanges") Else c_revLockChanges = Nothing
        If Not IsDBNull(reader.Item("revClosed")) Then c_revClosed = reader.Item("revClosed") Else c_revClosed = Nothing
        If Not IsDBNull(reader.Item("revCloser")) Then c_revCloser = reader.Item("revCloser") Else c_revCloser = Nothing
        c_revAuthor = reader.Item("revAuthor")
        c_revComment = reader.Item("revComment")
        ' A new document is built on every load, so Reload replaces the extra values rather than
        ' merging them with the old ones.
        c_revEx = New XmlDocument()
        c_revEx.LoadXml(reader.Item("revEx"))

        ' Ends loading mode, so setter calls from here on are tracked as changes.
        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub


    ''' <summary>
    ''' A nonzero id reads that row, on the given connection if one is passed. If no row comes back,
    ''' the fields keep their defaults and IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_revEx = New XmlDocument()
            c_revEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Revision] WHERE revID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' Does nothing for a record that has never been inserted. Otherwise it rereads the row by
        ' c_revID and passes Nothing as the connection.
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Revision] WHERE revID = " & c_revID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub


    ''' <summary>
    ''' Success is judged only by Session.LastException being Nothing after the call. On failure,
    ''' False is returned and IsNew, Changed and the events are left untouched.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim SQL As String = SaveSQL()
        If c_IsNew Then
            ' The insert statement ends by selecting the new identity, which ExecuteScalar returns
            ' here as the record's ID.
            c_revID = Session.ExecuteScalar(SQL, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Save = True
            Else
                Save = False
            End If
        Else
            Session.Execute(SQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Save = True
            Else
                Save = False
            End If
        End If
    End Function

    ''' <summary>
    ''' The list leaves out revID, revDate and revAuthor, so neither statement writes those columns.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim F As New classSQLCollection
        With F
            .Add("revGUID", c_revGUID, False)
            .Add("revTitle", c_revTitle, False)
            .Add("revWarehouse", c_revWarehouse, False)
            ' A division of 0 or less, such as the 0 that LoadInfo sets for a DBNull column, is
            ' written as Nothing.
            If c_revDevision > 0 Then
                .Add("revDevision", c_revDevision, False)
            Else
                .Add("revDevision", Nothing, False)
            End If
            ' Comparing with Nothing compares with DateTime.MinValue, so a lock date is written
            ' only once it has been set.
            If c_revLockChanges <> Nothing Then
                .Add("revLockChanges", c_revLockChanges, False)
            Else
                .Add("revLockChanges", Nothing, False)
            End If
            ' The closer depends on the closed date. While Closed is unset, revCloser is written
            ' as Nothing even if Closer holds a name.
            If c_revClosed <> Nothing Then
                .Add("revClosed", c_revClosed, False)
                .Add("revCloser", c_revCloser, False)
            Else
                .Add("revClosed", Nothing, False)
                .Add("revCloser", Nothing, False)
            End If

            .Add("revComment", c_revComment, False)
            .Add("revEx", c_revEx.InnerXml, False)

        End With

        SaveSQL = ""
        If c_IsNew Then
            ' The insert and the identity select go out as one batch, so Save gets the new key
            ' from the same ExecuteScalar call.
            SaveSQL = "INSERT INTO [Revision]" & F.InsertData() & " SELECT @@IDENTITY"
        Else
            ' The update targets the row by c_revID, appended to the statement as text.
            SaveSQL = "UPDATE [Revision]" & F.UpdateData() & " WHERE revID = " & c_revID
        End If
    End Function


    ''' <summary>
    ''' Opens a new frmRevision and passes this object to its OpenRevision.
    ''' </summary>
    Public Sub OpenMe()
        Dim F As New frmRevision()
        F.OpenRevision(Me)
    End Sub

End Class
