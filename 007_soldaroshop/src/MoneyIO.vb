' Holds one row of the MoneyIO table as an editable object that tracks its own changes. Either
' constructor first fills every field with defaults. LoadInfo then overwrites them from a
' SessionReader row, or the id constructor called with 0 marks the record as new instead. Setters
' flag Changed and raise IsChanged only after loading ends, so reading a row never looks like an
' edit. SetData gathers the writable columns into a classSQLCollection, which Save, SaveSQL and
' ScriptInsert turn into INSERT or UPDATE text; only Save executes it and resets IsNew and
' Changed.
Imports System.Xml
Imports soldaro.services

Public Class MoneyIO
    ''' <summary>
    ''' While this is True, setters store values silently, with no Changed flag and no IsChanged
    ''' event. The constructors set it, and LoadInfo or the id constructor clears it.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by a setter once loading is over and the new value differs. It is cleared only by a
    ''' successful Save, never by setting a value back to what it was.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' Decides in Save and SaveSQL between INSERT and UPDATE. It is True only after the id
    ''' constructor runs with 0, and a successful insert in Save sets it back to False.
    ''' </summary>
    Private c_IsNew As Boolean

    ''' <summary>
    ''' The prop argument carries the database column name (for example "pioSum"), not the property
    ''' name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    ''' <summary>
    ''' Raised only by Save after a successful insert, when ID already holds the new identity.
    ''' </summary>
    Public Event Created(ByVal sender As Object)
    ''' <summary>
    ''' Raised only by Save after a successful update.
    ''' </summary>
    Public Event Saved(ByVal sender As Object)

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

    ''' <summary>
    ''' Код записи целый
    ''' </summary>
    ''' <remarks>pioID</remarks>
    Private c_pioID As Integer

    ''' <summary>
    ''' Код записи целый
    ''' </summary>
    ''' <remarks>pioID</remarks>

    Public ReadOnly Property ID() As Integer
        Get
            ' Stays 0 for a new record until Save assigns the identity returned by the insert.
            Return c_pioID
        End Get
    End Property

    ''' <summary>
    ''' GUID записи
    ''' </summary>
    ''' <remarks>pioGUID</remarks>
    Private c_pioGUID As Guid

    ''' <summary>
    ''' GUID записи
    ''' </summary>
    ''' <remarks>pioGUID</remarks>
    Public Property GUID() As Guid
        Get
            Return c_pioGUID
        End Get
        Set(ByVal value As Guid)
            ' The equality check comes first, so assigning the current value neither marks the
            ' object changed nor raises IsChanged.
            If c_pioGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                ' The event fires before the field is stored, so a handler reading GUID at this
                ' point still sees the old value; every setter below uses the same order.
                RaiseEvent IsChanged(Me, "pioGUID")
            End If
            c_pioGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Дата
    ''' </summary>
    ''' <remarks>pioDate</remarks>
    Private c_pioDate As Date

    ''' <summary>
    ''' Дата
    ''' </summary>
    ''' <remarks>pioDate</remarks>
    Public Property [Date]() As Date
        Get
            Return c_pioDate
        End Get
        Set(ByVal value As Date)
            If c_pioDate = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioDate")
            End If
            c_pioDate = value
        End Set
    End Property

    ''' <summary>
    ''' Дата оплаты по договору
    ''' </summary>
    ''' <remarks>pioPayDate</remarks>
    Private c_pioPayDate As Date

    ''' <summary>
    ''' Дата оплаты по договору
    ''' </summary>
    ''' <remarks>pioPayDate</remarks>
    Public Property PayDate() As Date
        Get
            Return c_pioPayDate
        End Get
        Set(ByVal value As Date)
            If c_pioPayDate = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioPayDate")
            End If
            c_pioPayDate = value
        End Set
    End Property

    ''' <summary>
    ''' Связь с операцией
    ''' </summary>
    ''' <remarks>pioLink</remarks>
    Private c_pioLink As Guid

    ''' <summary>
    ''' Связь с операцией
    ''' </summary>
    ''' <remarks>pioLink</remarks>
    Public Property Link() As Guid
        Get
            Return c_pioLink
        End Get
        Set(ByVal value As Guid)
            If c_pioLink = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioLink")
            End If
            c_pioLink = value
        End Set
    End Property

    ''' <summary>
    ''' Код договора (счета)
    ''' </summary>
    ''' <remarks>pioContract</remarks>
    Private c_pioContract As Integer

    ''' <summary>
    ''' Код договора (счета)
    ''' </summary>
    ''' <remarks>pioContract</remarks>
    Public Property Contract() As Integer
        Get
            Return c_pioContract
        End Get
        Set(ByVal value As Integer)
            If c_pioContract = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioContract")
            End If
            c_pioContract = value
        End Set
    End Property

    ''' <summary>
    ''' Сумма транзакции
    ''' </summary>
    ''' <remarks>pioSum</remarks>
    Private c_pioSum As Double

    ''' <summary>
    ''' Сумма транзакции
    ''' </summary>
    ''' <remarks>pioSum</remarks>
    Public Property [Sum]() As Double
        Get
            Return c_pioSum
        End Get
        Set(ByVal value As Double)
            ' Exact Double comparison: 10.0 against 10.000000001 counts as a change and raises
            ' IsChanged.
            If c_pioSum = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioSum")
            End If
            c_pioSum = value
        End Set
    End Property

    ''' <summary>
    ''' Код отдела
    ''' </summary>
    ''' <remarks>pioDevision</remarks>
    Private c_pioDevision As Integer

    ''' <summary>
    ''' Код отдела
    ''' </summary>
    ''' <remarks>pioDevision</remarks>
    Public Property Devision() As Integer
        Get
            Return c_pioDevision
        End Get
        Set(ByVal value As Integer)
            If c_pioDevision = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioDevision")
            End If
            c_pioDevision = value
        End Set
    End Property

    ''' <summary>
    ''' Тип транзакции
    ''' </summary>
    ''' <remarks>pioType</remarks>
    Private c_pioType As Integer

    ''' <summary>
    ''' Тип транзакции
    ''' </summary>
    ''' <remarks>pioType</remarks>
    Public Property Type() As Integer
        Get
            Return c_pioType
        End Get
        Set(ByVal value As Integer)
            If c_pioType = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioType")
            End If
            c_pioType = value
        End Set
    End Property

    ''' <summary>
    ''' Описание транзакции
    ''' </summary>
    ''' <remarks>pioDescription</remarks>
    Private c_pioDescription As String

    ''' <summary>
    ''' Описание транзакции
    ''' </summary>
    ''' <remarks>pioDescription</remarks>
    Public Property Description() As String
        Get
            Return c_pioDescription
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not reported as a change.
            If c_pioDescription = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioDescription")
            End If
            c_pioDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Расширения
    ''' </summary>
    ''' <remarks>pioEx</remarks>
    Private c_pioEx As XmlDocument

    ''' <summary>
    ''' Расширения
    ''' </summary>
    ''' <remarks>pioEx</remarks>
    Public Property Ex() As XmlDocument
        Get
            Return c_pioEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares serialized XML text, not references. Assigning another XmlDocument with
            ' identical InnerXml returns early and keeps the existing instance.
            If c_pioEx.InnerXml = value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioEx")
            End If
            c_pioEx = value
        End Set
    End Property

    ''' <summary>
    ''' Дата создания
    ''' </summary>
    ''' <remarks>pioCreated</remarks>
    Private c_pioCreated As Date

    ''' <summary>
    ''' Дата создания
    ''' </summary>
    ''' <remarks>pioCreated</remarks>
    Public Property CreateDate() As Date
        Get
            Return c_pioCreated
        End Get
        Set(ByVal value As Date)
            ' Edits here are tracked, but SetData writes no pioCreated column, so Save does not
            ' persist the new value.
            If c_pioCreated = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioCreated")
            End If
            c_pioCreated = value
        End Set
    End Property

    ''' <summary>
    ''' Автор создания
    ''' </summary>
    ''' <remarks>pioAuthor</remarks>
    Private c_pioAuthor As String

    ''' <summary>
    ''' Автор создания
    ''' </summary>
    ''' <remarks>pioAuthor</remarks>
    Public Property Author() As String
        Get
            Return c_pioAuthor
        End Get
        Set(ByVal value As String)
            ' As with CreateDate, a change is tracked but SetData writes no pioAuthor column.
            If c_pioAuthor = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioAuthor")
            End If
            c_pioAuthor = value
        End Set
    End Property

    ''' <summary>
    ''' Операция (приход/расход)
    ''' </summary>
    ''' <remarks>pioIsInput</remarks>
    Private c_pioIsInput As Boolean

    ''' <summary>
    ''' Операция (приход/расход)
    ''' </summary>
    ''' <remarks>pioIsInput</remarks>
    Public Property IsInput() As Boolean
        Get
            Return c_pioIsInput
        End Get
        Set(ByVal value As Boolean)
            If c_pioIsInput = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioIsInput")
            End If
            c_pioIsInput = value
        End Set
    End Property

    ''' <summary>
    ''' Статус операции
    ''' </summary>
    ''' <remarks>pioState</remarks>
    Private c_pioState As Integer

    ''' <summary>
    ''' Статус операции
    ''' </summary>
    ''' <remarks>pioState</remarks>
    Public Property State() As Integer
        Get
            Return c_pioState
        End Get
        Set(ByVal value As Integer)
            If c_pioState = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioState")
            End If
            c_pioState = value
        End Set
    End Property

    ''' <remarks>pioManual</remarks>
    Private c_pioManual As Boolean

    ''' <remarks>pioManual</remarks>
    Public Property IsManual() As Boolean
        Get
            Return c_pioManual
        End Get
        Set(ByVal value As Boolean)
            If c_pioManual = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "pioManual")
            End If
            c_pioManual = value
        End Set
    End Property

    ''' <summary>
    ''' Лок.
    ''' </summary>
    ''' <remarks>pioLock</remarks>
    Private c_pioLock As Integer

    ''' <summary>
    ''' Лок.
    ''' </summary>
    ''' <remarks>pioLock</remarks>
    Public ReadOnly Property IsLocked() As Integer
        Get
            ' Set only by LoadInfo from pioLock (0 by default); nothing in this class writes it
            ' back.
            Return c_pioLock
        End Get
    End Property

    ''' <summary>
    ''' Copies every column of the current row straight into the fields, bypassing the setters, so
    ''' no IsChanged events fire and Changed and IsNew keep their values. The reader must already be
    ''' positioned on a row.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_pioID = reader.Item("pioID")
        c_pioGUID = reader.Item("pioGUID")
        c_pioLink = reader.Item("pioLink")
        c_pioContract = reader.Item("pioContract")
        c_pioSum = reader.Item("pioSum")
        c_pioDescription = reader.Item("pioDescription")
        c_pioEx = New XmlDocument
        ' pioEx arrives as XML text and is parsed into a fresh XmlDocument on each load.
        c_pioEx.LoadXml(reader.Item("pioEx"))
        c_pioCreated = reader.Item("pioCreated")
        c_pioAuthor = reader.Item("pioAuthor")
        c_pioIsInput = reader.Item("pioIsInput")
        c_pioState = reader.Item("pioState")
        c_pioType = reader.Item("pioType")
        c_pioDevision = reader.Item("pioDevision")
        c_pioDate = reader.Item("pioDate")
        c_pioPayDate = reader.Item("pioPayDate")
        c_pioManual = reader.Item("pioManual")
        c_pioLock = reader.Item("pioLock")
        ' Clearing the flag last turns on change tracking only after every field holds its stored
        ' value.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Expects a reader already advanced to a row, as GetByLink does with r.Read. IsNew stays
    ''' False, so a later Save updates that row.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' значения по умолчанию

        c_pioGUID = Guid.NewGuid
        c_pioDate = Now
        c_pioPayDate = Now
        c_pioLink = Guid.NewGuid
        c_pioContract = 0
        c_pioSum = 0
        ' These defaults are computed even when LoadInfo replaces them, so the current device and
        ' the session login must be available whenever a MoneyIO is built.
        c_pioDevision = DevisionServices.CurrentDevice.Devision
        c_pioType = 0
        c_pioDescription = ""
        c_pioCreated = Now
        c_pioAuthor = Program.Session.CurrentLogin.Login
        c_pioIsInput = False
        c_pioManual = False
        c_pioLock = 0

        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Returns the first row whose pioLink matches, or Nothing when none does; the reader is closed
    ''' after the check either way.
    ''' </summary>
    Public Shared Function GetByLink(link As Guid) As MoneyIO
        Dim ret As MoneyIO = Nothing
        Dim r = Program.Session.ExecuteReader("SELECT * FROM [MoneyIO] WHERE pioLink = '" + link.ToString() + "'", False, Nothing)
        If r.Read Then
            ret = New MoneyIO(r)
        End If
        r.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Основной конструктор
    ''' </summary>
    Public Sub New(Optional id As Integer = 0, Optional connection As Data.SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' значения по умолчанию

        c_pioGUID = Guid.NewGuid
        c_pioDate = Now
        c_pioPayDate = Now
        c_pioLink = Guid.NewGuid
        c_pioContract = 0
        c_pioSum = 0
        c_pioDevision = DevisionServices.CurrentDevice.Devision
        c_pioType = 0
        c_pioDescription = ""
        c_pioCreated = Now
        c_pioAuthor = Program.Session.CurrentLogin.Login
        c_pioIsInput = False
        c_pioManual = False
        c_pioLock = 0

        ' An id of 0 means a new record. IsNew becomes True and Ex starts as an empty data
        ' element, so SetData can read its InnerXml.
        If id = 0 Then
            ' создаем новую запись

            c_IsNew = True

            ' дефолтные значения полей

            c_pioEx = New XmlDocument
            c_pioEx.LoadXml("<data />")
            c_Loading = False

        Else
            ' подгружаем существующую запись

            Dim r = Program.Session.ExecuteReader("SELECT * FROM [MoneyIO] WHERE pioID = " & id, False, connection)
            If r.Read Then
                LoadInfo(r)
            Else
                c_pioEx = New XmlDocument
                c_pioEx.LoadXml("<data />")
                c_Loading = False
            End If
            r.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds INSERT text from the current fields regardless of IsNew, without running it and
    ''' without changing ID, IsNew or Changed.
    ''' </summary>
    Public Function ScriptInsert() As String
        Dim SQL As New services.SQL.classSQLCollection

        SetData(SQL)

        Return "INSERT INTO [MoneyIO]" & SQL.InsertData()
    End Function

    ''' <summary>
    ''' Adds the 13 writable columns. pioID, pioCreated, pioAuthor and pioLock are not included, so
    ''' Save, SaveSQL and ScriptInsert never write those values. Every value here passes False as
    ''' the third argument, while Save passes True for SQL function text such as getdate().
    ''' </summary>
    Private Sub SetData(SQL As services.SQL.classSQLCollection)
        With SQL
            .Add("pioGUID", c_pioGUID, False)
            .Add("pioLink", c_pioLink, False)
            .Add("pioContract", c_pioContract, False)
            .Add("pioSum", c_pioSum, False)
            .Add("pioDescription", c_pioDescription, False)
            .Add("pioEx", c_pioEx.InnerXml, False)
            .Add("pioIsInput", c_pioIsInput, False)
            .Add("pioState", c_pioState, False)
            .Add("pioDevision", c_pioDevision, False)
            .Add("pioType", c_pioType, False)
            .Add("pioDate", c_pioDate, False)
            .Add("pioPayDate", c_pioPayDate, False)
            .Add("pioManual", c_pioManual, False)
        End With
    End Sub


    Public Function SaveSQL() As String
        Dim SQL As New services.SQL.classSQLCollection

        SetData(SQL)

        Dim q = ""
        If c_IsNew Then
            ' добавление новой записи

            q = "INSERT INTO [MoneyIO]" & SQL.InsertData()

        Else
            ' обновление существующей записи

            q = "UPDATE [MoneyIO]" & SQL.UpdateData() & " WHERE pioID = " & c_pioID

        End If

        Return q
    End Function

    ''' <summary>
    ''' Сохранить объект
    ''' </summary>
    Public Function Save(Optional connection As Data.SqlClient.SqlConnection = Nothing) As Boolean

        Dim SQL As New services.SQL.classSQLCollection
        SetData(SQL)

        Dim q = ""
        If c_IsNew Then
            ' добавление новой записи

            q = "INSERT INTO [MoneyIO] " & SQL.InsertData() & " SELECT @@IDENTITY"

            ' The insert and SELECT @@IDENTITY are sent as one batch, so the returned scalar is
            ' the identity just created, and it becomes ID.
            c_pioID = Program.Session.ExecuteScalar(q, False, connection)

            ' Failure is detected through Session.LastException rather than a thrown exception.
            ' Returning here leaves IsNew True, so a retry inserts again.
            If Not Program.Session.LastException Is Nothing Then Return False

            ' Flags are reset before Created is raised, so handlers see a saved, unchanged record
            ' with its new ID.
            c_IsNew = False
            c_Changed = False

            RaiseEvent Created(Me)

        Else
            ' обновление существующей записи

            SQL.Add("[pioEdited]", "getdate()", True)
            SQL.Add("[pioEditor]", "suser_sname()", True)

            q = "UPDATE [MoneyIO]" & SQL.UpdateData()

            q = q & " WHERE pioID = "
            ' For a record loaded from a row, this is the pioID it was read with.
            q = q & c_pioID

            Program.Session.Execute(q, False, connection)

            If Not Program.Session.LastException Is Nothing Then Return False

            ' Changed is cleared only after the update succeeds; on failure it keeps its value and
            ' Saved is not raised.
            c_Changed = False

            RaiseEvent Saved(Me)

        End If

        ' Reached only when the insert or update reported no exception.
        Return True
    End Function

End Class
