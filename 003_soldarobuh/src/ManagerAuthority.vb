' ManagerAuthority keeps one row of the ManagerAuthority table in memory and writes it back. A
' constructor either starts a blank record (id 0) or fills the fields from a reader through
' LoadInfo. Property setters then record edits in c_Changed and raise IsChanged. Save turns the
' fields into an INSERT or an UPDATE, chosen by c_IsNew, and raises Created or Saved when it
' succeeds. Rights and Ex are XML documents; SetEx and GetEx read and write child elements of
' their "data" element. Edit hands the record to the AuthType definition selected by Type.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports soldaro.services
Imports soldaro.services.SQL
Imports DevExpress.XtraEditors

Public Class ManagerAuthority
    ''' <summary>
    ''' c_Loading is set by both constructors and cleared at the end of LoadInfo, or by the
    ''' constructor for a new record with id 0. When no row matches, it stays set, so setters
    ''' store values without marking Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading, c_Changed, c_IsNew As Boolean
    ''' <summary>
    ''' c_mauID stays 0 for a new record until Save's INSERT returns the identity value; Save's
    ''' UPDATE uses it as the WHERE key.
    ''' </summary>
    Private c_mauID, c_mauFirm As Integer
    Private c_mauGUID As Guid
    Private c_mauManager, c_mauNumber, c_mauDolgn As String
    Private c_mauDate, c_mauEndDate As Date

    ''' <summary>
    ''' A new record starts both documents as "&lt;data /&gt;"; a loaded record parses whatever text
    ''' the column holds. Save writes them back as InnerXml strings.
    ''' </summary>
    Private c_mauRights, c_mauEx As Xml.XmlDocument
    Private c_mauType As Integer
    ''' <summary>
    ''' The activation and discard fields are set only by the constructors and LoadInfo; no property
    ''' exposes them.
    ''' </summary>
    Private c_mauActive As Date, c_mauActivator As String
    Private c_mauDiscarded As Date, c_mauDiscarder, C_mauDiscardReason As String
    Private c_mauContract As Integer
    Private c_mauClient As Integer
    Private c_mauNumberScope As Integer

    ''' <summary>
    ''' IsChanged passes the column name of the edited property, for example "mauNumber", not the
    ''' property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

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

    ReadOnly Property ID() As Integer
        Get
            Return c_mauID
        End Get
    End Property
    Property GUID() As Guid
        Get
            Return c_mauGUID
        End Get
        Set(ByVal value As Guid)
            ' The event is raised before the field is assigned, so a handler that reads the
            ' property still sees the old value.
            If c_mauGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauGUID")
                End If
                c_mauGUID = value
            End If
        End Set
    End Property

    Property Manager() As String
        Get
            Return c_mauManager
        End Get
        Set(ByVal value As String)
            ' VB's <> on strings treats Nothing and "" as equal, so setting "" on a Nothing field
            ' counts as no change and the field stays Nothing.
            If c_mauManager <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauManager")
                End If
                c_mauManager = value
            End If
        End Set
    End Property

    Property Number() As String
        Get
            Return c_mauNumber
        End Get
        Set(ByVal value As String)
            If c_mauNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauNumber")
                End If
                c_mauNumber = value
            End If
        End Set
    End Property

    Property [Date]() As Date
        Get
            Return c_mauDate
        End Get
        Set(ByVal value As Date)
            If c_mauDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauDate")
                End If
                c_mauDate = value
            End If
        End Set
    End Property
    Property EndDate() As Date
        Get
            Return c_mauEndDate
        End Get
        Set(ByVal value As Date)
            If c_mauEndDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauEndDate")
                End If
                c_mauEndDate = value
            End If
        End Set
    End Property
    Property Dolgn() As String
        Get
            Return c_mauDolgn
        End Get
        Set(ByVal value As String)
            If c_mauDolgn <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauDolgn")
                End If
                c_mauDolgn = value
            End If
        End Set
    End Property

    Property Firm() As Integer
        Get
            Return c_mauFirm
        End Get
        Set(ByVal value As Integer)
            If c_mauFirm = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "mauFirm")
            End If

            c_mauFirm = value
        End Set
    End Property

    Property Rights() As Xml.XmlDocument
        Get
            Return c_mauRights
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' This compares the serialized markup rather than the references. Assigning a
            ' different document with identical markup is ignored, and the existing instance is
            ' kept.
            If c_mauRights.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauRights")
                End If
                c_mauRights = value
            End If
        End Set
    End Property

    Property Ex() As Xml.XmlDocument
        Get
            Return c_mauEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            If c_mauEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mauEx")
                End If
                c_mauEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ex("data") uses the XmlNode default indexer and returns the first child element named data.
    ''' On "&lt;data /&gt;", SetEx("a","1") appends an element and gives
    ''' "&lt;data&gt;&lt;a&gt;1&lt;/a&gt;&lt;/data&gt;". The document is edited in place, so Changed
    ''' is not set and IsChanged is not raised; Save still writes the current InnerXml.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If Ex("data")(name) Is Nothing Then
            Ex("data").AppendChild(Ex.CreateElement(name))
        End If
        Ex("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' The default is returned only when the element is absent. An element that exists but is empty
    ''' returns "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If Ex("data")(name) Is Nothing Then
            Return def
        End If
        Return Ex("data")(name).InnerText
    End Function

    ''' <summary>
    ''' The setters for Type, Contract, Client and NumberScope assign the field directly and never
    ''' touch c_Changed or raise IsChanged.
    ''' </summary>
    Property Type() As Integer
        Get
            Return c_mauType
        End Get
        Set(ByVal value As Integer)
            c_mauType = value
        End Set
    End Property
    Property Contract() As Integer
        Get
            Return c_mauContract
        End Get
        Set(value As Integer)
            c_mauContract = value
        End Set
    End Property
    Property Client() As Integer
        Get
            Return c_mauClient
        End Get
        Set(value As Integer)
            c_mauClient = value
        End Set
    End Property
    Property NumberScope() As Integer
        Get
            Return c_mauNumberScope
        End Get
        Set(value As Integer)
            c_mauNumberScope = value
        End Set
    End Property

    ''' <summary>
    ''' The reader must already be positioned on a row. mauRights and mauEx are parsed with LoadXml,
    ''' so column text that is not well-formed XML throws here, before c_Loading is cleared.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_mauID = reader("mauID")
        c_mauGUID = reader("mauGUID")
        c_mauManager = reader("mauManager")
        c_mauNumber = reader("mauNumber")

        c_mauDate = reader("mauDate")
        c_mauEndDate = reader("mauEndDate")
        c_mauFirm = reader("mauFirm")

        c_mauRights = New Xml.XmlDocument()
        c_mauRights.LoadXml(reader("mauRights"))
        c_mauEx = New Xml.XmlDocument()
        c_mauEx.LoadXml(reader("mauEx"))
        c_mauDolgn = reader("mauDolgn")
        c_mauType = reader("mauType")
        c_mauContract = reader("mauContract")

        c_mauNumberScope = reader("mauNumberScope")

        ' A DBNull activation date turns both activation fields into Nothing and "". The activator
        ' column is read only when a date is present, and the discard columns work the same way.
        If Not IsDBNull(reader("mauActive")) Then
            c_mauActive = reader("mauActive")
            c_mauActivator = reader("mauActivator")
        Else
            c_mauActive = Nothing
            c_mauActivator = ""
        End If

        If Not IsDBNull(reader("mauDiscarded")) Then
            c_mauDiscarded = reader("mauDiscarded")
            c_mauDiscarder = reader("mauDiscarder")
            C_mauDiscardReason = reader("mauDiscardReason")
        Else
            c_mauDiscarded = Nothing
            c_mauDiscarder = ""
            C_mauDiscardReason = ""
        End If

        c_Loading = False
    End Sub

    ''' <summary>
    ''' The defaults below are assigned first, and LoadInfo then overwrites the columns it reads.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        c_mauGUID = Guid.NewGuid
        c_mauDate = Today()
        ' AddMonths(12) gives the same calendar day one year later, and a day that doesn't exist
        ' there is moved back, so 29 February becomes 28 February.
        c_mauEndDate = Today().AddMonths(12)
        c_mauDolgn = ""
        c_mauType = 0
        c_mauContract = 0
        c_mauClient = 0
        c_mauNumberScope = 1
        c_mauActive = Nothing
        c_mauActivator = ""
        c_mauDiscarded = Nothing
        c_mauDiscarder = ""
        C_mauDiscardReason = ""

        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_mauGUID = Guid.NewGuid
        c_mauDate = Today()
        c_mauEndDate = Today().AddMonths(12)
        c_mauDolgn = ""
        c_mauType = 0
        c_mauContract = 0
        c_mauClient = 0
        c_mauNumberScope = 1
        c_mauActive = Nothing
        c_mauActivator = ""
        c_mauDiscarded = Nothing
        c_mauDiscarder = ""
        C_mauDiscardReason = ""
        ' id 0 makes a new record with empty "<data />" documents and IsNew True, and clears
        ' c_Loading at once so later edits are tracked.
        If id = 0 Then
            c_IsNew = True
            c_mauRights = New Xml.XmlDocument()
            c_mauRights.LoadXml("<data />")
            c_mauEx = New Xml.XmlDocument()
            c_mauEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' The id is concatenated into the query text, and the callback runs with the session's
            ' reader.
            Database.Session.ExecuteReader("SELECT * FROM [ManagerAuthority] WHERE mauID = " + CStr(id),
                Sub(e As Session.ReaderArgs)
                    ' Only the first matching row is read. With no match the defaults remain,
                    ' c_mauRights and c_mauEx stay Nothing, and IsNew stays False.
                    If e.Reader.Read() Then
                        LoadInfo(e.Reader)
                    End If

                End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Success is judged only by Database.Session.LastException being Nothing after the call.
    ''' Changed is cleared and the event raised only in that case.
    ''' </summary>
    Function Save() As Boolean
        Dim SQL As New classSQLCollection
        With SQL
            .Add("mauGUID", c_mauGUID, False)

            .Add("mauManager", c_mauManager, False)
            .Add("mauNumber", c_mauNumber, False)

            .Add("mauDate", c_mauDate, False)
            .Add("mauEndDate", c_mauEndDate, False)
            .Add("mauFirm", c_mauFirm, False)

            .Add("mauRights", c_mauRights.InnerXml, False)
            .Add("mauEx", c_mauEx.InnerXml, False)
            .Add("mauDolgn", c_mauDolgn, False)
            .Add("mauType", c_mauType, False)
            .Add("mauContract", c_mauContract, False)
        End With
        Dim sql_string As String = ""
        If c_IsNew Then
            ' "SELECT @@IDENTITY" makes ExecuteScalar return the identity produced by the insert,
            ' and that value becomes c_mauID. Clearing c_IsNew afterwards makes the next Save run
            ' an UPDATE for the same row.
            sql_string = "INSERT INTO [ManagerAuthority]" & SQL.InsertData() & " SELECT @@IDENTITY"
            c_mauID = Database.Session.ExecuteScalar(sql_string, False, Nothing)

            If Database.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The UPDATE is keyed on c_mauID alone, so it affects the row this object was loaded
            ' from or created as.
            sql_string = "UPDATE [ManagerAuthority]" & SQL.UpdateData() & " WHERE mauID = "
            sql_string = sql_string & CStr(c_mauID)
            Database.Session.Execute(sql_string, False, Nothing)

            If Database.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Type is used as the key into AuthType.Types to pick the definition for this record.
    ''' </summary>
    Public Function GetDefinition() As soldaro.buh.AuthType
        Return AuthType.Types(Type)
    End Function

    ''' <summary>
    ''' The returned definition's Edit receives this instance and decides the Boolean result.
    ''' </summary>
    Public Function Edit() As Boolean
        Return GetDefinition.Edit(Me)
    End Function

End Class
