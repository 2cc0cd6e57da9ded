' Keeps one row of the FinanceZP table in memory. It loads the row by id or from an open reader,
' tracks edits through the property setters, and writes the row back with a generated INSERT or
' UPDATE. Every constructor path leaves the Ex document created. Only LoadInfo ends loading mode,
' and after that each setter that gets a new value flags a change and raises IsChanged. Save
' raises PreSave, builds its statement through SaveSQL and runs it through Session. On success it
' clears the change flag and raises ObjectCreated or ObjectSaved.
Imports soldaro.services
Imports System.Data.SqlClient
Imports soldaro.services.SQL
Imports System.Xml

Public Class FinanceZP

    ''' <summary>
    ''' The prop argument carries the column name, such as "zpsYear", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event PreSave()
    Public Event ObjectSaved(sender As Object)

    ''' <summary>
    ''' Stays True until LoadInfo finishes. While it is True, setters store values without flagging
    ''' a change or raising IsChanged. A new object (id 0) or an id with no matching row never runs
    ''' LoadInfo, so it stays in this mode.
    ''' </summary>
    Private c_Loading As Boolean = True

    ''' <summary>
    ''' Cleared only by a successful Save or by a Reload that finds its row.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the constructor when id is 0. It picks INSERT over UPDATE in SaveSQL and is
    ''' cleared after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False

#Region "parameters"

    '***Параметры таблицы [FinanceZP]***

    Private c_zpsID As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID, which LoadInfo replaces with the stored one.
    ''' </summary>
    Private c_zpsGUID As Guid = Guid.NewGuid
    Private c_zpsObjectID As Integer
    Private c_zpsFound As Integer
    Private c_zpsYear As Integer
    Private c_zpsMonth As Integer
    Private c_zpsValue As Double
    Private c_zpsEx As XmlDocument
    Private c_zpsComment As String = ""
    Private c_zpsAuthor As String
    Private c_zpsCreateDate As Date
    Private c_zpsDevision As Integer = 0
    Private c_zpsBegin As Date = Today
    ''' <summary>
    ''' Date.MinValue stands for no end date: SaveSQL writes Nothing for it, and LoadInfo turns a
    ''' database null back into it.
    ''' </summary>
    Private c_zpsEnd As Date = Date.MinValue

#End Region 'parameters

#Region "properties"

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
            Return c_zpsID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_zpsGUID
        End Get
        Set(ByVal Value As Guid)
            ' Same pattern in every setter: assigning an equal value does nothing. IsChanged is
            ' raised before the field is stored, so a handler that reads the property still sees
            ' the old value.
            If c_zpsGUID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsGUID")
                End If
                c_zpsGUID = Value
            End If
        End Set
    End Property

    Public Property ObjectID() As Integer
        Get
            Return c_zpsObjectID
        End Get
        Set(ByVal Value As Integer)
            If c_zpsObjectID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsObjectID")
                End If
                c_zpsObjectID = Value
            End If
        End Set
    End Property

    Public Property Found() As Integer
        Get
            Return c_zpsFound
        End Get
        Set(ByVal Value As Integer)
            If c_zpsFound <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsFound")
                End If
                c_zpsFound = Value
            End If
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return c_zpsYear
        End Get
        Set(ByVal Value As Integer)
            If c_zpsYear <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsYear")
                End If
                c_zpsYear = Value
            End If
        End Set
    End Property

    Public Property Month() As Integer
        Get
            Return c_zpsMonth
        End Get
        Set(ByVal Value As Integer)
            If c_zpsMonth <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsMonth")
                End If
                c_zpsMonth = Value
            End If
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return c_zpsValue
        End Get
        Set(ByVal Value As Double)
            If c_zpsValue <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsValue")
                End If
                c_zpsValue = Value
            End If
        End Set
    End Property

    Public Property Ex() As XmlDocument
        Get
            Return c_zpsEx
        End Get
        Set(ByVal Value As XmlDocument)
            ' Compares serialized XML, so a different XmlDocument with identical content counts as
            ' unchanged and the old instance is kept.
            If c_zpsEx.InnerXml <> Value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsEx")
                End If
                c_zpsEx = Value
            End If
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_zpsDevision
        End Get
        Set(ByVal Value As Integer)
            If c_zpsDevision <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsDevision")
                End If
                c_zpsDevision = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the element under the data root if it is missing, then sets its text. For example,
    ''' SetEx("a", "1") on &lt;data /&gt; gives &lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt;. This
    ''' bypasses the Ex setter, so no change flag or IsChanged is raised, though the next Save still
    ''' writes it because SaveSQL reads InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_zpsEx("data")(name) Is Nothing Then c_zpsEx("data").AppendChild(c_zpsEx.CreateElement(name))
        c_zpsEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when the element is absent; a present but empty element returns "".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If c_zpsEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_zpsEx("data")(name).InnerText
        End If
    End Function

    Public Property Comment() As String
        Get
            Return c_zpsComment
        End Get
        Set(ByVal Value As String)
            If c_zpsComment <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsComment")
                End If
                c_zpsComment = Value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_zpsAuthor
        End Get
        Set(ByVal Value As String)
            If c_zpsAuthor <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsAuthor")
                End If
                c_zpsAuthor = Value
            End If
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return c_zpsCreateDate
        End Get
        Set(ByVal Value As Date)
            If c_zpsCreateDate <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsCreateDate")
                End If
                c_zpsCreateDate = Value
            End If
        End Set
    End Property

    Public Property Begin() As Date
        Get
            Return c_zpsBegin
        End Get
        Set(ByVal Value As Date)
            If c_zpsBegin <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsBegin")
                End If
                c_zpsBegin = Value
            End If
        End Set
    End Property

    Public Property [End]() As Date
        Get
            Return c_zpsEnd
        End Get
        Set(ByVal Value As Date)
            If c_zpsEnd <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zpsEnd")
                End If
                c_zpsEnd = Value
            End If
        End Set
    End Property

#End Region 'properties

#Region "Loading"

    ''' <summary>
    ''' Reads every column by name from the current row. When zpsYear, zpsMonth or zpsDevision are
    ''' null, the fields keep their current values: 0 on construction, or the earlier values on
    ''' Reload. Does not touch c_Changed.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_zpsID = reader.Item("zpsID")
        c_zpsGUID = reader.Item("zpsGUID")
        c_zpsObjectID = reader.Item("zpsObjectID")
        c_zpsFound = reader.Item("zpsFound")
        If Not IsDBNull(reader.Item("zpsYear")) Then c_zpsYear = reader.Item("zpsYear")
        If Not IsDBNull(reader.Item("zpsMonth")) Then c_zpsMonth = reader.Item("zpsMonth")
        c_zpsValue = reader.Item("zpsValue")
        ' A new document is built on every load, so an XmlDocument obtained earlier from Ex no
        ' longer reflects the object.
        c_zpsEx = New XmlDocument
        c_zpsEx.LoadXml(reader.Item("zpsEx"))
        c_zpsComment = reader.Item("zpsComment")
        c_zpsAuthor = reader.Item("zpsAuthor")
        c_zpsCreateDate = reader.Item("zpsCreateDate")
        c_zpsBegin = reader.Item("zpsBegin")
        If Not IsDBNull(reader.Item("zpsEnd")) Then
            c_zpsEnd = reader.Item("zpsEnd")
        Else
            c_zpsEnd = Date.MinValue
        End If
        If Not IsDBNull(reader.Item("zpsDevision")) Then c_zpsDevision = reader.Item("zpsDevision")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Looks up ZPFounds with Found as a string key, so Found 3 gives key "3".
    ''' </summary>
    Public Function GetDefinition() As ZPFound
        Return ZPFounds(CStr(Found))
    End Function

    Public Function Edit() As Boolean
        Return New frmZPFoundEdit().Edit(Me)
    End Function

    ''' <summary>
    ''' Expects the reader to be on a FinanceZP row already; it neither advances nor closes it.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' With id 0, creates a new object with an empty &lt;data /&gt; document. Otherwise it loads
    ''' the row. If no row matches, IsNew stays False and ID stays 0, so a later Save takes the
    ''' UPDATE path with zpsID = 0.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_zpsEx = New XmlDocument
            c_zpsEx.LoadXml("<data />")
        Else
            ' The optional connection is passed through so the read can share the caller's
            ' connection.
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZP] WHERE zpsID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_zpsEx = New XmlDocument
                c_zpsEx.LoadXml("<data />")
            End If
            ' The reader is opened here, so it is closed here whether or not a row was found.
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads by the current ID and discards unsaved edits. The change flag is cleared only when
    ''' the row is still found. New objects are skipped because they have no stored row yet.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZP] WHERE zpsID = " & c_zpsID)
        If reader.Read Then
            LoadInfo(reader)
            c_Changed = False
        End If
        reader.Close()
    End Sub

#End Region 'Loading

#Region "Update"

    ''' <summary>
    ''' PreSave fires before SaveSQL, so handlers can still change fields that go into the
    ''' statement. Success is judged by Session.LastException being Nothing; on failure IsNew and
    ''' Changed keep their values.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        RaiseEvent PreSave()
        Dim SQL As String = SaveSQL()

        If c_IsNew Then
            ' The insert statement ends with SELECT @@IDENTITY, so the scalar result becomes the
            ' new ID.
            c_zpsID = Session.ExecuteScalar(SQL, , connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(SQL, , connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds the statement without running it. Author and CreateDate are not included, so this
    ''' class never writes them. zpsID only appears in the UPDATE's WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sc As New classSQLCollection
        With sc
            .Add("zpsGUID", c_zpsGUID)
            .Add("zpsObjectID", c_zpsObjectID)
            .Add("zpsFound", c_zpsFound)
            .Add("zpsYear", c_zpsYear)
            .Add("zpsMonth", c_zpsMonth)
            .Add("zpsValue", c_zpsValue)
            .Add("zpsEx", c_zpsEx.InnerXml)
            .Add("zpsComment", c_zpsComment)
            .Add("zpsDevision", c_zpsDevision)
            .Add("zpsBegin", c_zpsBegin)
            ' Date.MinValue goes out as Nothing, matching the null handling in LoadInfo.
            If c_zpsEnd <> Date.MinValue Then
                .Add("zpsEnd", c_zpsEnd)
            Else
                .Add("zpsEnd", Nothing)
            End If
        End With

        Dim result As String = ""
        ' Uses the same column collection for both statements; only the InsertData or UpdateData
        ' form and the tail differ.
        If c_IsNew Then
            'create new record and get its id
            result = "INSERT INTO [FinanceZP]" & sc.InsertData & " SELECT @@IDENTITY"
        Else
            'update all fields in table
            result = "UPDATE [FinanceZP]" & sc.UpdateData & " WHERE zpsID = " & c_zpsID
        End If
        Return result
    End Function

#End Region 'Update

End Class
