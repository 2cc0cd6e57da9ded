' Maps one row of the [CashProblems] table to an object that tracks whether it has been edited.
' The integer constructor either starts an unsaved object (id 0) or loads the row by corID, and
' LoadInfo copies the columns into the fields. Once loading is done, the property setters mark
' Changed and raise IsChanged. Save sends the statement built by SaveSQL, which is an INSERT
' returning the new identity or an UPDATE by corID, and raises ObjectCreated or ObjectSaved on
' success. Ex holds an XML document with a "data" root whose named child elements are read and
' written through GetEx and SetEx.
Imports System.Xml

Public Class CashProblems
#Region "IS"

    ''' <summary>
    ''' The prop argument is the column name, for example "corSum", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

#End Region
    ''' <summary>
    ''' Only LoadInfo clears this flag; until then setters store values without marking Changed or
    ''' raising IsChanged, which remains the case for objects created with id 0.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_corID As Integer
    ''' <summary>
    ''' A new object gets a fresh GUID here; LoadInfo overwrites it with the stored one.
    ''' </summary>
    Private c_corGUID As Guid = Guid.NewGuid()
    Private c_corLink As Guid
    Private c_corContract As Integer
    Private c_corAuthor As String
    Private c_corCreateDate As Date
    Private c_corSum As Double
    Private c_corComment As String
    Private c_corEx As XmlDocument
    Private c_corApplyed As Date
    Private c_corApplyer As String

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
            Return c_corID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_corGUID
        End Get
        Set(ByVal value As Guid)
            ' All setters share this pattern: an equal value is ignored, and a different one
            ' raises IsChanged before it is stored, so handlers still read the old value.
            If c_corGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corGUID")
                End If
                c_corGUID = value
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_corLink
        End Get
        Set(ByVal value As Guid)
            If c_corLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corLink")
                End If
                c_corLink = value
            End If
        End Set
    End Property

    Public Property Contract() As Integer
        Get
            Return c_corContract
        End Get
        Set(ByVal value As Integer)
            If c_corContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corContract")
                End If
                c_corContract = value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_corAuthor
        End Get
        Set(ByVal value As String)
            If c_corAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corAuthor")
                End If
                c_corAuthor = value
            End If
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return c_corCreateDate
        End Get
        Set(ByVal value As Date)
            If c_corCreateDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corCreateDate")
                End If
                c_corCreateDate = value
            End If
        End Set
    End Property

    Public Property [Sum]() As Double
        Get
            Return c_corSum
        End Get
        Set(ByVal value As Double)
            If c_corSum <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corSum")
                End If
                c_corSum = value
            End If
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return c_corComment
        End Get
        Set(ByVal value As String)
            If c_corComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corComment")
                End If
                c_corComment = value
            End If
        End Set
    End Property

    Public Property Ex() As XmlDocument
        Get
            Return c_corEx
        End Get
        Set(ByVal value As XmlDocument)
            ' The comparison is by XML text, so assigning a different document with identical
            ' content changes nothing.
            If c_corEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corEx")
                End If
                c_corEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the child under the "data" root if it is missing, then sets its text; because the
    ''' document is edited in place, Changed is not set and IsChanged is not raised.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_corEx("data")(name) Is Nothing Then c_corEx("data").AppendChild(c_corEx.CreateElement(name))
        c_corEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' With Ex holding "&lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;", GetEx("note") returns
    ''' "x" and GetEx("other", "-") returns "-".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_corEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_corEx("data")(name).InnerText
    End Function

    Public Property Applyed() As Date
        Get
            Return c_corApplyed
        End Get
        Set(ByVal value As Date)
            If c_corApplyed <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corApplyed")
                End If
                c_corApplyed = value
            End If
        End Set
    End Property

    Public Property Applyer() As String
        Get
            Return c_corApplyer
        End Get
        Set(ByVal value As String)
            If c_corApplyer <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "corApplyer")
                End If
                c_corApplyer = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The reader must already be positioned on a row; callers call Read before this.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_corID = reader("corID")
        c_corGUID = reader("corGUID")

        ' A NULL link is read as Guid.Empty.
        If IsDBNull(reader("corLink")) = False Then c_corLink = reader("corLink") Else c_corLink = Guid.Empty

        c_corContract = reader("corContract")
        c_corAuthor = reader("corAuthor")
        c_corCreateDate = reader("corCreateDate")
        c_corSum = reader("corSum")
        c_corComment = reader("corComment")

        ' A new document is built on every load, so a document taken earlier from Ex no longer
        ' belongs to this object after a Reload.
        c_corEx = New XmlDocument
        c_corEx.LoadXml(reader("corEx"))

        If IsDBNull(reader("corApplyed")) = False Then
            c_corApplyed = reader("corApplyed")
        Else
            ' Assigning Nothing to a Date stores Date.MinValue.
            c_corApplyed = Nothing
        End If
        If IsDBNull(reader("corApplyer")) = False Then
            c_corApplyer = reader("corApplyer")
        Else
            c_corApplyer = Nothing
        End If
        ' From here on, the property setters track changes.
        c_Loading = False
    End Sub

    Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing)
        ' Id 0 means an unsaved object, given an empty "data" root so that GetEx and SetEx work
        ' before any save.
        If id = 0 Then
            c_IsNew = True
            c_corEx = New XmlDocument
            c_corEx.LoadXml("<data />")
        Else
            Dim reader As soldaro.services.SessionReader
            reader = Program.Session.ExecuteReader("SELECT * FROM [CashProblems] WHERE corID = " & id, False, connection)
            ' If no row matches, the fields keep their defaults and IsNew stays False.
            If reader.Read = True Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no stored row to reread.
        If IsNew = True Then Exit Sub

        Dim reader As soldaro.services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [CashProblems] WHERE corID = " & c_corID, False, Nothing)
        If reader.Read = True Then
            LoadInfo(reader)
            ' LoadInfo does not touch Changed, so the refreshed state is reset here.
            c_Changed = False
        End If
        reader.Close()
    End Sub


    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String
        sql = SaveSQL()

        ' Success is judged by Session.LastException, not by the value returned from the call.
        If c_IsNew = True Then
            ' The statement ends with SELECT @@IDENTITY, so the scalar result is the new row's
            ' corID.
            c_corID = Program.Session.ExecuteScalar(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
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
        ' Only these six columns are written; Author, CreateDate, Applyed and Applyer are read by
        ' LoadInfo but never sent back by this class.
        Dim sqlData As New soldaro.services.SQL.classSQLCollection
        With sqlData
            .Add("corGUID", c_corGUID, False)
            ' An empty Guid is passed to the collection as Nothing, the reverse of LoadInfo
            ' reading NULL as Guid.Empty.
            If c_corLink = Nothing Then
                .Add("corLink", Nothing, False)
            Else
                .Add("corLink", c_corLink, False)
            End If
            .Add("corContract", c_corContract, False)
            .Add("corSum", c_corSum, False)
            .Add("corComment", c_corComment, False)
            .Add("corEx", c_corEx.InnerXml, False)
        End With

        Dim sql As String = ""
        ' For an existing row with corID 42, the result is "UPDATE [CashProblems]…" followed by "
        ' WHERE corID = 42".
        If c_IsNew = True Then
            sql = "INSERT INTO [CashProblems]" & sqlData.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [CashProblems]" & sqlData.UpdateData() & " WHERE corID = " & c_corID
        End If

        Return sql
    End Function

End Class
