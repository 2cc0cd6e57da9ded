' Wraps one row of the OrderDocumentLinks table, which ties a document id to an order id and
' carries a title, creation date, user and an XML extras document. An instance is built either
' from a reader already positioned on a row, or from an id, where 0 means a new unsaved row.
' Setters flag changes and raise IsChanged only after LoadInfo has cleared the loading flag. Save
' writes the row through classSQLCollection and Session, then resets the change state and raises
' Created or Saved.
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Data.SqlClient
Imports System.Xml

Public Class OrderDocumentLink
    ''' <summary>
    ''' Starts True so assignments made while loading are not counted as edits. Only LoadInfo sets
    ''' it False, so objects made with id 0, or whose id matched no row, never set Changed or raise
    ''' IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Private c_odlID As Integer
    Private c_odlDocument As Integer
    Private c_odlOrder As Integer
    Private c_odlTitle As String = ""
    Private c_odlCreated As Date
    Private c_odlUser As String
    Private c_odlEx As XmlDocument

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
            Return c_odlID
        End Get
    End Property

    Public Property Document As Integer
        Get
            Return c_odlDocument
        End Get
        Set(value As Integer)
            ' The event fires before the field is updated, so an IsChanged handler that reads
            ' Document still sees the old value. Assigning the same value does nothing.
            If c_odlDocument <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlDocument")
                End If
                c_odlDocument = value
            End If
        End Set
    End Property

    Public Property Order As Integer
        Get
            Return c_odlOrder
        End Get
        Set(value As Integer)
            If c_odlOrder <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlOrder")
                End If
                c_odlOrder = value
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_odlTitle
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not a change.
            If c_odlTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlTitle")
                End If
                c_odlTitle = value
            End If
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return c_odlCreated
        End Get
        Set(value As Date)
            If c_odlCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlCreated")
                End If
                c_odlCreated = value
            End If
        End Set
    End Property

    Public Property User As String
        Get
            Return c_odlUser
        End Get
        Set(value As String)
            If c_odlUser <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlUser")
                End If
                c_odlUser = value
            End If
        End Set
    End Property

    Public Property Ex As XmlDocument
        Get
            Return c_odlEx
        End Get
        Set(value As XmlDocument)
            ' Compares XML text, not instances, so assigning a document with identical markup
            ' keeps the current one. The current document must already exist, which both
            ' constructors arrange.
            If c_odlEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "odlEx")
                End If
                c_odlEx = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each column is cast directly, so a DBNull in any of them makes the cast fail. odlEx must
    ''' hold well-formed XML or LoadXml throws.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_odlID = CType(reader("odlID"), Integer)
        c_odlDocument = CType(reader("odlDocument"), Integer)
        c_odlOrder = CType(reader("odlOrder"), Integer)
        c_odlTitle = CType(reader("odlTitle"), String)
        c_odlCreated = CType(reader("odlCreated"), Date)
        c_odlUser = CType(reader("odlUser"), String)
        c_odlEx = New XmlDocument
        c_odlEx.LoadXml(CType(reader("odlEx"), String))

        c_Loading = False
    End Sub

    Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' No query runs for id 0. Ex gets an empty data root so that the Ex setter and Save have a
        ' document to work with.
        If id = 0 Then
            c_IsNew = True
            c_odlEx = New XmlDocument
            c_odlEx.LoadXml("<data />")
            Exit Sub
        End If

        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [OrderDocumentLinks] WHERE odlID = " & id, False, connection)
        If reader.Read Then
            LoadInfo(reader)
        Else
            c_odlEx = New XmlDocument
            c_odlEx.LoadXml("<data />")
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        ' Only these four columns are written, so changes to CreateDate or User are never
        ' persisted by Save.
        Dim cmd As New classSQLCollection
        With cmd
            .Add("odlDocument", c_odlDocument, False)
            .Add("odlOrder", c_odlOrder, False)
            .Add("odlTitle", c_odlTitle, False)
            .Add("odlEx", c_odlEx.InnerXml, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            ' The trailing SELECT @@IDENTITY returns the identity value generated by the insert,
            ' and that value becomes ID.
            sql = "INSERT INTO [OrderDocumentLinks]" & cmd.InsertData() & " SELECT @@IDENTITY"
            c_odlID = CType(Session.ExecuteScalar(sql, False, connection), Integer)
            ' Success is judged only by Session.LastException after the call, not by the returned
            ' value.
            If Session.LastException Is Nothing Then
                c_Changed = False
                c_IsNew = False

                RaiseEvent Created(Me)

                Return True
            Else
                Return False
            End If
        Else
            ' The UPDATE is keyed by the current ID. For example, ID 42 produces "... WHERE odlID
            ' = 42".
            sql = "UPDATE [OrderDocumentLinks]" & cmd.UpdateData() & " WHERE odlID = "
            sql &= c_odlID

            Session.Execute(sql, False, connection)
            ' On failure Changed stays as it was, so the caller can retry the save.
            If Session.LastException Is Nothing Then
                c_Changed = False

                RaiseEvent Saved(Me)

                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
