' Maps one row of the WorkCatalog table onto an object that can be loaded, tracked for edits and
' written back. A row arrives either as a SessionReader passed in or from a query by id run on
' PublicData.Session. LoadInfo copies the columns and then ends the loading phase, so that only
' later property assignments set Changed and raise IsChanged. Save builds its statement with
' SaveSQL, inserting new objects and updating others, then clears Changed and raises ObjectCreated
' or ObjectSaved. Extra name/value pairs live as child elements of a "data" root in an XML
' document.
Imports soldaro.services, soldaro.services.SQL

Imports System.Data.SqlClient
Imports System.Net.Sockets

Public Class WorkCatalog

    #Region "Internal data"

    ''' <summary>
    ''' Only LoadInfo sets this to False. An object built with id 0, or whose id matched no row,
    ''' stays in loading mode, so its setters store values without marking Changed or raising
    ''' IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_wctID As Integer
    Private c_wctGUID As Guid = Guid.NewGuid
    Private c_wctExternalID As String = ""
    Private c_wctTitle As String = ""
    Private c_wctActive As Boolean = True
    Private c_wctAuthor As String = ""
    Private c_wctCreated As Date = Now
    ''' <summary>
    ''' Holds a root element named "data", which SetEx and GetEx index into. It is filled by
    ''' LoadInfo or by the id 0 constructor, and otherwise stays Nothing.
    ''' </summary>
    Private c_wctEx As Xml.XmlDocument

    #End Region

    #Region "Access data"

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return (c_IsNew)
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return (c_Changed)
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return (c_wctID)
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return (c_wctGUID)
        End Get
        Set(ByVal Value As Guid)
            ' Each setter acts only on a different value and raises IsChanged before storing it. A
            ' handler that reads the property during the event therefore still sees the old value.
            If (c_wctGUID <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctGUID")
                End If
                c_wctGUID = Value
            End If
        End Set
    End Property

    Public Property ExternalID() As String
        Get
            Return (c_wctExternalID)
        End Get
        Set(ByVal Value As String)
            If (c_wctExternalID <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctExternalID")
                End If
                c_wctExternalID = Value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return (c_wctTitle)
        End Get
        Set(ByVal Value As String)
            If (c_wctTitle <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctTitle")
                End If
                c_wctTitle = Value
            End If
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return (c_wctActive)
        End Get
        Set(ByVal Value As Boolean)
            If (c_wctActive <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctActive")
                End If
                c_wctActive = Value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return (c_wctAuthor)
        End Get
        Set(ByVal Value As String)
            If (c_wctAuthor <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctAuthor")
                End If
                c_wctAuthor = Value
            End If
        End Set
    End Property

    Public Property Created() As Date
        Get
            Return (c_wctCreated)
        End Get
        Set(ByVal Value As Date)
            If (c_wctCreated <> Value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctCreated")
                End If
                c_wctCreated = Value
            End If
        End Set
    End Property


    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' A missing element is appended first. For example, SetEx("color", "red") on "<data />"
        ' yields "<data><color>red</color></data>". This edits the document in place, so it
        ' neither sets Changed nor raises IsChanged.
        If c_wctEx("data")(name) Is Nothing Then
            c_wctEx("data").AppendChild(c_wctEx.CreateElement(name))
        End If
        c_wctEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when no child of that name exists. An element that exists but is empty
    ''' returns "" instead.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "")
        If c_wctEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_wctEx("data")(name).InnerText
        End If
    End Function


    Public Property Ex() As Xml.XmlDocument
        Get
            Return (c_wctEx)
        End Get
        Set(ByVal Value As Xml.XmlDocument)
            ' Compares serialized XML, so assigning an equal document is ignored. A different one
            ' replaces the reference, and later SetEx calls then modify the caller's document.
            If (c_wctEx.InnerXml <> Value.InnerXml) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wctEx")
                End If
                c_wctEx = Value
            End If
        End Set
    End Property

    #End Region

    #Region "Internal procedures"

    ''' <summary>
    ''' Column values are assigned through implicit conversion. The wctEx column must hold
    ''' well-formed XML, or LoadXml throws. Changed is left untouched, so a Reload after edits still
    ''' reports Changed.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wctID = reader("wctID")
        c_wctGUID = reader("wctGUID")
        c_wctExternalID = reader("wctExternalID")
        c_wctTitle = reader("wctTitle")
        c_wctActive = reader("wctActive")
        c_wctAuthor = reader("wctAuthor")
        c_wctCreated = reader("wctCreated")
        c_wctEx = New Xml.XmlDocument()
        c_wctEx.LoadXml(reader("wctEx"))
        c_Loading = False
    End Sub

    #End Region

    #Region "Public procedures"

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 creates an unsaved object with an empty "&lt;data /&gt;" document. Any other id
    ''' is formatted into the query as an integer.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If (id = 0) Then
            c_IsNew = True
            c_wctEx = New Xml.XmlDocument()
            c_wctEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkCatalog] WHERE wctID = {0}", id), False, connection)
            ' When no row matches, every field keeps its initializer value and c_wctEx stays
            ' Nothing.
            If (reader.Read()) Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no row to read back yet.
        If (IsNew()) Then Exit Sub
        Dim reader As SessionReader = PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkCatalog] WHERE wctID = {0}", c_wctID), False, Nothing)
        If (reader.Read()) Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Success is judged by Session.LastException rather than by a returned value. On insert, the
    ''' scalar result becomes the object's ID.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If (c_IsNew) Then
            c_wctID = PublicData.Session.ExecuteScalar(sql, False, connection)
            If (PublicData.Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return (True)
            Else
                Return (False)
            End If
        Else
            PublicData.Session.Execute(sql, False, connection)
            If (PublicData.Session.LastException Is Nothing) Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return (True)
            Else
                Return (False)
            End If
        End If
    End Function

    ''' <summary>
    ''' Only GUID, ExternalID, Title, Active and Ex are written. Changes to Author or Created are
    ''' therefore never saved by this statement.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim data As New classSQLCollection
        With data
            .Add("wctGUID", c_wctGUID, False)
            .Add("wctExternalID", c_wctExternalID, False)
            .Add("wctTitle", c_wctTitle, False)
            .Add("wctActive", c_wctActive, False)
            .Add("wctEx", c_wctEx.InnerXml, False)
        End With
        Dim sql As String = ""
        If (c_IsNew) Then
            ' The trailing SELECT @@IDENTITY makes the new key the scalar that Save reads with
            ' ExecuteScalar.
            sql = String.Format("INSERT INTO [WorkCatalog]{0} SELECT @@IDENTITY", data.InsertData())
        Else
            sql = String.Format("UPDATE [WorkCatalog]{0} WHERE wctID = {1}", data.UpdateData(), c_wctID)
        End If
        Return (sql)
    End Function

    ''' <summary>
    ''' Opens a frmWorkCatalog editor on this instance and passes back whatever its Edit call
    ''' returns.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim edobj As New frmWorkCatalog()
        Return (edobj.Edit(Me))
    End Function

    #End Region

End Class
