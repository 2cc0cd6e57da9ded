' Represents one row of the CarVariation table as an editable object with change tracking.
' Construction sets defaults, then LoadInfo copies a row from a SessionReader, either passed in or
' fetched by ID, while c_Loading keeps change events quiet. Setters flag the object as changed and
' raise IsChanged only for real edits made outside loading. Save runs the text built by SaveSQL
' through Session, choosing insert or update by c_IsNew, and judges success by
' Session.LastException. Free-form extra values live as child elements of a root data element in
' the Ex XML document.
Imports System, System.Data, System.Data.SqlClient
Imports System.Xml
Imports soldaro.services
Imports soldaro.services.SQL

Imports lordetra.ui
Imports lordetra.ui.UI

Public Class CarVariation

#Region "Properties"
    ''' <summary>
    ''' c_Loading turns off change tracking while fields are filled from the database. c_Changed
    ''' records any edit since the load or the last successful save. c_IsNew decides whether Save
    ''' inserts or updates.
    ''' </summary>
    Private c_Loading, c_Changed, c_IsNew As Boolean
    Private c_cvrID As Integer

    Private c_cvrGUID As Guid
    Private c_cvrModel As Integer
    Private c_cvrTitle As String
    Private c_cvrYearBegin As Integer
    Private c_cvrYearEnd As Integer
    Private c_cvrUpdated As DateTime
    Private c_cvrCostPack As Integer
    ''' <summary>
    ''' Extra values are stored as XML. SetEx and GetEx expect a root element named data, which the
    ''' id 0 constructor creates for new objects.
    ''' </summary>
    Private c_cvrEx As XmlDocument
    Private c_cvrAuthor As String
    Private c_cvrOwn As Boolean
    Private c_cvrCarScheme As Integer
#End Region

    ''' <summary>
    ''' Builds the Title followed by the year range. A YearEnd of 0 means the range is open, and a
    ''' fixed marker replaces the end year: Title X with 2005 and 0 gives X, then "2005 - " and the
    ''' marker.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim s As String = c_cvrYearBegin & " - "
        If c_cvrYearEnd > 0 Then
            s = s & c_cvrYearEnd & "гг."
        Else
            s = s & "н.в."
        End If
        Return Title & " " & s
    End Function


#Region "Public properties"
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


#End Region

#Region "Get/Set"
    ''' <summary>
    ''' Every setter below follows the same pattern. An equal value is ignored. Otherwise, outside
    ''' loading, c_Changed is set and IsChanged is raised with the database column name, and then
    ''' the new value is stored.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return c_cvrID
        End Get
        Set(value As Integer)
            If c_cvrID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrID")
                End If
                c_cvrID = value
            End If
        End Set
    End Property

    Public Property GUID As System.Guid
        Get
            Return c_cvrGUID
        End Get
        Set(value As System.Guid)
            If c_cvrGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrGUID")
                End If
                c_cvrGUID = value
            End If
        End Set
    End Property

    Public Property Model As Integer
        Get
            Return c_cvrModel
        End Get
        Set(value As Integer)
            If c_cvrModel <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrModel")
                End If
                c_cvrModel = value
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return c_cvrTitle
        End Get
        Set(value As String)
            If c_cvrTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrTitle")
                End If
                c_cvrTitle = value
            End If
        End Set
    End Property

    Public Property YearBegin As Integer
        Get
            Return c_cvrYearBegin
        End Get
        Set(value As Integer)
            If c_cvrYearBegin <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrYearBegin")
                End If
                c_cvrYearBegin = value
            End If
        End Set
    End Property

    Public Property YearEnd As Integer
        Get
            Return c_cvrYearEnd
        End Get
        Set(value As Integer)
            If c_cvrYearEnd <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrYearEnd")
                End If
                c_cvrYearEnd = value
            End If
        End Set
    End Property

    Public Property Updated As DateTime
        Get
            Return c_cvrUpdated
        End Get
        Set(value As DateTime)
            If c_cvrUpdated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrUpdated")
                End If
                c_cvrUpdated = value
            End If
        End Set
    End Property

    Public Property CostPack As Integer
        Get
            Return c_cvrCostPack
        End Get
        Set(value As Integer)
            If c_cvrCostPack <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrCostPack")
                End If
                c_cvrCostPack = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compares by InnerXml, not by reference. Assigning a different document with identical
    ''' content is ignored, and the old instance is kept.
    ''' </summary>
    Public Property Ex As XmlDocument
        Get
            Return c_cvrEx
        End Get
        Set(value As XmlDocument)
            If c_cvrEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrEx")
                End If
                c_cvrEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the named child under data on first use, then overwrites its text. It edits the
    ''' document in place, so it neither sets Changed nor raises IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_cvrEx("data")(name) Is Nothing Then c_cvrEx("data").AppendChild(c_cvrEx.CreateElement(name))
        c_cvrEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the child's text, or def when no such child exists. The result is typed Object but
    ''' holds a String in both branches.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_cvrEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_cvrEx("data")(name).InnerText
        End If
    End Function

    Public Property Author As String
        Get
            Return c_cvrAuthor
        End Get
        Set(value As String)
            If c_cvrAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrAuthor")
                End If
                c_cvrAuthor = value
            End If
        End Set
    End Property

    Public Property Own As Boolean
        Get
            Return c_cvrOwn
        End Get
        Set(value As Boolean)
            If c_cvrOwn <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrOwn")
                End If
                c_cvrOwn = value
            End If
        End Set
    End Property

    Public Property CarScheme As Integer
        Get
            Return c_cvrCarScheme
        End Get
        Set(value As Integer)
            If c_cvrCarScheme <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cvrCarScheme")
                End If
                c_cvrCarScheme = value
            End If
        End Set
    End Property

#End Region

#Region "Events"
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)
#End Region

    ''' <summary>
    ''' Copies each column of the current reader row straight into the fields, bypassing the setters
    ''' so no events fire. Null cvrYearEnd, cvrCostPack and cvrCarScheme become 0, matching SaveSQL,
    ''' which writes 0 back as Nothing. The Ex document is rebuilt from the stored XML text.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_cvrID = reader("cvrID")
        c_cvrGUID = reader("cvrGUID")
        c_cvrModel = reader("cvrModel")
        c_cvrTitle = reader("cvrTitle")
        c_cvrYearBegin = reader("cvrYearBegin")
        If Not IsDBNull(reader("cvrYearEnd")) Then c_cvrYearEnd = reader("cvrYearEnd") Else c_cvrYearEnd = 0
        c_cvrUpdated = reader("cvrUpdated")
        If Not IsDBNull(reader("cvrCostPack")) Then c_cvrCostPack = reader("cvrCostPack") Else c_cvrCostPack = 0
        c_cvrEx = New XmlDocument
        c_cvrEx.LoadXml(reader("cvrEx"))
        c_cvrAuthor = reader("cvrAuthor")
        c_cvrOwn = reader("cvrOwn")
        If Not IsDBNull(reader("cvrCarScheme")) Then c_cvrCarScheme = reader("cvrCarScheme") Else c_cvrCarScheme = 0

        c_Loading = False
    End Sub

    ''' <summary>
    ''' Builds from a reader already positioned on a row. The defaults are set first, then LoadInfo
    ''' overwrites them.
    ''' </summary>
    Sub New(reader As SessionReader)
        c_Loading = True : c_Changed = False : c_IsNew = False
        c_cvrID = 0
        c_cvrGUID = System.Guid.NewGuid
        c_cvrModel = 0
        c_cvrTitle = ""
        c_cvrYearBegin = 1900
        c_cvrYearEnd = 0
        c_cvrUpdated = Now
        c_cvrCostPack = 0
        c_cvrAuthor = ""
        c_cvrOwn = True
        c_cvrCarScheme = 0

        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Loads by ID through Session, optionally on a given connection. ID 0 yields a new object with
    ''' an empty data document. For any other ID with no matching row, the defaults remain, c_IsNew
    ''' stays False and Ex is left unset.
    ''' </summary>
    Sub New(id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True : c_Changed = False : c_IsNew = False
        c_cvrID = 0
        c_cvrGUID = System.Guid.NewGuid
        c_cvrModel = 0
        c_cvrTitle = ""
        c_cvrYearBegin = 1900
        c_cvrYearEnd = 0
        c_cvrUpdated = Now
        c_cvrCostPack = 0
        c_cvrAuthor = ""
        c_cvrOwn = True
        c_cvrCarScheme = 0

        If id = 0 Then
            c_IsNew = True
            c_cvrEx = New XmlDocument
            c_cvrEx.LoadXml("<data />")

        Else
            Dim r As SessionReader
            r = Session.ExecuteReader("SELECT * FROM [CarVariation] WHERE cvrID = " & id, False, connection)
            If r.Read Then
                LoadInfo(r)
            End If
            r.Close()
        End If
        ' Set here as well, so change tracking starts after construction whether or not a row was
        ' loaded.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Refetches the row for the current ID and discards local edits. New objects have no row yet
    ''' and are skipped. Changed is cleared only when the row is found.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Dim r As SessionReader
        r = Session.ExecuteReader("SELECT * FROM [CarVariation] WHERE cvrID = " & c_cvrID, False, Nothing)
        If r.Read() Then
            LoadInfo(r)
            c_Changed = False
        End If
        r.Close()
    End Sub

    ''' <summary>
    ''' For a new object, the batch from SaveSQL runs as a scalar query and its first result becomes
    ''' the ID. For an existing object, the batch runs as a plain update. Success means only that
    ''' Session.LastException is Nothing; then the flags are reset and ObjectCreated or ObjectSaved
    ''' is raised. On failure the flags stay as they were and False is returned.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim q As String = Me.SaveSQL
        If c_IsNew Then
            c_cvrID = Session.ExecuteScalar(q, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(q, False, connection)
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
    ''' Gathers column values in a classSQLCollection and renders an INSERT or UPDATE statement from
    ''' it. A zero YearEnd, a zero CarScheme and a non-positive CostPack are passed as Nothing, so a
    ''' CostPack of -5 is written like 0 and reloads as 0. Title is trimmed first.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim q As New classSQLCollection
        With q
            .Add("cvrGUID", c_cvrGUID, False)
            .Add("cvrModel", c_cvrModel, False)
            .Add("cvrTitle", Trim(c_cvrTitle), False)
            .Add("cvrYearBegin", c_cvrYearBegin, False)
            If c_cvrYearEnd = 0 Then .Add("cvrYearEnd", Nothing, False) Else .Add("cvrYearEnd", c_cvrYearEnd, False)
            ' Entries added with True carry SQL expressions rather than literal values, so the
            ' server supplies the update time.
            .Add("cvrUpdated", "getdate()", True)
            If c_cvrCostPack > 0 Then .Add("cvrCostPack", c_cvrCostPack, False) Else .Add("cvrCostPack", Nothing, False)
            .Add("cvrOwn", c_cvrOwn, False)
            .Add("cvrEx", c_cvrEx.InnerXml, False)
            If c_cvrCarScheme = 0 Then .Add("cvrCarScheme", Nothing, False) Else .Add("cvrCarScheme", c_cvrCarScheme, False)
        End With

        Dim out As String = ""
        If c_IsNew Then
            ' The SELECT placed before the INSERT is the result that Save reads back as the new
            ' ID.
            q.Add("cvrID", "dbo.car_VariantID()", True)
            out = "SELECT dbo.car_VariantID()" & vbCrLf &
                  "INSERT INTO [CarVariation]" & q.InsertData
        Else
            out = "UPDATE [CarVariation]" & q.UpdateData &
                  " WHERE cvrID = " & c_cvrID
        End If

        Return out
    End Function

    ''' <summary>
    ''' Opens the variation editor form on this object and returns that form's result.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim f As New frmCarVariation
        Return f.Edit(Me)
    End Function

End Class
