' Holds one row of the ActiveDocumentsEntry table in memory, filled from a SessionReader row or
' looked up by ID, and writes it back through generated INSERT or UPDATE SQL. The constructors and
' Reload fill the fields through LoadInfo, which also builds an Actives object from the same row
' and then ends the loading phase. After loading, each tracked property setter that receives a
' different value sets Changed and raises IsChanged with the column name. Save takes its statement
' from SaveSQL and uses ExecuteScalar for new entries to get the identity ID. It checks
' Session.LastException before clearing Changed and raising ObjectCreated or ObjectSaved.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports System.Xml


Public Class ActiveDocumentsEntry

    ''' <summary>
    ''' LoadInfo clears this flag, and so does the constructor for an entry built with id 0.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Any tracked setter sets this once loading is over, and only a successful Save resets it;
    ''' LoadInfo and Reload leave it untouched.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for entries built with id 0; the first successful Save clears it, which switches
    ''' SaveSQL from INSERT to UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False

    Public ReadOnly Property IsNew As Boolean
        Get
            Return Me.c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property

    ''' <summary>
    ''' prop carries the column name (such as acdeCount), not the property name, and fires before
    ''' the new value is stored, so a handler reading the property still sees the old value.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Private c_acdeID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_acdeID
        End Get
    End Property

    ''' <summary>
    ''' Each instance starts with a fresh GUID, which LoadInfo replaces with the stored one.
    ''' </summary>
    Private c_acdeGUID As Guid = System.Guid.NewGuid
    Public Property GUID As Guid
        Get
            Return c_acdeGUID
        End Get
        Set(value As Guid)
            ' Equal values are ignored, and while loading a new value is stored without flagging a
            ' change; every tracked setter below follows this pattern.
            If c_acdeGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeGUID")
                End If
                c_acdeGUID = value
            End If
        End Set
    End Property

    Private c_acdeLink As New Guid
    Public Property Link As Guid
        Get
            Return c_acdeLink
        End Get
        Set(value As Guid)
            If c_acdeLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeLink")
                End If
                c_acdeLink = value
            End If
        End Set
    End Property

    Private c_acdeDocument As Integer = 0
    Public Property Document As Integer
        Get
            Return c_acdeDocument
        End Get
        Set(value As Integer)
            If c_acdeDocument <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeDocument")
                End If
                c_acdeDocument = value
            End If
        End Set
    End Property

    Private c_acdeEntry As Integer = 0
    Public Property Entry As Integer
        Get
            Return c_acdeEntry
        End Get
        Set(value As Integer)
            If c_acdeEntry <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeEntry")
                End If
                c_acdeEntry = value
            End If
        End Set
    End Property

    Private c_acdeCount As Double = 0.0
    Public Property Count As Double
        Get
            Return c_acdeCount
        End Get
        Set(value As Double)
            ' Example: after loading a row with Count 2.0, setting 3.0 sets Changed and raises
            ' IsChanged(Me, "acdeCount"), while setting 2.0 again does nothing.
            If c_acdeCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeCount")
                End If
                c_acdeCount = value
            End If
        End Set
    End Property

    Private c_acdePrice As Double = 0.0
    Public Property Price As Double
        Get
            Return c_acdePrice
        End Get
        Set(value As Double)
            If c_acdePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdePrice")
                End If
                c_acdePrice = value
            End If
        End Set
    End Property

    Private c_acdeComment As String = ""
    Public Property Comment As String
        Get
            Return c_acdeComment
        End Get
        Set(value As String)
            If c_acdeComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeComment")
                End If
                c_acdeComment = value
            End If
        End Set
    End Property

    Private c_acdeEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_acdeEx
        End Get
        Set(value As XmlDocument)
            ' Compares markup, not object identity: assigning a different XmlDocument with
            ' identical InnerXml keeps the old document and flags nothing. The comparison reads
            ' the current document, so that document must already exist.
            If c_acdeEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeEx")
                End If
                c_acdeEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Writes one child of the root data element and creates it if absent, e.g. SetEx("note", "x")
    ''' on &lt;data /&gt; gives &lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;. The document is
    ''' edited in place, so Changed is not set and IsChanged is not raised, yet the new markup goes
    ''' out with the next Save.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If Me.c_acdeEx("data")(name) Is Nothing Then
            Me.c_acdeEx("data").AppendChild(Me.c_acdeEx.CreateElement(name))
        End If
        Me.c_acdeEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when the child element is missing; a present element returns its text even
    ''' if it has none.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "")
        If Me.c_acdeEx("data")(name) Is Nothing Then
            Return def
        End If
        Return Me.c_acdeEx("data")(name).InnerText
    End Function

    Private c_acdeAuthor As String = ""
    Public Property Author As String
        Get
            Return c_acdeAuthor
        End Get
        Set(value As String)
            If c_acdeAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeAuthor")
                End If
                c_acdeAuthor = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the moment the instance is constructed.
    ''' </summary>
    Private c_acdeCreated As Date = Now
    Public Property Created As Date
        Get
            Return c_acdeCreated
        End Get
        Set(value As Date)
            If c_acdeCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acdeCreated")
                End If
                c_acdeCreated = value
            End If
        End Set
    End Property

    Private c_acdeActive As Actives = Nothing
    ''' <summary>
    ''' Unlike the other properties this one tracks no changes, and SaveSQL does not write it.
    ''' </summary>
    Public Property Active As Actives
        Get
            Return Me.c_acdeActive
        End Get
        Set(value As Actives)
            Me.c_acdeActive = value
        End Set
    End Property

    ''' <summary>
    ''' Reads each column of the current row by name, so the query must return all of them. Fields
    ''' are assigned directly, bypassing the setters, so no IsChanged events fire.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        Me.c_acdeID = CInt(reader("acdeID"))
        Me.c_acdeGUID = DirectCast(reader("acdeGUID"), System.Guid)
        ' A DBNull link is read as New Guid, the same value a fresh entry starts with.
        If Not IsDBNull(reader("acdeLink")) Then
            Me.c_acdeLink = DirectCast(reader("acdeLink"), System.Guid)
        Else
            Me.c_acdeLink = New Guid
        End If
        Me.c_acdeDocument = CInt(reader("acdeDocument"))
        Me.c_acdeEntry = CInt(reader("acdeEntry"))
        Me.c_acdeCount = CDbl(reader("acdeCount"))
        Me.c_acdePrice = CDbl(reader("acdePrice"))
        Me.c_acdeComment = CStr(reader("acdeComment"))
        Me.c_acdeEx = New XmlDocument
        ' acdeEx must hold well-formed XML, and GetEx and SetEx further expect a root element
        ' named data.
        Me.c_acdeEx.LoadXml(CStr(reader("acdeEx")))
        Me.c_acdeAuthor = CStr(reader("acdeAuthor"))
        Me.c_acdeCreated = CDate(reader("acdeCreated"))
        ' Actives is built from the same reader, so the reader must still be on this row.
        Me.c_acdeActive = New Actives(reader)

        Me.c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have advanced the reader to a row; it is not closed here.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        Me.LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If id = 0 Then
            Me.c_IsNew = True
            Me.c_Loading = False
            Me.c_acdeEx = New XmlDocument
            Me.c_acdeEx.LoadXml("<data />")
        Else
            ' If no row matches, LoadInfo is skipped: the entry keeps its defaults, IsNew stays
            ' False, c_acdeEx stays unset and c_Loading stays True, so later setter calls record
            ' no change.
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [ActiveDocumentsEntry] WHERE acdeID = " & id, False, connection)
            If reader.Read Then
                Me.LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new entry has no row to read yet. For existing entries, unsaved property values are
        ' overwritten while Changed keeps its state.
        If Me.IsNew Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [ActiveDocumentsEntry] WHERE acdeID = " & Me.c_acdeID, False, Nothing)
        If reader.Read Then
            Me.LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim SQLText As String = Me.SaveSQL

        If Me.c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the identity value
            ' of the new row, which becomes ID.
            Me.c_acdeID = CInt(Session.ExecuteScalar(SQLText, False, connection))

            ' Success is judged by Session.LastException rather than by catching, so after a
            ' failure IsNew and Changed stay set and a retry rebuilds the same INSERT.
            If Session.LastException Is Nothing Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If

        Else
            Session.Execute(SQLText, False, connection)

            If Session.LastException Is Nothing Then
                Me.c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function SaveSQL() As String
        ' acdeID is not added: the database assigns it on insert, and it keys the UPDATE's WHERE
        ' clause.
        Dim SaveQuery As New classSQLCollection
        With SaveQuery
            .Add("acdeGUID", Me.c_acdeGUID, False)
            .Add("acdeLink", Me.c_acdeLink, False)
            .Add("acdeDocument", Me.c_acdeDocument, False)
            .Add("acdeEntry", Me.c_acdeEntry, False)
            .Add("acdeCount", Me.c_acdeCount, False)
            .Add("acdePrice", Me.c_acdePrice, False)
            .Add("acdeComment", Me.c_acdeComment, False)
            .Add("acdeEx", Me.c_acdeEx.InnerXml, False)
            .Add("acdeAuthor", Me.c_acdeAuthor, False)
            .Add("acdeCreated", Me.c_acdeCreated, False)
        End With

        Dim SQLText As String = ""
        If Me.c_IsNew Then
            ' Example: an existing entry with ID 5 instead yields UPDATE [ActiveDocumentsEntry],
            ' the UpdateData text, then WHERE acdeID = 5.
            SQLText = "INSERT INTO [ActiveDocumentsEntry]" & SaveQuery.InsertData() & " SELECT @@IDENTITY"
        Else
            SQLText = "UPDATE [ActiveDocumentsEntry]" & SaveQuery.UpdateData() & " WHERE acdeID = " & Me.c_acdeID
        End If

        Return SQLText
    End Function

End Class
