' Maps one row of the CarKPP table onto an object that tracks its own edits. The constructors
' either load a row, by reader or by ID, or start a new object with an empty "<data />" XML
' document; LoadInfo fills the fields and ends the loading phase. After that, setters mark the
' object changed and raise IsChanged with the column name. Save sends the SQL built by SaveSQL, an
' INSERT for new objects and an UPDATE by cakID otherwise, and judges success by
' Program.Session.LastException. SetEx and GetEx read and write named child elements under the Ex
' document's data root.
Imports System.Data.SqlClient
Imports System.Xml
Imports soldaro.services
Imports soldaro.services.SQL

Partial Public Class CarKPP

    ''' <summary>
    ''' True during construction, so setters store values without flagging a change; LoadInfo sets
    ''' it back to False.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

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

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Private c_cakID As Integer
    Public Property ID As Integer
        Get
            Return c_cakID
        End Get
        Set(value As Integer)
            ' Assigning the current value does nothing, so it neither flags a change nor raises an
            ' event.
            If c_cakID <> value Then
                If Not c_Loading Then


                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cakID")
                End If
                c_cakID = value
            End If
        End Set
    End Property

    Private c_cakGUID As System.Guid
    Public Property GUID As System.Guid
        Get
            Return c_cakGUID
        End Get
        Set(value As System.Guid)
            If c_cakGUID <> value Then
                If Not c_Loading Then


                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cakGUID")
                End If
                c_cakGUID = value
            End If
        End Set
    End Property

    Private c_cakTitle As String
    Public Property Title As String
        Get
            Return c_cakTitle
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them
            ' counts as no change.
            If c_cakTitle <> value Then
                If Not c_Loading Then


                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cakTitle")
                End If
                c_cakTitle = value
            End If
        End Set
    End Property

    Private c_cakEx As XmlDocument
    Public Property Ex As XmlDocument
        Get
            Return c_cakEx
        End Get
        Set(value As XmlDocument)
            ' Compares the serialized XML, so another document with the same content is not a
            ' change. SetEx edits the document in place and never passes through here.
            If c_cakEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cakEx")
                End If
                c_cakEx = value
            End If
        End Set
    End Property


    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' Creates the element on first use, so SetEx("a", "1") on "<data />" gives
        ' "<data><a>1</a></data>".
        If c_cakEx("data")(name) Is Nothing Then c_cakEx("data").AppendChild(c_cakEx.CreateElement(name))

        c_cakEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' An absent element returns def, while an element that exists returns its text, even an empty
    ''' one.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "")
        If c_cakEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_cakEx("data")(name).InnerText
        End If
    End Function

    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_cakID = reader.Item("cakID")
        c_cakGUID = reader.Item("cakGUID")
        c_cakTitle = reader.Item("cakTitle")
        ' A new document is made on each load, so Reload replaces the extra data instead of
        ' merging it.
        c_cakEx = New XmlDocument
        c_cakEx.LoadXml(reader.Item("cakEx"))


        ' From here on, setter calls count as edits.
        c_Loading = False
    End Sub


    Public Sub New(reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False


        ' ID 0 marks an object with no row yet, so Save will INSERT it.
        If id = 0 Then
            c_IsNew = True

            c_cakEx = New XmlDocument
            c_cakEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarKPP] WHERE cakID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no row to re-read.
        If IsNew Then Return
        Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarKPP] WHERE cakID = " & c_cakID)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub


    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the key the database
            ' assigned.
            c_cakID = Program.Session.ExecuteScalar(sql, , connection)
            ' Success is judged by the session's LastException, not by the returned value.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)

                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function


    Public Function SaveSQL() As String
        Dim sqlc As New classSQLCollection
        With sqlc
            .Add("cakGUID", c_cakGUID)
            .Add("cakTitle", c_cakTitle)
            .Add("cakEx", c_cakEx.InnerXml)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            ' cakID is not among the columns because the database assigns it.
            sql = "INSERT INTO [CarKPP]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [CarKPP]" & sqlc.UpdateData & " WHERE cakID = " & c_cakID
        End If

        Return sql
    End Function

End Class
