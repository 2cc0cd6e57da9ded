' Represents one row of the [Cars] table as an editable object with change tracking. Each
' constructor first fills every field with defaults and then, where there is a key, queries the
' row through Program.Session and passes the result to LoadInfo, which overwrites the fields.
' Property setters set Changed and raise IsChanged unless a load is in progress. Save sends the
' INSERT or UPDATE text built by SaveSQL and clears the new and changed flags when the session
' reports no exception. The extra data in Ex is an XML document rooted at a data element, read and
' written per child element through GetEx and SetEx.
Imports System.Data.SqlClient

Public Class Cars
    ''' <summary>
    ''' c_Loading is True from the start of every constructor until LoadInfo finishes, so
    ''' assignments made while a row is being read do not count as user edits.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' c_Changed is set by any setter that stores a different value outside loading, and cleared
    ''' only by a successful Save.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' c_IsNew decides whether SaveSQL emits INSERT or UPDATE, and whether Reload queries at all.
    ''' </summary>
    Private c_IsNew As Boolean

    Private c_carID As Integer
    Private c_carGUID As System.Guid
    Private c_carClient As Integer
    Private c_carMark As Integer
    Private c_carModel As Integer
    Private c_carVariation As Integer
    Private c_carModification As Integer
    Private c_carTitle As String
    Private c_carDocName As String
    Private c_carYear As Integer
    Private c_carVIN As String
    Private c_carGosNumber As String
    Private c_carFuel As Integer
    Private c_carKPP As Integer
    ''' <summary>
    ''' Holds the carEx column parsed as XML; GetEx and SetEx expect its root element to be named
    ''' data, as in the empty "&lt;data /&gt;" created for new cars.
    ''' </summary>
    Private c_carEx As System.Xml.XmlDocument
    Private c_carDescription As String
    Private c_carActive As Boolean
    Private c_carWeb As Boolean
    Private c_carAuthor As String
    Private c_carCreated As DateTime
    Private c_carPreCar As Boolean
    ''' <summary>
    ''' IsChanged passes the database column name of the edited property, for example "carVIN", not
    ''' the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    ''' <summary>
    ''' Hands this object to frmAutomobile.Edit and returns whatever that form reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frm As New frmAutomobile()
        Return frm.Edit(Me)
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


    Public ReadOnly Property ID() As Integer
        Get
            Return c_carID
        End Get
    End Property


    Public Property GUID() As System.Guid
        Get
            Return c_carGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Every setter follows this pattern: it does nothing when the value is equal, and it
            ' raises IsChanged before storing the new value, so a handler that reads the property
            ' still sees the old value.
            If c_carGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carGUID")
                End If
                c_carGUID = value
            End If
        End Set
    End Property


    Public Property Client() As Integer
        Get
            Return c_carClient
        End Get
        Set(ByVal value As Integer)
            If c_carClient <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carClient")
                End If
                c_carClient = value
            End If
        End Set
    End Property


    Public Property Mark() As Integer
        Get
            Return c_carMark
        End Get
        Set(ByVal value As Integer)
            If c_carMark <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carMark")
                End If
                c_carMark = value
            End If
        End Set
    End Property


    Public Property Model() As Integer
        Get
            Return c_carModel
        End Get
        Set(ByVal value As Integer)
            If c_carModel <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carModel")
                End If
                c_carModel = value
            End If
        End Set
    End Property


    Public Property Variation() As Integer
        Get
            Return c_carVariation
        End Get
        Set(ByVal value As Integer)
            If c_carVariation <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carVariation")
                End If
                c_carVariation = value
            End If
        End Set
    End Property


    Public Property Modification() As Integer
        Get
            Return c_carModification
        End Get
        Set(ByVal value As Integer)
            If c_carModification <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carModification")
                End If
                c_carModification = value
            End If
        End Set
    End Property


    Public Property Title() As String
        Get
            Return c_carTitle
        End Get
        Set(ByVal value As String)
            ' For strings, the Visual Basic <> operator treats Nothing and "" as equal, so
            ' switching between them neither marks a change nor raises the event.
            If c_carTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carTitle")
                End If
                c_carTitle = value
            End If
        End Set
    End Property


    Public Property DocName() As String
        Get
            Return c_carDocName
        End Get
        Set(ByVal value As String)
            If c_carDocName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carDocName")
                End If
                c_carDocName = value
            End If
        End Set
    End Property


    Public Property Year() As Integer
        Get
            Return c_carYear
        End Get
        Set(ByVal value As Integer)
            If c_carYear <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carYear")
                End If
                c_carYear = value
            End If
        End Set
    End Property


    Public Property VIN() As String
        Get
            Return c_carVIN
        End Get
        Set(ByVal value As String)
            If c_carVIN <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carVIN")
                End If
                c_carVIN = value
            End If
        End Set
    End Property


    Public Property GosNumber() As String
        Get
            Return c_carGosNumber
        End Get
        Set(ByVal value As String)
            If c_carGosNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carGosNumber")
                End If
                c_carGosNumber = value
            End If
        End Set
    End Property


    Public Property Fuel() As Integer
        Get
            Return c_carFuel
        End Get
        Set(ByVal value As Integer)
            If c_carFuel <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carFuel")
                End If
                c_carFuel = value
            End If
        End Set
    End Property


    Public Property KPP() As Integer
        Get
            Return c_carKPP
        End Get
        Set(ByVal value As Integer)
            If c_carKPP <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carKPP")
                End If
                c_carKPP = value
            End If
        End Set
    End Property


    Public Property Ex() As System.Xml.XmlDocument
        Get
            Return c_carEx
        End Get
        Set(ByVal value As System.Xml.XmlDocument)
            ' Compares the serialized XML text rather than the object references; both the current
            ' document and the new value must be non-null, because InnerXml is read from each.
            If c_carEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carEx")
                End If
                c_carEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes one named child of the root data element, creating it first when it is absent, for
    ''' example SetEx("color", "red") turns "&lt;data /&gt;" into
    ''' "&lt;data&gt;&lt;color&gt;red&lt;/color&gt;&lt;/data&gt;". It does not set Changed or raise
    ''' IsChanged; the new text reaches the database because SaveSQL writes the whole document.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If (c_carEx("data")(name) Is Nothing) Then c_carEx("data").AppendChild(c_carEx.CreateElement(name))
        c_carEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the inner text of the named child of data, or def when no such child exists, so
    ''' GetEx("color", "none") on "&lt;data /&gt;" gives "none".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_carEx("data")(name) Is Nothing Then Return def
        Return c_carEx("data")(name).InnerText
    End Function

    Public Property Description() As String
        Get
            Return c_carDescription
        End Get
        Set(ByVal value As String)
            If c_carDescription <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carDescription")
                End If
                c_carDescription = value
            End If
        End Set
    End Property


    Public Property Active() As Boolean
        Get
            Return c_carActive
        End Get
        Set(ByVal value As Boolean)
            If c_carActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carActive")
                End If
                c_carActive = value
            End If
        End Set
    End Property


    Public Property Web() As Boolean
        Get
            Return c_carWeb
        End Get
        Set(ByVal value As Boolean)
            If c_carWeb <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carWeb")
                End If
                c_carWeb = value
            End If
        End Set
    End Property


    Public Property PreCar() As Boolean
        Get
            Return c_carPreCar
        End Get
        Set(ByVal value As Boolean)
            If c_carPreCar <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carPreCar")
                End If
                c_carPreCar = value
            End If
        End Set
    End Property


    Public Property Author() As String
        Get
            Return c_carAuthor
        End Get
        Set(ByVal value As String)
            If c_carAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carAuthor")
                End If
                c_carAuthor = value
            End If
        End Set
    End Property


    Public Property Created() As DateTime
        Get
            Return c_carCreated
        End Get
        Set(ByVal value As DateTime)
            If c_carCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "carCreated")
                End If
                c_carCreated = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the largest positive wknCarRunned recorded for the car on non-discarded WorkNaryad
    ''' rows whose wknID is below narid; isnull yields 0 when none match. Example: rows with wknID 5
    ''' and 1000, wknID 8 and 1500, with narid 8, give 1000, because row 8 itself is excluded.
    ''' </summary>
    Public Shared Function GetRunningByNarayds(ByVal carid As Integer, ByVal narid As Integer) As Integer
        Return Program.Session.ExecuteScalar($"select isnull(max([wknCarRunned]), 0) from [dbo].[WorkNaryad] where [wknCar] = {carid} and wknID < {narid} and [wknDiscarded] is null and [wknCarRunned] > 0", False, Nothing)
    End Function

    ''' <summary>
    ''' Instance overload that uses this car's own ID as the carid argument.
    ''' </summary>
    Public Function GetRunningByNarayds(ByVal narid As Integer) As Integer
        Return GetRunningByNarayds(ID, narid)
    End Function


    ''' <summary>
    ''' Copies one result row into the fields. Only carGUID and carClient are checked for DBNull;
    ''' when carClient is null, the default 0 set by the constructor stays in place, which matches
    ''' SaveSQL writing Nothing for 0.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.Session.ReaderArgs)
        c_carID = reader.Values("carID")
        c_carGUID = Nothing
        ' The GUID is cleared first so that a null column leaves the empty GUID, not the random
        ' one generated by the constructor.
        If Not IsDBNull(reader.Values("carGUID")) Then c_carGUID = reader.Values("carGUID")
        If Not IsDBNull(reader.Values("carClient")) Then c_carClient = reader.Values("carClient")
        c_carMark = reader.Values("carMark")
        c_carModel = reader.Values("carModel")
        c_carVariation = reader.Values("carVariation")
        c_carModification = reader.Values("carModification")
        c_carTitle = reader.Values("carTitle")
        c_carDocName = reader.Values("carDocName")
        c_carYear = reader.Values("carYear")
        c_carVIN = reader.Values("carVIN")
        c_carGosNumber = reader.Values("carGosNumber")
        c_carFuel = reader.Values("carFuel")
        c_carKPP = reader.Values("carKPP")
        ' A fresh document is parsed from the stored XML text, so the carEx column must hold
        ' well-formed XML for the load to succeed.
        c_carEx = New System.Xml.XmlDocument()
        c_carEx.LoadXml(reader.Values("carEx"))
        c_carDescription = reader.Values("carDescription")
        c_carActive = reader.Values("carActive")
        c_carWeb = reader.Values("carWeb")
        c_carAuthor = reader.Values("carAuthor")
        c_carCreated = reader.Values("carCreated")
        c_carPreCar = reader.Values("carPreCar")
        ' Clearing the flag here is what makes later setter calls count as edits.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Builds the object from a row that a caller has already read, so no query is issued here.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.Session.ReaderArgs)
        c_Loading = True
        c_Changed = False
        c_IsNew = False


        c_carGUID = System.Guid.NewGuid
        c_carClient = 0
        c_carMark = 0
        c_carModel = 0
        c_carVariation = 0
        c_carModification = 0
        c_carTitle = ""
        c_carDocName = ""
        c_carYear = Today.Year
        c_carVIN = ""
        c_carGosNumber = ""
        c_carFuel = 0
        c_carKPP = 0
        c_carDescription = ""
        c_carActive = True
        c_carWeb = False
        ' New cars take the current session login as author and the current time as creation time;
        ' SaveSQL writes neither column.
        c_carAuthor = Program.Session.CurrentLogin.Login
        c_carCreated = Now
        c_carPreCar = False

        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Looks the car up by VIN. An empty VIN is rejected before any query is made.
    ''' </summary>
    Public Sub New(ByVal vin As String)
        c_Loading = True
        c_Changed = False
        c_IsNew = False


        c_carGUID = System.Guid.NewGuid
        c_carClient = 0
        c_carMark = 0
        c_carModel = 0
        c_carVariation = 0
        c_carModification = 0
        c_carTitle = ""
        c_carDocName = ""
        c_carYear = Today.Year
        c_carVIN = ""
        c_carGosNumber = ""
        c_carFuel = 0
        c_carKPP = 0
        c_carDescription = ""
        c_carActive = True
        c_carWeb = False
        c_carAuthor = Program.Session.CurrentLogin.Login
        c_carCreated = Now
        c_carPreCar = False

        If vin = "" Then
            Throw New Exception("VIN не может быть неопределенным")
        End If
        ' Single quotes in the VIN are doubled to keep it a single SQL string literal, for example
        ' O'Brien becomes O''Brien.
        Program.Session.ExecuteReader($"SELECT * FROM [Cars] WHERE carVIN = '{vin.Replace("'", "''")}'",
        Sub(ByVal e As soldaro.services.Session.ReaderArgs)
            ' If the query does not report IsOk, nothing is loaded and c_carEx remains unset.
            If e.IsOk Then
                If e.Reader.Read Then
                    LoadInfo(e)
                Else
                    c_IsNew = True
                    c_carEx = New System.Xml.XmlDocument()
                    c_carEx.LoadXml("<data />")
                End If
            End If
        End Sub, 60)
    End Sub

    ''' <summary>
    ''' Looks the car up by its integer key; the id 0 is treated as a request for a new, unsaved
    ''' car.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False


        c_carGUID = System.Guid.NewGuid
        c_carClient = 0
        c_carMark = 0
        c_carModel = 0
        c_carVariation = 0
        c_carModification = 0
        c_carTitle = ""
        c_carDocName = ""
        c_carYear = Today.Year
        c_carVIN = ""
        c_carGosNumber = ""
        c_carFuel = 0
        c_carKPP = 0
        c_carDescription = ""
        c_carActive = True
        c_carWeb = False
        c_carAuthor = Program.Session.CurrentLogin.Login
        c_carCreated = Now
        c_carPreCar = False

        ' Returns before any query, with the empty data document already in place, so a new car
        ' costs no database round trip.
        If id = 0 Then
            c_IsNew = True
            c_carEx = New System.Xml.XmlDocument()
            c_carEx.LoadXml("<data />")
            Exit Sub
        End If
        Program.Session.ExecuteReader("SELECT * FROM [Cars] WHERE carID = " & id,
        Sub(ByVal e As soldaro.services.Session.ReaderArgs)
            If e.IsOk Then
                If e.Reader.Read Then
                    LoadInfo(e)
                Else
                    c_IsNew = True
                    c_carEx = New System.Xml.XmlDocument()
                    c_carEx.LoadXml("<data />")
                End If
            End If
        End Sub, 60)
    End Sub


    ''' <summary>
    ''' Looks the car up by carGUID; the GUID is embedded as a quoted string literal in the WHERE
    ''' clause.
    ''' </summary>
    Public Sub New(ByVal id As System.Guid, Optional ByVal connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False


        c_carGUID = System.Guid.NewGuid
        c_carClient = 0
        c_carMark = 0
        c_carModel = 0
        c_carVariation = 0
        c_carModification = 0
        c_carTitle = ""
        c_carDocName = ""
        c_carYear = Today.Year
        c_carVIN = ""
        c_carGosNumber = ""
        c_carFuel = 0
        c_carKPP = 0
        c_carDescription = ""
        c_carActive = True
        c_carWeb = False
        c_carAuthor = Program.Session.CurrentLogin.Login
        c_carCreated = Now
        c_carPreCar = False

        ' Comparing a Guid to Nothing compares it to Guid.Empty, so the all-zero GUID is handled
        ' like id 0 in the integer constructor.
        If id = Nothing Then
            c_IsNew = True
            c_carEx = New System.Xml.XmlDocument()
            c_carEx.LoadXml("<data />")
            Exit Sub
        End If
        Program.Session.ExecuteReader("SELECT * FROM [Cars] WHERE [carGUID] = '" & id.ToString & "'",
        Sub(ByVal e As soldaro.services.Session.ReaderArgs)
            If e.IsOk Then
                If e.Reader.Read Then
                    LoadInfo(e)
                Else
                    c_IsNew = True
                    c_carEx = New System.Xml.XmlDocument()
                    c_carEx.LoadXml("<data />")
                End If
            End If
        End Sub, 60)
    End Sub

    ''' <summary>
    ''' Re-reads the stored row by carID and overwrites the fields through LoadInfo; cars that were
    ''' never saved have no row, so it returns at once.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Exit Sub
        Program.Session.ExecuteReader($"SELECT * FROM [Cars] WHERE carID = {c_carID}",
        Sub(ByVal reader As soldaro.services.Session.ReaderArgs)
            If reader.Read Then
                LoadInfo(reader)
            End If
        End Sub, 60)
    End Sub

    ''' <summary>
    ''' The SQL is built before the branch while c_IsNew still says which statement is needed.
    ''' Success is judged only by Program.Session.LastException being Nothing after the call.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String
        sql = SaveSQL()
        If c_IsNew Then
            ' For an insert, the scalar result of the appended SELECT @@IDENTITY becomes the new
            ' carID, which later UPDATE statements and Reload rely on.
            c_carID = Program.Session.ExecuteScalar(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                ' Only after a successful insert does the object switch to update mode, so a
                ' failed insert can be retried as an insert.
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


    ''' <summary>
    ''' Collects the column values into a classSQLCollection and returns either an INSERT or an
    ''' UPDATE statement. carID, carAuthor and carCreated are not included, so those columns are
    ''' never written from here.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim r As soldaro.services.SQL.classSQLCollection = New soldaro.services.SQL.classSQLCollection()

        With r
            .Add("carGUID", c_carGUID, False)

            ' A client of 0 is passed as Nothing, mirroring LoadInfo, which leaves 0 when
            ' carClient is null.
            If c_carClient = 0 Then
                .Add("carClient", Nothing, False)
            Else
                .Add("carClient", c_carClient, False)
            End If

            .Add("carMark", c_carMark, False)
            .Add("carModel", c_carModel, False)
            .Add("carVariation", c_carVariation, False)
            .Add("carModification", c_carModification, False)
            .Add("carTitle", c_carTitle, False)
            .Add("carDocName", c_carDocName, False)
            .Add("carYear", c_carYear, False)
            .Add("carVIN", c_carVIN, False)
            .Add("carGosNumber", c_carGosNumber, False)
            .Add("carFuel", c_carFuel, False)
            .Add("carKPP", c_carKPP, False)
            ' The extra data is stored as the XML text of the whole document.
            .Add("carEx", c_carEx.InnerXml, False)
            .Add("carDescription", c_carDescription, False)
            .Add("carActive", c_carActive, False)
            .Add("carWeb", c_carWeb, False)
            .Add("carPreCar", c_carPreCar, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            ' @@IDENTITY is selected in the same batch so that ExecuteScalar in Save returns the
            ' key of the inserted row.
            sql = "INSERT INTO [Cars]" & r.InsertData & " SELECT @@IDENTITY"
        Else
            ' The update targets the row by the carID obtained from loading or from the earlier
            ' insert.
            sql = "UPDATE [Cars]" & r.UpdateData & " WHERE carID = " & c_carID
        End If

        Return sql
    End Function

End Class
