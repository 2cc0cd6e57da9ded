' Holds one row of the [dbo].[Warehouse] table in memory, tracks edits to it and writes it back.
' The constructors and LoadInfo fill the fields. While c_Loading is True, the setters store values
' silently. After that, each real change sets Changed and raises IsChanged. Extra settings live as
' child elements of the "data" root of the c_whEx XML document and are read and written through
' GetEx and SetEx. That root's "mail" element backs the Mail settings. Save inserts or updates the
' row through Program.Session, and a shared list caches every warehouse for lookups.
Imports soldaro.services
Imports System.Data.SqlClient
Imports soldaro.tasks
Imports soldaro.pos
Imports soldaro.tasks.states
Imports soldaro.device
Imports soldaro.services.Session
Imports soldaro.images

Public Class Warehouse


    ''' <summary>
    ''' Stays True until LoadInfo or the id constructor finishes. While it is True, setters
    ''' store values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by the property setters once loading is over, and by SetEx at any time. Only a
    ''' successful Save clears it.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only when the id constructor gets 0. Save uses it to choose INSERT over UPDATE and
    ''' clears it after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False


    Private c_whID As Integer
    Private c_whName As String = ""
    Private c_whShotName As String = ""
    Private c_whServer As String = ""
    Private c_whLastUpdate As Date = Today
    Private c_whHasBankInvoices As Boolean = True
    Private c_whDistance As Integer = 0
    ''' <summary>
    ''' Each instance gets a fresh Guid, and a new warehouse is inserted with it. LoadInfo
    ''' overwrites it for existing rows.
    ''' </summary>
    Private c_whGUID As Guid = Guid.NewGuid
    Private c_whPriority As Integer = 0
    Private c_whEtryPoint As String = ""
    Private c_whActive As Boolean = True
    ''' <summary>
    ''' Only LoadInfo and the id constructor assign this document. GetEx, SetEx and the
    ''' properties built on them need it to be set first.
    ''' </summary>
    Private c_whEx As Xml.XmlDocument
    Private c_whAddress As String = ""
    Private c_whTelephone As String = ""
    Private c_whSubdevisionIndex As Integer = 0
    ''' <summary>
    ''' Wraps the "mail" element of c_whEx. It is rebuilt wherever c_whEx is replaced, so it always
    ''' points into the current document.
    ''' </summary>
    Private c_mailsettings As soldaro.pos.MailSettings
    Private c_whCoords As String = ""
    Private c_whAssignedFirm As Integer = 0
    Private c_whTown As Integer = 0

    ''' <summary>
    ''' prop carries the column or extras key name, such as "whName" or "directorid", not the .NET
    ''' property name.
    ''' </summary>
    Event IsChanged(sender As Object, prop As String)
    Event Created(sender As Object)
    Event Saved(sender As Object)

    Public ReadOnly Property Mail() As soldaro.pos.MailSettings
        Get
            Return c_mailsettings
        End Get
    End Property

    ''' <summary>
    ''' Returns the name, so lists and combo boxes that show objects display the warehouse name.
    ''' </summary>
    Overrides Function ToString() As String
        Return c_whName
    End Function

    ''' <summary>
    ''' Stored in the extras element "yulsunid". A missing element yields "0", which converts to 0.
    ''' The setter goes through SetEx, so it marks Changed even during loading or when the value is
    ''' the same, and raises no IsChanged.
    ''' </summary>
    Public Property JalsaniaID As Integer
        Get
            Return Me.GetEx("yulsunid", "0")
        End Get
        Set(value As Integer)
            Me.SetEx("yulsunid", value)
        End Set
    End Property

    ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    Public Property ID As Integer
        Get
            Return c_whID
        End Get
        Set(value As Integer)
            ' Each setter follows this pattern. Assigning an equal value does nothing. The event
            ' is raised before the field is written, so a handler that reads the property still
            ' sees the old value. Changing ID on a loaded warehouse changes which row Save's
            ' UPDATE targets.
            If c_whID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whID")
                End If
                c_whID = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_whName
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning Nothing over an
            ' empty name is not counted as a change.
            If c_whName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whName")
                End If
                c_whName = value
            End If
        End Set
    End Property

    Public Property ShotName As String
        Get
            Return c_whShotName
        End Get
        Set(value As String)
            If c_whShotName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whShotName")
                End If
                c_whShotName = value
            End If
        End Set
    End Property

    Public Property Server As String
        Get
            Return c_whServer
        End Get
        Set(value As String)
            If c_whServer <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whServer")
                End If
                c_whServer = value
            End If
        End Set
    End Property

    Public Property Coords As String
        Get
            Return c_whCoords
        End Get
        Set(value As String)
            If c_whCoords <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whCoords")
                End If
                c_whCoords = value
            End If
        End Set
    End Property

    Public Property LastUpdate As Date
        Get
            Return c_whLastUpdate
        End Get
        Set(value As Date)
            If c_whLastUpdate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whLastUpdate")
                End If
                c_whLastUpdate = value
            End If
        End Set
    End Property

    Public Property HasBankInvoices As Boolean
        Get
            Return c_whHasBankInvoices
        End Get
        Set(value As Boolean)
            If c_whHasBankInvoices <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whHasBankInvoices")
                End If
                c_whHasBankInvoices = value
            End If
        End Set
    End Property

    Public Property Distance As Integer
        Get
            Return c_whDistance
        End Get
        Set(value As Integer)
            If c_whDistance <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whDistance")
                End If
                c_whDistance = value
            End If
        End Set
    End Property

    Public Property GUID As Guid
        Get
            Return c_whGUID
        End Get
        Set(value As Guid)
            If c_whGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whGUID")
                End If
                c_whGUID = value
            End If
        End Set
    End Property

    Public Property Priority As Integer
        Get
            Return c_whPriority
        End Get
        Set(value As Integer)
            If c_whPriority <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whPriority")
                End If
                c_whPriority = value
            End If
        End Set
    End Property

    Public Property EtryPoint As String
        Get
            Return c_whEtryPoint
        End Get
        Set(value As String)
            If c_whEtryPoint <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whEtryPoint")
                End If
                c_whEtryPoint = value
            End If
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return c_whActive
        End Get
        Set(value As Boolean)
            If c_whActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whActive")
                End If
                c_whActive = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the element under "data" if it is missing. Integer and Boolean arguments arrive as
    ''' their string forms, for example True becomes "True". Changed is always set, even while
    ''' loading and even for an unchanged value, and no IsChanged is raised. c_whEx must already
    ''' hold a "data" root.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_whEx("data")(name) Is Nothing Then
            c_whEx("data").AppendChild(c_whEx.CreateElement(name))
        End If
        c_Changed = True
        c_whEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' def is returned only when the element is absent. An element that exists but is empty returns
    ''' "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If c_whEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_whEx("data")(name).InnerText
    End Function

    Public Property Ex As Xml.XmlDocument
        Get
            Return c_whEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Documents are compared by markup, so assigning a different document with identical
            ' XML is ignored.
            If c_whEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whEx")
                End If
                c_whEx = value
                ' The new document gets a "mail" element if it lacks one, and MailSettings is
                ' rebuilt over it, so Mail never refers to the replaced document.
                If c_whEx("data")("mail") Is Nothing Then
                    c_whEx("data").AppendChild(c_whEx.CreateElement("mail"))
                End If
                c_mailsettings = New MailSettings(c_whEx("data")("mail"))
            End If
        End Set
    End Property

    Public Property Address As String
        Get
            Return c_whAddress
        End Get
        Set(value As String)
            If c_whAddress <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whAddress")
                End If
                c_whAddress = value
            End If
        End Set
    End Property

    Public Property Telephone As String
        Get
            Return c_whTelephone
        End Get
        Set(value As String)
            If c_whTelephone <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whTelephone")
                End If
                c_whTelephone = value
            End If
        End Set
    End Property

    Public Property SubdevisionIndex As Integer
        Get
            Return c_whSubdevisionIndex
        End Get
        Set(value As Integer)
            If c_whSubdevisionIndex <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whSubdevisionIndex")
                End If
                c_whSubdevisionIndex = value
            End If
        End Set
    End Property

    Public Property AssignedFirm As Integer
        Get
            Return c_whAssignedFirm
        End Get
        Set(value As Integer)
            If c_whAssignedFirm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whAssignedFirm")
                End If
                c_whAssignedFirm = value
            End If
        End Set
    End Property

    Public Property Town As Integer
        Get
            Return c_whTown
        End Get
        Set(value As Integer)
            If c_whTown <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "whTown")
                End If
                c_whTown = value
            End If
        End Set
    End Property

    Property IsolatedEnds As Boolean
        Get
            ' True only when the stored text is exactly "True". A missing element gives False.
            ' SetEx writes True as "True", so the value round-trips.
            Return Me.GetEx("endsisolation", "") = "True"
        End Get
        Set(value As Boolean)
            Dim x As String = Me.GetEx("endsisolation", "")
            If (x = "True") <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "endsisolation")
                End If
                ' SetEx sets c_Changed itself, so this marks the object changed even while
                ' c_Loading is True.
                SetEx("endsisolation", value)
            End If
        End Set
    End Property

    Public Property DirectorID As Integer
        Get
            ' The stored string is converted implicitly to Integer, and a missing element reads as
            ' 0.
            Return Me.GetEx("directorid", "0")
        End Get
        Set(value As Integer)
            Dim x As String = Me.GetEx("directorid", "")
            ' Val("") is 0, so setting 0 when the element is absent writes nothing. With stored
            ' "12" and value 12, nothing changes either.
            If Val(x) <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "directorid")
                End If
                SetEx("directorid", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies each column by name with implicit conversions. Only whCoords is checked for DBNull.
    ''' whEx must parse as XML with a "data" root, because every extras access indexes
    ''' c_whEx("data"). A missing "mail" element is added in memory here and is written to the row
    ''' on the next Save.
    ''' </summary>
    Private Sub LoadInfo(reader As ReaderArgs)
        c_whID = reader.Values("whID")
        c_whName = reader.Values("whName")
        c_whShotName = reader.Values("whShotName")
        c_whServer = reader.Values("whServer")
        c_whLastUpdate = reader.Values("whLastUpdate")
        c_whHasBankInvoices = reader.Values("whHasBankInvoices")
        c_whDistance = reader.Values("whDistance")
        c_whGUID = reader.Values("whGUID")
        c_whPriority = reader.Values("whPriority")
        c_whEtryPoint = reader.Values("whEtryPoint")
        c_whActive = reader.Values("whActive")
        c_whEx = New Xml.XmlDocument
        c_whEx.LoadXml(reader.Values("whEx"))
        c_whAddress = reader.Values("whAddress")
        c_whTelephone = reader.Values("whTelephone")
        c_whSubdevisionIndex = reader.Values("whSubdevisionIndex")

        c_whAssignedFirm = reader.Values("whAssignedFirm")
        c_whTown = reader.Values("whTown")

        ' whCoords may be NULL in the table, and that maps to "".
        If Not IsDBNull(reader.Values("whCoords")) Then
            c_whCoords = reader.Values("whCoords")
        Else
            c_whCoords = ""
        End If


        If c_whEx("data")("mail") Is Nothing Then
            c_whEx("data").AppendChild(c_whEx.CreateElement("mail"))
        End If
        c_mailsettings = New soldaro.pos.MailSettings(c_whEx("data")("mail"))

        ' From here on, setters mark changes and raise IsChanged.
        c_Loading = False
    End Sub


    ''' <summary>
    ''' The caller must already have advanced the reader to a row, as GetWarehouses and
    ''' GetWarehousesCollection do before constructing.
    ''' </summary>
    Public Sub New(reader As ReaderArgs)
        Me.LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Searches the shared cache in name order and returns the first match, or Nothing. The first
    ''' call fills the cache. The returned object is the shared instance, so edits to it are seen by
    ''' every other user of the cache.
    ''' </summary>
    Public Shared Function GetWarehouse(id As Integer) As Warehouse
        For Each it As Warehouse In GetWarehouses()
            If it.ID = id Then
                Return it
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Shared by all callers. Only GetWarehouses assigns it.
    ''' </summary>
    Private Shared c_cache As List(Of Warehouse)
    Public Shared Function GetWarehouses(Optional forcerenew As Boolean = False) As List(Of Warehouse)
        ' Without forcerenew, the same list object is returned each time. A renew builds a new
        ' list, and lists handed out earlier keep the old objects.
        If Not c_cache Is Nothing And Not forcerenew Then
            Return c_cache
        End If
        ' The new list is assigned before the query runs. If the query returns no rows, that empty
        ' list is cached and returned on later calls.
        c_cache = New List(Of Warehouse)
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] order by [whName]", Sub(reader As ReaderArgs)
                                                                                       While reader.Read
                                                                                           c_cache.Add(New Warehouse(reader))
                                                                                       End While
                                                                                   End Sub, 60)

        Return c_cache

    End Function

    ''' <summary>
    ''' Always queries afresh and neither reads nor updates c_cache, so its objects are separate
    ''' from the cached ones. Dictionary.Add throws if two rows share a whID.
    ''' </summary>
    Public Shared Function GetWarehousesCollection() As Dictionary(Of Integer, Warehouse)
        Dim collection As New Dictionary(Of Integer, Warehouse)
        Program.Session.ExecuteReader("select * from [dbo].[Warehouse] order by [whName]", Sub(reader As ReaderArgs)

                                                                                               Dim whr As Warehouse
                                                                                               While reader.Read
                                                                                                   whr = New Warehouse(reader)
                                                                                                   collection.Add(whr.ID, whr)
                                                                                               End While
                                                                                           End Sub, 60)

        Return collection
    End Function

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)

        ' id 0 means a new, unsaved warehouse with an empty extras document holding only the mail
        ' element.
        If id = 0 Then
            c_IsNew = True
            c_whEx = New Xml.XmlDocument
            c_whEx.LoadXml("<data><mail /></data>")
            c_mailsettings = New soldaro.pos.MailSettings(c_whEx("data")("mail"))

            c_Loading = False

        Else
            Program.Session.ExecuteReader("SELECT * FROM [Warehouse] WHERE whID = " & id, Sub(reader As ReaderArgs)

                                                                                             ' Only the first matching row is read, and LoadInfo
                                                                                             ' turns off c_Loading.
                                                                                             If reader.Read Then
                                                                                                 LoadInfo(reader)
                                                                                             End If


                                                                                         End Sub, 60)
            ' When no row matched, LoadInfo never ran, so empty extras are built here. c_IsNew
            ' stays False and c_whID stays 0, so a later Save issues an UPDATE against whID 0
            ' rather than an insert.
            If c_whEx Is Nothing Then
                c_whEx = New Xml.XmlDocument
                c_whEx.LoadXml("<data><mail /></data>")
                c_mailsettings = New soldaro.pos.MailSettings(c_whEx("data")("mail"))
            End If
            c_Loading = False
        End If
    End Sub

    ''' <summary>
    ''' Collects every column except whID, then inserts or updates. Success is judged by
    ''' Program.Session.LastException being Nothing after the call. On failure it returns False and
    ''' leaves Changed and IsNew as they were, so the same object can be saved again.
    ''' </summary>
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean

        Dim sql As New SQL.classSQLCollection
        With sql
            .Add("whName", c_whName, False)
            .Add("whServer", c_whServer, False)
            .Add("whLastUpdate", c_whLastUpdate, False)
            .Add("whHasBankInvoices", c_whHasBankInvoices, False)
            .Add("whDistance", c_whDistance, False)
            ' The Guid is stored in its string form.
            .Add("whGUID", c_whGUID.ToString, False)
            .Add("whPriority", c_whPriority, False)
            .Add("whEtryPoint", c_whEtryPoint, False)
            .Add("whActive", c_whActive, False)
            ' The whole extras document is written, including the mail element and every key set
            ' through SetEx.
            .Add("whEx", c_whEx.InnerXml, False)
            .Add("whAddress", c_whAddress, False)
            .Add("whTelephone", c_whTelephone, False)
            .Add("whShotName", c_whShotName, False)
            .Add("whSubdevisionIndex", c_whSubdevisionIndex, False)
            .Add("whCoords", c_whCoords, False)
            .Add("whAssignedFirm", c_whAssignedFirm, False)
            .Add("whTown", c_whTown, False)

        End With

        Dim SQL_Var As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY after the insert returns the new identity value, which becomes
            ' this object's ID.
            SQL_Var = "INSERT INTO [Warehouse] " & sql.InsertData & " SELECT @@IDENTITY"
            c_whID = Program.Session.ExecuteScalar(SQL_Var, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                c_IsNew = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If

        Else
            ' The row is chosen by the in-memory c_whID, and the integer is appended directly to
            ' the statement.
            SQL_Var = "UPDATE [Warehouse]" & sql.UpdateData & " WHERE whID = "
            SQL_Var = SQL_Var & c_whID
            Program.Session.Execute(SQL_Var, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                ' Existing rows raise Saved, while the insert path raises Created.
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
