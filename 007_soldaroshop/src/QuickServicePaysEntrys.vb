''' <summary>
''' One row of [QuickServicePaysEntrys], a per-service entry with a sum. Ex holds extra values as
''' XML under a root "data" element, as in the pay header.
''' </summary>
Public Class QuickServicePaysEntrys
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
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

    Private c_qspeID As Integer
    ReadOnly Property ID() As Integer
        Get
            Return c_qspeID
        End Get
    End Property

    Private c_qspeGUID As Guid
    Property GUID() As Guid
        Get
            Return c_qspeGUID
        End Get
        Set(ByVal Value As Guid)
            If c_qspeGUID <> Value Then
                c_qspeGUID = Value
            End If
        End Set
    End Property

    Private c_qspeLink As Guid
    Property Link() As Guid
        Get
            Return c_qspeLink
        End Get
        Set(ByVal Value As Guid)
            If c_qspeLink <> Value Then
                c_qspeLink = Value
            End If
        End Set
    End Property

    Private c_qspeDocument As Integer
    Property Document() As Integer
        Get
            Return c_qspeDocument
        End Get
        Set(ByVal Value As Integer)
            If c_qspeDocument <> Value Then
                c_qspeDocument = Value
            End If
        End Set
    End Property

    Private c_qspeServiceID As Integer
    Property ServiceID() As Integer
        Get
            Return c_qspeServiceID
        End Get
        Set(ByVal Value As Integer)
            If c_qspeServiceID <> Value Then
                c_qspeServiceID = Value
            End If
        End Set
    End Property

    Private c_qspeSum As Double
    Property Sum() As Double
        Get
            Return c_qspeSum
        End Get
        Set(ByVal Value As Double)
            If c_qspeSum <> Value Then
                c_qspeSum = Value
            End If
        End Set
    End Property

    Private c_qspeAuthor As String
    Property Author() As String
        Get
            Return c_qspeAuthor
        End Get
        Set(ByVal Value As String)
            If c_qspeAuthor <> Value Then
                c_qspeAuthor = Value
            End If
        End Set
    End Property

    Private c_qspeCreated As Date
    Property Created() As Date
        Get
            Return c_qspeCreated
        End Get
        Set(ByVal Value As Date)
            If c_qspeCreated <> Value Then
                c_qspeCreated = Value
            End If
        End Set
    End Property

    Private c_qspeEx As System.Xml.XmlDocument
    Property Ex() As System.Xml.XmlDocument
        Get
            Return c_qspeEx
        End Get
        Set(ByVal Value As System.Xml.XmlDocument)
            If c_qspeEx.InnerXml <> Value.InnerXml Then
                c_qspeEx = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' A missing element is created on first write under the "data" root.
    ''' </summary>
    Sub SetEx(ByVal name As String, ByVal value As String)
        If c_qspeEx("data")(name) Is Nothing Then c_qspeEx("data").AppendChild(c_qspeEx.CreateElement(name))
        c_qspeEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def when the element is absent, otherwise its text.
    ''' </summary>
    Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_qspeEx("data")(name) Is Nothing Then
            GetEx = def
        Else
            GetEx = c_qspeEx("data")(name).InnerText
        End If
    End Function

    Private c_qspeComment As String
    Property Comment() As String
        Get
            Return c_qspeComment
        End Get
        Set(ByVal Value As String)
            If c_qspeComment <> Value Then
                c_qspeComment = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only Link is treated as nullable; a DB null in any other column fails the conversion.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As services.SessionReader)
        c_qspeID = reader("qspeID")
        c_qspeGUID = reader("qspeGUID")
        If Not IsDBNull(reader("qspeLink")) Then
            c_qspeLink = reader("qspeLink")
        Else
            c_qspeLink = Nothing
        End If
        c_qspeDocument = reader("qspeDocument")
        c_qspeServiceID = reader("qspeServiceID")
        c_qspeSum = reader("qspeSum")
        c_qspeAuthor = reader("qspeAuthor")
        c_qspeCreated = reader("qspeCreated")
        c_qspeEx = New System.Xml.XmlDocument()
        c_qspeEx.LoadXml(reader("qspeEx"))
        c_qspeComment = reader("qspeComment")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Only GUID is set before LoadInfo; the reader must already be positioned on a row.
    ''' </summary>
    Sub New(ByVal reader As services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspeGUID = Guid.NewGuid

        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' id 0 creates an unsaved entry whose fields other than GUID and Ex keep their type defaults
    ''' (0, Nothing, the default Date). When no row matches, IsNew stays False.
    ''' </summary>
    Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspeGUID = Guid.NewGuid

        If id = 0 Then
            c_IsNew = True
            c_qspeEx = New Xml.XmlDocument
            c_qspeEx.LoadXml("<data />")
        Else
            Dim reader As services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePaysEntrys] WHERE qspeID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
                reader.Close()
            Else
                reader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing for unsaved entries; keeps the current values if the row is gone.
    ''' </summary>
    Sub Reload()
        If IsNew Then Exit Sub
        Dim reader As services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePaysEntrys] WHERE qspeID = " & c_qspeID)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Guid.Empty marks a new entry, as id 0 does in the Integer overload.
    ''' </summary>
    Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_qspeGUID = Guid.NewGuid

        If id = Nothing Then
            c_IsNew = True
            c_qspeEx = New Xml.XmlDocument
            c_qspeEx.LoadXml("<data />")
        Else
            Dim reader As services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [QuickServicePaysEntrys] WHERE qspeGUID = '" & id.ToString & "'", , connection)
            If reader.Read Then
                LoadInfo(reader)
                reader.Close()
            Else
                reader.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike QuickServicePays.Save, the identity query is already part of SaveSQL here, so the
    ''' scalar is the new ID directly. Success is judged only by Session.LastException being
    ''' Nothing.
    ''' </summary>
    Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            c_qspeID = Program.Session.ExecuteScalar(sql, , connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Author and Created are written on every save, so their in-memory values replace the stored
    ''' ones.
    ''' </summary>
    Function SaveSQL() As String
        Dim builder As New soldaro.services.SQL.classSQLCollection
        With builder
            .Add("qspeGUID", c_qspeGUID)
            .Add("qspeLink", c_qspeLink)
            .Add("qspeDocument", c_qspeDocument)
            .Add("qspeServiceID", c_qspeServiceID)
            .Add("qspeSum", c_qspeSum)
            .Add("qspeAuthor", c_qspeAuthor)
            .Add("qspeCreated", c_qspeCreated)
            .Add("qspeEx", c_qspeEx.InnerXml)
            .Add("qspeComment", c_qspeComment)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            ' Running this text for a new entry returns the new identity as its result.
            sql = "INSERT INTO [QuickServicePaysEntrys]" & builder.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [QuickServicePaysEntrys]" & builder.UpdateData() & " WHERE qspeID = " & c_qspeID
        End If

        SaveSQL = sql
    End Function


End Class
