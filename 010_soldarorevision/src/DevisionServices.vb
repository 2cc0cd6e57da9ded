''' <summary>
''' Maps rows of the [Devision] and [DevisionDevices] tables to two change-tracking record classes,
''' and a module keeps the current device and division for this workstation. Each class fills its
''' fields through a private LoadInfo, either from a reader passed in or from a query it runs
''' through DevisionServices.Session. Once loading has finished, the setters mark the object Changed
''' and raise IsChanged. Save asks SaveSQL for an INSERT or UPDATE chosen by IsNew, runs it through
''' the same shared session and judges success by Session.LastException. DetectDevision ties them
''' together: it finds the device named after this computer, then loads the division that device
''' points to.
''' </summary>
Public Class Devision

    'Основные переменные
    Private c_Loading As Boolean
    ''' <summary>
    ''' c_Loading, c_Changed and c_IsNew are the tracking state shared by every setter, LoadInfo and
    ''' Save. Changed is set by a real change outside loading and is cleared only by a successful
    ''' Save.
    ''' </summary>
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    ''' <summary>
    ''' Raised from each setter with the database column name (for example "otdName"), not the
    ''' property name, and only for a real change made after loading.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' ObjectCreated follows a successful insert and ObjectSaved a successful update; a Save that
    ''' fails raises neither.
    ''' </summary>
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    '----------------- Объявление переменных под поля БД -----------------
    Private c_otdID As Integer
    Private c_otdGUID As Guid
    Private c_otdWarehouse As Integer
    Private c_otdName As String
    Private c_otdPrefix As String
    Private c_otdHasCash As Boolean
    Private c_otdColor As Integer
    Private c_otdSaleContract As Integer
    Private c_otdType As Integer
    ''' <summary>
    ''' Extra settings kept as XML under a root &lt;data&gt; element. GetEx and SetEx read and write
    ''' its direct children, and SaveSQL stores its InnerXml in otdEx.
    ''' </summary>
    Private c_otdEx As Xml.XmlDocument
    Private c_otdMainWorker As Integer
    Private c_otdEquaring As Integer
    Private c_otdOverrideEnds As Integer
    Private c_otdTransparentEnds As Integer
    Private c_otdNotify As String
    Private c_otdSubDevision As String
    Private c_otdActive As Boolean


    '----------------- Свойства объекта -------------------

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
            ' ID is read-only. It is set by LoadInfo or, for a new record, from the identity
            ' returned by Save.
            Return c_otdID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_otdGUID
        End Get
        Set(value As Guid)
            ' Pattern shared by every setter: an equal value does nothing and fires no event, and
            ' while c_Loading is True a new value is stored silently.
            If c_otdGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdGUID")
                End If
                c_otdGUID = value
            End If
        End Set
    End Property

    Public Property Warehouse As Integer
        Get
            Return c_otdWarehouse
        End Get
        Set(value As Integer)
            If c_otdWarehouse <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdWarehouse")
                End If
                c_otdWarehouse = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_otdName
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning "" over a Nothing
            ' name (or the reverse) counts as no change and the field keeps its old value.
            If c_otdName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdName")
                End If
                c_otdName = value
            End If
        End Set
    End Property

    Public Property Prefix As String
        Get
            Return c_otdPrefix
        End Get
        Set(value As String)
            If c_otdPrefix <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdPrefix")
                End If
                c_otdPrefix = value
            End If
        End Set
    End Property

    Public Property HasCash As Boolean
        Get
            Return c_otdHasCash
        End Get
        Set(value As Boolean)
            If c_otdHasCash <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdHasCash")
                End If
                c_otdHasCash = value
            End If
        End Set
    End Property

    Public Property Color As Integer
        Get
            Return c_otdColor
        End Get
        Set(value As Integer)
            If c_otdColor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdColor")
                End If
                c_otdColor = value
            End If
        End Set
    End Property

    Public Property SaleContract As Integer
        Get
            Return c_otdSaleContract
        End Get
        Set(value As Integer)
            If c_otdSaleContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdSaleContract")
                End If
                c_otdSaleContract = value
            End If
        End Set
    End Property

    Public Property Type As Integer
        Get
            Return c_otdType
        End Get
        Set(value As Integer)
            If c_otdType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdType")
                End If
                c_otdType = value
            End If
        End Set
    End Property

    Public Property Ex As Xml.XmlDocument
        Get
            Return c_otdEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Documents are compared by their InnerXml text, not by reference, so assigning
            ' another XmlDocument with identical content is ignored and the old instance is kept.
            ' A differing document is stored by reference, so later edits through the caller's
            ' variable also reach this object without marking it changed.
            If c_otdEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdEx")
                End If
                c_otdEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the named child under &lt;data&gt; if it is missing, then sets its text:
    ''' SetEx("limit", "5") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;limit&gt;5&lt;/limit&gt;&lt;/data&gt;". It writes c_otdEx directly, so it
    ''' neither sets Changed nor raises IsChanged, yet the value is written by the next Save.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_otdEx("data")(name) Is Nothing Then c_otdEx("data").AppendChild(c_otdEx.CreateElement(name))
        c_otdEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the text of the named child of &lt;data&gt;, or def when that child is absent. An
    ''' element that exists but is empty returns "" rather than def.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "")
        If c_otdEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_otdEx("data")(name).InnerText
        End If
    End Function


    Public Property MainWorker As Integer
        Get
            Return c_otdMainWorker
        End Get
        Set(value As Integer)
            If c_otdMainWorker <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdMainWorker")
                End If
                c_otdMainWorker = value
            End If
        End Set
    End Property

    Public Property Equaring As Integer
        Get
            Return c_otdEquaring
        End Get
        Set(value As Integer)
            If c_otdEquaring <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdEquaring")
                End If
                c_otdEquaring = value
            End If
        End Set
    End Property

    Public Property OverrideEnds As Integer
        Get
            Return c_otdOverrideEnds
        End Get
        Set(value As Integer)
            If c_otdOverrideEnds <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdOverrideEnds")
                End If
                c_otdOverrideEnds = value
            End If
        End Set
    End Property

    Public Property TransparentEnds As Integer
        Get
            Return c_otdTransparentEnds
        End Get
        Set(value As Integer)
            If c_otdTransparentEnds <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdTransparentEnds")
                End If
                c_otdTransparentEnds = value
            End If
        End Set
    End Property

    Public Property Notify As String
        Get
            Return c_otdNotify
        End Get
        Set(value As String)
            If c_otdNotify <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdNotify")
                End If
                c_otdNotify = value
            End If
        End Set
    End Property

    Public Property SubDevision As String
        Get
            Return c_otdSubDevision
        End Get
        Set(value As String)
            If c_otdSubDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdSubDevision")
                End If
                c_otdSubDevision = value
            End If
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return c_otdActive
        End Get
        Set(value As Boolean)
            If c_otdActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdActive")
                End If
                c_otdActive = value
            End If
        End Set
    End Property


    '----------------- Методы класса -------------------

    'Загрузка данных из потока
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        ' Backing fields are written directly, bypassing the setters, so no IsChanged fires while
        ' loading. Every column except otdNotify goes through CInt, CStr or CBool and is expected
        ' to be non-NULL.
        c_otdID = CInt(reader("otdID"))
        c_otdGUID = reader("otdGUID")
        c_otdWarehouse = CInt(reader("otdWarehouse"))
        c_otdName = CStr(reader("otdName"))
        c_otdPrefix = CStr(reader("otdPrefix"))
        c_otdHasCash = CBool(reader("otdHasCash"))
        c_otdColor = CInt(reader("otdColor"))
        c_otdSaleContract = CInt(reader("otdSaleContract"))
        c_otdType = CInt(reader("otdType"))
        ' Ex is replaced by a fresh document on each load, so a Reload discards unsaved SetEx
        ' edits. LoadXml throws if the stored text is not well-formed XML.
        c_otdEx = New Xml.XmlDocument
        c_otdEx.LoadXml(CStr(reader("otdEx")))
        c_otdMainWorker = CInt(reader("otdMainWorker"))
        c_otdEquaring = CInt(reader("otdEquaring"))
        c_otdOverrideEnds = CInt(reader("otdOverrideEnds"))
        c_otdTransparentEnds = CInt(reader("otdTransparentEnds"))
        ' otdNotify is the only column here that may be NULL. A NULL loads as Nothing.
        If IsDBNull(reader("otdNotify")) Then c_otdNotify = Nothing Else c_otdNotify = CStr(reader("otdNotify"))
        c_otdSubDevision = CStr(reader("otdSubDevision"))
        c_otdActive = CBool(reader("otdActive"))

        ' Clearing c_Loading is what switches the setters to change tracking. The constructors set
        ' it True and only this method clears it, so values assigned while no row has been loaded
        ' are stored without setting Changed.
        c_Loading = False
    End Sub

    'Конструктор класса
    Public Sub New(reader As soldaro.services.SessionReader)
        'Инициализируем переменные
        c_Loading = True
        ' Wraps a reader already positioned on a [Devision] row. The reader is neither advanced
        ' nor closed here, so the caller keeps ownership of it.
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    'Новый конструктор
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        'Инициализируем переменные
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        'Если указан нулевой ID - создаём новый объект
        If id = 0 Then
            ' ID 0 means a new, unsaved division. Nothing is queried, Ex starts as an empty <data
            ' /> root so GetEx and SetEx work, and Save will INSERT.
            c_IsNew = True
            c_otdEx = New Xml.XmlDocument
            c_otdEx.LoadXml("<data />")
        Else
            ' Ex is prepared before the query so it stays usable even when no row matches. In that
            ' case the other fields keep their defaults and IsNew stays False.
            c_otdEx = New Xml.XmlDocument
            c_otdEx.LoadXml("<data />")
            ' The integer id is concatenated into the SELECT, and the optional connection is
            ' handed to the shared session, as Save does.
            Dim reader As soldaro.services.SessionReader = DevisionServices.Session.ExecuteReader("SELECT * FROM [Devision] WHERE otdID = " & id, False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub


    'Обновление данных объекта
    Public Sub Reload()
        ' A new record has no row to re-read. LoadInfo overwrites every field but leaves Changed
        ' as it was. No connection argument is passed to this query.
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader = DevisionServices.Session.ExecuteReader("SELECT * FROM [Devision] WHERE otdID = " & c_otdID, False)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub


    'Сохраниение данных объекта
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' The SQL is built before branching because SaveSQL itself chooses INSERT or UPDATE from
        ' c_IsNew, which must not change until the statement has run.
        Dim saveSQL As String = Me.SaveSQL()
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the new row's
            ' identity and becomes ID. For example, an insert that gets identity 42 leaves ID =
            ' 42, IsNew False and Changed False.
            c_otdID = CInt(DevisionServices.Session.ExecuteScalar(saveSQL, False, connection))
            ' Success is judged only by Session.LastException being Nothing after the call. On
            ' failure IsNew and Changed stay as they were, so calling Save again repeats the
            ' INSERT.
            If DevisionServices.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' An update only clears Changed, since IsNew is already False on this path.
            DevisionServices.Session.Execute(saveSQL, False, connection)
            If DevisionServices.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    'Формирование SQL-запросов на сохраниение данных объекта
    Public Function SaveSQL() As String
        ' Every column except the otdID key is sent on both insert and update, so Save writes the
        ' whole record, not only the fields whose setters fired.
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("otdGUID", c_otdGUID, False)
            .Add("otdWarehouse", c_otdWarehouse, False)
            .Add("otdName", c_otdName, False)
            .Add("otdPrefix", c_otdPrefix, False)
            .Add("otdHasCash", c_otdHasCash, False)
            .Add("otdColor", c_otdColor, False)
            .Add("otdSaleContract", c_otdSaleContract, False)
            .Add("otdType", c_otdType, False)
            .Add("otdEx", c_otdEx.InnerXml, False)
            .Add("otdMainWorker", c_otdMainWorker, False)
            .Add("otdEquaring", c_otdEquaring, False)
            .Add("otdOverrideEnds", c_otdOverrideEnds, False)
            .Add("otdTransparentEnds", c_otdTransparentEnds, False)
            .Add("otdNotify", c_otdNotify, False)
            .Add("otdSubDevision", c_otdSubDevision, False)
            .Add("otdActive", c_otdActive, False)
        End With
        Dim SS As String = ""
        If c_IsNew Then  'Если объект только создан
            SS = "INSERT INTO [Devision]" & sql.InsertData & " SELECT @@IDENTITY"
        Else  'Если объект уже существует
            ' The UPDATE is keyed on c_otdID, which after a successful insert holds the identity
            ' read back. A second Save of the same object therefore updates that row.
            SS = "UPDATE [Devision]" & sql.UpdateData & " WHERE otdID = " & c_otdID
        End If
        Return SS
    End Function
End Class



'*****************************************************************************************************************************
'****                                                                                                                     ****
'****                                                                                                                     ****
'****                                     Класс для КОНФИГУРАЦИИ ПОДРАЗДЕЛЕНИЙ                                            ****
'****                                                                                                                     ****
'****                                                                                                                     ****
'*****************************************************************************************************************************


Public Class DevisionDevices

    'Основные переменные
    Private c_Loading As Boolean
    ''' <summary>
    ''' Same tracking state as in Devision: setters mark Changed and raise IsChanged only after
    ''' LoadInfo has cleared c_Loading.
    ''' </summary>
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    '----------------- Объявление переменных под поля БД -----------------
    Private c_devID As String
    Private c_devName As String
    Private c_devDevision As Integer
    Private c_devKKM As Integer
    Private c_devTicketPrinter As String
    Private c_devCamera As String


    '----------------- Свойства объекта -------------------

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

    ''' <summary>
    ''' Unlike Devision, the key is a writable string. SaveSQL leaves devID out of the UPDATE
    ''' columns and keys the WHERE on its current value, so after ID is changed on a loaded device,
    ''' Save targets the row with the new ID rather than renaming the old one.
    ''' </summary>
    Public Property ID As String
        Get
            Return c_devID
        End Get
        Set(value As String)
            If c_devID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devID")
                End If
                c_devID = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_devName
        End Get
        Set(value As String)
            If c_devName <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devName")
                End If
                c_devName = value
            End If
        End Set
    End Property

    Public Property Devision As Integer
        Get
            Return c_devDevision
        End Get
        Set(value As Integer)
            If c_devDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devDevision")
                End If
                c_devDevision = value
            End If
        End Set
    End Property

    Public Property KKM As Integer
        Get
            Return c_devKKM
        End Get
        Set(value As Integer)
            If c_devKKM <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devKKM")
                End If
                c_devKKM = value
            End If
        End Set
    End Property

    Public Property TicketPrinter As String
        Get
            Return c_devTicketPrinter
        End Get
        Set(value As String)
            If c_devTicketPrinter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devTicketPrinter")
                End If
                c_devTicketPrinter = value
            End If
        End Set
    End Property

    Public Property Camera As String
        Get
            Return c_devCamera
        End Get
        Set(value As String)
            If c_devCamera <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devCamera")
                End If
                c_devCamera = value
            End If
        End Set
    End Property


    '----------------- Методы класса -------------------

    'Загрузка данных из потока
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        ' Each column is converted with CStr or CInt, so each is expected to be non-NULL. As in
        ' Devision, fields are set directly and c_Loading is cleared last.
        c_devID = CStr(reader("devID"))
        c_devName = CStr(reader("devName"))
        c_devDevision = CInt(reader("devDevision"))
        c_devKKM = CInt(reader("devKKM"))
        c_devTicketPrinter = CStr(reader("devTicketPrinter"))
        c_devCamera = CStr(reader("devCamera"))
        c_Loading = False
    End Sub

    'Конструктор класса
    Public Sub New(reader As soldaro.services.SessionReader)
        'Инициализируем переменные
        c_Loading = True
        ' Wraps a reader already positioned on a [DevisionDevices] row. The caller keeps ownership
        ' of the reader and closes it.
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    'Новый конструктор
    Public Sub New(id As String, Optional connection As SqlClient.SqlConnection = Nothing)
        'Инициализируем переменные
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        'Если указан пустой ID - создаём новый объект
        If id = "" Then
            c_IsNew = True
        Else
            ' Single quotes are doubled so the id stays inside one SQL string literal: an id of
            ' a'b is sent as 'a''b'.
            Dim reader As soldaro.services.SessionReader = DevisionServices.Session.ExecuteReader("SELECT * FROM [DevisionDevices] WHERE devID = '" & Replace(id, "'", "''") & "'", False, connection)
            If reader.Read Then
                LoadInfo(reader)
            Else
                ' When no row has this id, the object becomes a new record that already carries
                ' the requested ID, so setting its fields and calling Save inserts it under that
                ' ID.
                c_IsNew = True
                c_devID = id
            End If
            reader.Close()
        End If
    End Sub


    'Обновление данных объекта
    Public Sub Reload()
        ' The query is keyed on the current c_devID. If ID was changed, this loads the row with
        ' the new ID when one exists; otherwise the fields stay as they are.
        If IsNew Then Exit Sub
        Dim reader As soldaro.services.SessionReader = DevisionServices.Session.ExecuteReader("SELECT * FROM [DevisionDevices] WHERE devID = '" & Replace(c_devID, "'", "''") & "'", False)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub


    'Сохраниение данных объекта
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim saveSQL As String = Me.SaveSQL()
        If c_IsNew Then
            ' A new device is inserted under the ID set beforehand, which is among the
            ' saved columns of the INSERT.
            DevisionServices.Session.Execute(saveSQL, False, connection)
            If DevisionServices.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' Both branches use Execute because the insert has nothing to read back. Only the
            ' IsNew reset and the event raised differ.
            DevisionServices.Session.Execute(saveSQL, False, connection)
            If DevisionServices.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    'Формирование SQL-запросов на сохраниение данных объекта
    Public Function SaveSQL() As String
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            ' devID is sent only in the INSERT. An update never writes the key column and uses it
            ' in the WHERE clause instead.
            If c_IsNew Then
                .Add("devID", c_devID, False)
            End If
            .Add("devName", c_devName, False)
            .Add("devDevision", c_devDevision, False)
            .Add("devKKM", c_devKKM, False)
            .Add("devTicketPrinter", c_devTicketPrinter, False)
            .Add("devCamera", c_devCamera, False)
        End With
        Dim SS As String = ""
        If c_IsNew Then  'Если объект только создан
            ' No identity is selected here, unlike the Devision insert, because the key is the
            ' devID already held by the object.
            SS = "INSERT INTO [DevisionDevices]" & sql.InsertData
        Else  'Если объект уже существует
            SS = "UPDATE [DevisionDevices]" & sql.UpdateData & " WHERE devID = '" & Replace(c_devID, "'", "''") & "'"
        End If
        Return SS
    End Function
End Class


'*****************************************************************************************************************************
'****                                                                                                                     ****
'****                                                                                                                     ****
'****                                    Модуль для работы с классом ПОДРАЗДЕЛЕНИЙ                                        ****
'****                                                                                                                     ****
'****                                                                                                                     ****
'*****************************************************************************************************************************

Module DevisionServices

    ''' <summary>
    ''' The current division and device for this workstation. Both stay Nothing until DetectDevision
    ''' runs, and CurrentDevision and CurrentDevice return them unchanged.
    ''' </summary>
    Private dev As Devision
    Private c_dev As DevisionDevices
    ''' <summary>
    ''' One Session instance created with the module. Both classes run every query and save through
    ''' it and read its LastException to judge success.
    ''' </summary>
    Private c_session As New soldaro.services.Session

    'Публичная сессия модуля
    Public ReadOnly Property Session As soldaro.services.Session
        Get
            Return c_session
        End Get
    End Property

    Public Function CompName() As String
        ' The result is lowercased on both paths. In a terminal session the CLIENTNAME environment
        ' variable replaces the local name, so with CLIENTNAME "PC-7" it returns "pc-7".
        Dim res As String = SystemInformation.ComputerName.ToLower
        If SystemInformation.TerminalServerSession Then
            res = Environ("CLIENTNAME")
        End If
        Return res.ToLower
    End Function

    Public ReadOnly Property CurrentDevision() As Devision
        Get
            Return dev
        End Get
    End Property
    Public ReadOnly Property CurrentDevice() As DevisionDevices
        Get
            Return c_dev
        End Get
    End Property


    ''' <summary>
    ''' The device is looked up first because its Devision value is the key for the division lookup.
    ''' If no device row has this computer's name, c_dev is a new record with Devision 0, so dev
    ''' becomes a new, empty division with IsNew True rather than Nothing. Both lookups go through
    ''' the module Session with s's connection.
    ''' </summary>
    Public Sub DetectDevision(s As soldaro.services.Session)
        c_dev = New DevisionDevices(CompName(), s.Connection)
        dev = New Devision(c_dev.Devision, s.Connection)
    End Sub


End Module
