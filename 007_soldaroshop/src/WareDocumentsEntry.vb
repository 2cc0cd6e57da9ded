''' <summary>
''' A single line of a warehouse document that mirrors one WareDocumentsEntry row, tracks edits to
''' it and writes itself back. Both constructors set defaults with the loading flag on. They then
''' either fill the fields from a reader row through LoadInfo or start a new entry whose extra data
''' is an empty data element. Clearing the flag at the end means later setter calls mark the entry
''' Changed and raise IsChanged. Save runs the statement built by SaveSQL, inserting a new entry and
''' keeping the returned identity as ID, or updating an existing one by wdeID.
''' </summary>
Public Class WareDocumentsEntry
    ''' <summary>
    ''' True while a constructor or LoadInfo fills the fields, so setters store values without
    ''' marking Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' Chooses INSERT or UPDATE in SaveSQL, and is cleared only after a successful insert in Save.
    ''' </summary>
    Private c_IsNew As Boolean
    Private c_wdeID As Integer
    Private c_wdeGUID As Guid
    Private c_wdeDocument As Integer
    Private c_wdeDevision As Integer
    Private c_wdeCode As Integer
    Private c_wdeName As String
    Private c_wdeCount As Double
    Private c_wdePrice As Double
    ''' <summary>
    ''' Extra values kept as XML whose root element must be named data, since ExSet and ExGet index
    ''' into that root directly.
    ''' </summary>
    Private c_wdeEx As Xml.XmlDocument
    Private c_wdeNalog As Double
    ''' <summary>
    ''' Guid.Empty means no link: SaveSQL writes it as NULL and LoadInfo reads a NULL back as
    ''' Guid.Empty.
    ''' </summary>
    Private c_wdeLink As Guid
    Private c_wdeIgnorePrice As Boolean
    Private c_owner As WareDocument
    Private c_gooddata As GoodData
    Private c_wdeMarkID As Integer
    ''' <summary>
    ''' The prop argument carries the column name, such as "wdePrice", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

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
            Return c_wdeID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_wdeGUID
        End Get
        Set(value As Guid)
            ' Only a real change counts, and the event is raised before the field is assigned, so
            ' a handler reading GUID still sees the old value; the other setters below follow the
            ' same pattern.
            If c_wdeGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeGUID")
                End If
                c_wdeGUID = value
            End If
        End Set
    End Property

    Public Property Link As Guid
        Get
            Return c_wdeLink
        End Get
        Set(value As Guid)
            If c_wdeLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeLink")
                End If
                c_wdeLink = value
            End If
        End Set
    End Property

    Public Property Document As Integer
        Get
            Return c_wdeDocument
        End Get
        Set(value As Integer)
            If c_wdeDocument <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeDocument")
                End If
                c_wdeDocument = value
            End If
        End Set
    End Property

    Public Property Devision As Integer
        Get
            Return c_wdeDevision
        End Get
        Set(value As Integer)
            If c_wdeDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeDevision")
                End If
                c_wdeDevision = value
            End If
        End Set
    End Property

    Public Property Code As Integer
        Get
            Return c_wdeCode
        End Get
        Set(value As Integer)
            If c_wdeCode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeCode")
                End If
                c_wdeCode = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_wdeName
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so setting Nothing on an empty
            ' name changes nothing and raises no event.
            If c_wdeName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeName")
                End If
                c_wdeName = value
            End If
        End Set
    End Property

    Public Property Count As Double
        Get
            Return c_wdeCount
        End Get
        Set(value As Double)
            If c_wdeCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeCount")
                End If
                c_wdeCount = value
            End If
        End Set
    End Property

    Public Property Price As Double
        Get
            Return c_wdePrice
        End Get
        Set(value As Double)
            If c_wdePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdePrice")
                End If
                c_wdePrice = value
            End If
        End Set
    End Property

    Public Property Nalog As Double
        Get
            Return c_wdeNalog
        End Get
        Set(value As Double)
            If c_wdeNalog <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeNalog")
                End If
                c_wdeNalog = value
            End If
        End Set
    End Property

    Public Property IgnorePrice As Boolean
        Get
            Return c_wdeIgnorePrice
        End Get
        Set(value As Boolean)
            If c_wdeIgnorePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wdeIgnorePrice")
                End If
                c_wdeIgnorePrice = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unrounded gross amount; NalogSumm rounds this same product before using it.
    ''' </summary>
    Public ReadOnly Property Summ As Double
        Get
            Return c_wdeCount * c_wdePrice
        End Get
    End Property

    Public Property GoodData As GoodData
        Get
            GoodData = c_gooddata
        End Get
        Set(value As GoodData)
            ' Copies the good's code straight into the field, bypassing the Code setter, so this
            ' neither marks Changed nor raises IsChanged; Nothing resets the code to 0.
            c_gooddata = value
            If c_gooddata IsNot Nothing Then
                c_wdeCode = c_gooddata.Code
            Else
                c_wdeCode = 0
            End If
        End Set
    End Property

    Public Property Owner As WareDocument
        Get
            Return c_owner
        End Get
        Set(value As WareDocument)
            ' Takes the owner's ID as the document number without change tracking; setting Nothing
            ' keeps the previous document number.
            c_owner = value
            If c_owner IsNot Nothing Then
                c_wdeDocument = c_owner.ID
            End If
        End Set
    End Property

    Public Property Ex As Xml.XmlDocument
        Get
            Return c_wdeEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Replacing the whole XML document is not tracked as a change.
            c_wdeEx = value
        End Set
    End Property

    Public ReadOnly Property NalogSumm As Double
        Get
            ' Tax contained in a tax-inclusive amount: with Count 2, Price 59.5 and Nalog 19, spr
            ' is 119.00 and the result is 119 × 19 / 119 = 19.00. With spr 100 and Nalog 20 it is
            ' 16.666…, rounded to 16.67.
            Dim spr As Double = (Me.Count * Me.Price)
            spr = Math.Round(spr, 2, MidpointRounding.AwayFromZero)
            Dim rs As Double = spr * Me.Nalog / (100 + Me.Nalog)
            rs = Math.Round(rs, 2, MidpointRounding.AwayFromZero)
            Return rs
        End Get
    End Property

    Public Sub ExSet(name As String, value As String)
        ' Creates the child element under data on first use, then sets its text. Edits made here
        ' do not mark the entry Changed.
        If c_wdeEx("data")(name) Is Nothing Then
            c_wdeEx("data").AppendChild(c_wdeEx.CreateElement(name))
        End If
        c_wdeEx("data")(name).InnerText = value
    End Sub

    Public Property MarkID As Integer
        Get
            MarkID = c_wdeMarkID
        End Get
        Set(value As Integer)
            ' Unlike the tracked properties, assigning MarkID never marks Changed or raises
            ' IsChanged.
            c_wdeMarkID = value
        End Set
    End Property

    Public Function ExGet(name As String, Optional def As String = "") As String
        ' Returns def only when the element is absent; an element that exists but is empty yields
        ' "".
        If c_wdeEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_wdeEx("data")(name).InnerText
        End If
    End Function

    Private Sub LoadInfo(reader As soldaro.services.Session.ReaderArgs)
        ' Assigns the fields directly, bypassing the setters. Only wdeNalog, wdeLink and wdeMarkID
        ' are checked for DBNull, mapped to 0, Guid.Empty and 0; the other columns are converted
        ' as read.
        c_wdeID = reader.Values("wdeID")
        c_wdeGUID = reader.Values("wdeGUID")
        c_wdeDocument = reader.Values("wdeDocument")
        c_wdeDevision = reader.Values("wdeDevision")
        c_wdeCode = reader.Values("wdeCode")
        c_wdeName = reader.Values("wdeName")
        c_wdeCount = reader.Values("wdeCount")
        c_wdePrice = reader.Values("wdePrice")
        If IsDBNull(reader.Values("wdeNalog")) Then
            c_wdeNalog = 0
        Else
            c_wdeNalog = reader.Values("wdeNalog")
        End If
        If IsDBNull(reader.Values("wdeLink")) Then
            c_wdeLink = Nothing
        Else
            c_wdeLink = reader.Values("wdeLink")
        End If
        If IsDBNull(reader.Values("wdeMarkID")) Then
            c_wdeMarkID = 0
        Else
            c_wdeMarkID = reader.Values("wdeMarkID")
        End If
        c_wdeIgnorePrice = reader.Values("wdeIgnorePrice")
        ' The stored text must be well-formed XML, or LoadXml throws.
        c_wdeEx.LoadXml(reader.Values("wdeEx"))
        ' The good is built from the same reader row, which also carries the joined Goods columns
        ' when loaded by id.
        c_gooddata = New GoodData(reader)
        ' Loading ends here, or in the constructor for a new entry. Before that, setters store
        ' values without marking Changed or raising IsChanged.
        c_Loading = False
    End Sub

    Sub New(reader As soldaro.services.Session.ReaderArgs)
        ' Expects a reader already positioned on a row; the entry is treated as existing, so IsNew
        ' stays False.
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' A fresh GUID only matters when no row is loaded, because LoadInfo overwrites it.
        c_wdeGUID = Guid.NewGuid()
        c_wdeName = ""
        c_wdeEx = New Xml.XmlDocument
        c_wdeNalog = 0.00
        c_wdeLink = Nothing
        c_wdeIgnorePrice = False
        c_owner = Nothing
        c_gooddata = Nothing
        c_wdeMarkID = 0
        LoadInfo(reader)
    End Sub

    Sub New(Optional id As Integer = 0)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_wdeGUID = Guid.NewGuid()
        c_wdeName = ""
        c_wdeEx = New Xml.XmlDocument
        c_wdeNalog = 0.00
        c_wdeLink = Nothing
        c_wdeIgnorePrice = False
        c_owner = Nothing
        c_gooddata = Nothing
        c_wdeMarkID = 0
        ' An id of 0 means a new entry that is never read from the database.
        If id = 0 Then
            c_wdeEx.LoadXml("<data />")
            c_IsNew = True
            c_Loading = False
        Else
            ' With the inner join, an entry whose wdeCode has no Goods row returns no row. The
            ' object then starts as a new entry, as for id 0.
            Program.Session.ExecuteReader("SELECT * FROM [WareDocumentsEntry] " & vbCrLf &
                "inner join Goods on tvCode = wdeCode" & vbCrLf &
                "WHERE wdeID = " & id, Sub(reader)
                                           ' Only the first returned row is used; the id is an
                                           ' Integer, so it is concatenated into the query as
                                           ' digits.
                                           If (reader.Read) Then
                                               LoadInfo(reader)
                                           Else
                                               c_wdeEx.LoadXml("<data />")
                                               c_IsNew = True
                                               c_Loading = False
                                           End If
                                       End Sub, 60)
        End If
    End Sub

    Function SaveSQL() As String
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("wdeGUID", c_wdeGUID.ToString)
            .Add("wdeDocument", c_wdeDocument)
            .Add("wdeDevision", c_wdeDevision)
            .Add("wdeCode", c_wdeCode)
            .Add("wdeName", c_wdeName)
            .Add("wdeCount", c_wdeCount)
            .Add("wdePrice", c_wdePrice)
            .Add("wdeNalog", c_wdeNalog)
            .Add("wdeEx", c_wdeEx.InnerXml)
            ' Comparing a Guid with Nothing tests for Guid.Empty, so an unset link is stored as
            ' NULL rather than an all-zero GUID.
            If c_wdeLink = Nothing Then
                .Add("wdeLink", Nothing)
            Else
                .Add("wdeLink", c_wdeLink)
            End If
            .Add("wdeIgnorePrice", c_wdeIgnorePrice)
            .Add("wdeMarkID", c_wdeMarkID)
        End With
        If c_IsNew Then
            Return "INSERT INTO [WareDocumentsEntry]" & sql.InsertData() &
                " SELECT @@IDENTITY"
        Else
            Return "UPDATE [WareDocumentsEntry]" & sql.UpdateData() &
                " WHERE wdeID = " & c_wdeID
        End If
    End Function

    Function Save(Optional connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The optional connection is passed through to the session. Success is judged by
        ' Session.LastException being Nothing after the call, and on failure Changed is left set.
        Dim _sql As String = SaveSQL()
        If c_IsNew Then
            ' For an insert the scalar result is the new identity from SELECT @@IDENTITY, which
            ' becomes ID.
            c_wdeID = Program.Session.ExecuteScalar(_sql, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                ' Flags are cleared before Created is raised, so handlers see a saved entry with
                ' its new ID and a later Save issues an UPDATE.
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(_sql, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                ' An update keeps the same ID; only the Changed flag is cleared before Saved is
                ' raised.
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
