' Represents one row of the SecurityGroups table as an editable object. A constructor either fills
' the fields from a session reader or, for id 0, starts a new record whose definition is an empty
' "<data />" XML document. Property setters record edits and raise IsChanged, and Save runs the
' SQL built by SaveSQL as an insert or an update. Constructors set c_Loading True before LoadInfo,
' which clears it at its end, so values read from the database are never counted as edits.
Imports System.Data.SqlClient
Imports soldaro.services.SQL

Public Class SecurityGroup
    ''' <summary>
    ''' While True, setters store new values without setting c_Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Title
    End Function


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


    Private c_secID As Integer
    Public ReadOnly Property ID() As Integer
        Get
            Return c_secID
        End Get
    End Property

    Private c_secGUID As Guid = Guid.NewGuid()
    Public Property GUID() As Guid
        Get
            Return c_secGUID
        End Get
        Set(value As Guid)
            ' Assigning an equal value does nothing. IsChanged is raised before the field is
            ' assigned, so a handler that reads the property still sees the old value.
            If c_secGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "secGUID")
                End If
                c_secGUID = value
            End If
        End Set
    End Property

    Private c_secTitle As String
    Public Property Title() As String
        Get
            Return c_secTitle
        End Get
        Set(value As String)
            If c_secTitle <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "secTitle")
                End If
                c_secTitle = value
            End If
        End Set
    End Property

    Private c_secDefinition As System.Xml.XmlDocument
    Public Property Definition() As System.Xml.XmlDocument
        Get
            Return c_secDefinition
        End Get
        Set(value As System.Xml.XmlDocument)
            ' Compares serialized XML rather than references, so a different document with
            ' identical content is ignored and not stored. c_secDefinition must already exist,
            ' which LoadInfo or the id 0 path ensures.
            If c_secDefinition.InnerXml <> value.InnerXml Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "secDefinition")
                End If
                c_secDefinition = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Edits the document in place, so neither c_Changed nor IsChanged is affected. For example,
    ''' SetDefinition("x", "1") on "&lt;data /&gt;" yields
    ''' "&lt;data&gt;&lt;x&gt;1&lt;/x&gt;&lt;/data&gt;", and a second call only replaces the text.
    ''' </summary>
    Public Sub SetDefinition(name As String, value As String)
        If c_secDefinition.Item("data").Item(name) Is Nothing Then
            c_secDefinition.Item("data").AppendChild(c_secDefinition.CreateElement(name))
        End If
        c_secDefinition.Item("data").Item(name).InnerText = value
    End Sub
    ''' <summary>
    ''' A missing element under the root "data" returns def. Otherwise the element's InnerText is
    ''' returned, which is always a string.
    ''' </summary>
    Public Function GetDefinition(name As String, Optional def As String = "") As Object
        If c_secDefinition.Item("data").Item(name) Is Nothing Then
            Return def
        End If
        Return c_secDefinition.Item("data").Item(name).InnerText
    End Function

    Private c_secSystem As Boolean
    Public Property System() As Boolean
        Get
            Return c_secSystem
        End Get
        Set(value As Boolean)
            If c_secSystem <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "secSystem")
                End If
                c_secSystem = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Columns are assigned straight from the reader. secDefinition must hold well-formed XML, or
    ''' LoadXml throws before c_Loading is cleared.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.Session.ReaderArgs)
        c_secID = reader.Values("secID")
        c_secGUID = reader.Values("secGUID")
        c_secTitle = reader.Values("secTitle")
        c_secDefinition = New System.Xml.XmlDocument()
        c_secDefinition.LoadXml(reader.Values("secDefinition"))
        c_secSystem = reader.Values("secSystem")
        c_Loading = False
    End Sub


    Public Sub New(ByVal reader As soldaro.services.Session.ReaderArgs)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' The connection argument is not used by this constructor.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' An id of 0 marks an unsaved record, so there is no row to query and IsNew stays True
        ' until a successful Save.
        If id = 0 Then
            c_IsNew = True
            c_secDefinition = New System.Xml.XmlDocument()
            c_secDefinition.LoadXml("<data />")
            c_Loading = False
            Exit Sub
        End If

        ' The integer id is formatted directly into the query. LoadInfo runs only when a row comes
        ' back.
        program.Session.ExecuteReader(
            String.Format("SELECT * FROM [SecurityGroups] WHERE secID = {0}", id),
            Sub(sqlReader)
                If sqlReader.Read() Then
                    LoadInfo(sqlReader)
                End If
            End Sub,
            60
        )
    End Sub

    ''' <summary>
    ''' A new record has no stored row to reload, so nothing is done.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then
            Exit Sub
        End If

        program.Session.ExecuteReader(
            String.Format("SELECT * FROM [SecurityGroups] WHERE secID = {0}", c_secID),
            Sub(sqlReader)
                If sqlReader.Read() Then
                    LoadInfo(sqlReader)
                End If
            End Sub,
            60
        )
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            c_secID = program.Session.ExecuteScalar(sql, False, connection)
            If program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            program.Session.Execute(sql, False, connection)
            If program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        ' secID is not added, so it is never written; the update uses it only in the WHERE clause.
        Dim sql As New classSQLCollection

        With sql
            .Add("secGUID", c_secGUID, False)
            .Add("secTitle", c_secTitle, False)
            .Add("secDefinition", c_secDefinition.InnerXml, False)
            .Add("secSystem", c_secSystem, False)
        End With


        Dim statement As String = ""
        If c_IsNew = True Then
            ' Appending SELECT @@IDENTITY makes ExecuteScalar in Save return the key generated for
            ' the inserted row.
            statement = "INSERT INTO [SecurityGroups]" & sql.InsertData() & " SELECT @@IDENTITY"
        Else
            ' The update is keyed on the ID read when the record was loaded or created.
            statement = "UPDATE [SecurityGroups]" & sql.UpdateData() & " WHERE secID = " & c_secID
        End If

        Return statement
    End Function
End Class
