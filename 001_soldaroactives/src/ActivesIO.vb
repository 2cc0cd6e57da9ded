Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports DevExpress.XtraEditors

''' <summary>
''' Документ  движения по складу
''' </summary>
Public Class ActivesIO

#Region "Events"
#Region "IsChanged"
    ''' <summary>
    ''' Указатель на функцию обработки события IsChanged
    ''' </summary>
    ''' <param name="sender">Источник собфтия</param>
    ''' <param name="prop">свойство объекта, содержащее изменения</param>
    ''' <remarks>Вызывается при изменении любого из свойств объекта</remarks>
    Public Delegate Sub IsChangedEventHandler(ByVal sender As Object, ByVal prop As String)
    ''' <summary>
    ''' Что-то изменилось в объекте
    ''' </summary>
    Public Event IsChanged As IsChangedEventHandler
#End Region

#Region "ObjectCreated"
    ''' <summary>
    ''' Указатель на функцию обработки события ObjectCreated
    ''' </summary>
    ''' <param name="sender">Объект создан</param>
    ''' <remarks>Вызывается при создании объекта</remarks>
    Public Delegate Sub ObjectCreatedEventHandler(ByVal sender As Object)
    ''' <summary>
    ''' Объект создан
    ''' </summary>
    Public Event ObjectCreated As ObjectCreatedEventHandler
#End Region

#Region "ObjectSaved"
    ''' <summary>
    ''' Указатель на функцию обработки события ObjectSaved
    ''' </summary>
    ''' <param name="sender">Объект сохранен</param>
    ''' <remarks>Вызывается при сохранении объекта</remarks>
    Public Delegate Sub ObjectSavedEventHandler(ByVal sender As Object)
    ''' <summary>
    ''' Объект сохранен
    ''' </summary>
    Public Event ObjectSaved As ObjectSavedEventHandler

#End Region
#End Region


#Region "Fields"

    ''' <summary>
    ''' While True the setters neither flag a change nor raise IsChanged. LoadInfo writes the
    ''' fields directly and leaves this flag False.
    ''' </summary>
    Private c_Loading As Boolean = False
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_aioID As Integer
    ''' <summary>
    ''' A fresh GUID is made for every instance. LoadInfo overwrites it for rows read from the
    ''' database.
    ''' </summary>
    Private c_aioGUID As Guid = Guid.NewGuid
    ''' <summary>
    ''' Nothing here is Guid.Empty, which stands for "no link". SaveSQL writes it as NULL and
    ''' LoadInfo sets it for a NULL column, so the round trip stays consistent.
    ''' </summary>
    Private c_aioLink As Guid = Nothing
    Private c_aioEntry As Integer = 0
    Private c_aioCount As Double = 0
    Private c_aioPrice As Double = 0
    Private c_aioComment As String = ""
    ''' <summary>
    ''' Read once at construction, so a user must be logged in to the session before any instance is
    ''' created.
    ''' </summary>
    Private c_aioAuthor As String = Session.CurrentLogin.Login
    Private c_aioDate As DateTime = Now
    Private c_aioCreated As DateTime = Now
    Private c_aioDevision As Integer = 0

#End Region

#Region "Properties"
    ''' <summary>
    ''' Объект создан
    ''' </summary>
    ''' <remarks>Ствойство показывает, что объект является новым и неопределенным в базе. Объект может стать затем не новым (т.е. существующим) только после вызова Save()</remarks>
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ''' <summary>
    ''' Объект измененн
    ''' </summary>
    ''' <remarks>Свойство показывает, что объект изменился после последнего сохранения</remarks>
    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    ''' <summary>
    ''' Уникальный индекс объекта в базе данных
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return c_aioID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_aioGUID
        End Get
        Set(ByVal value As Guid)
            ' Equal values are ignored. The event is raised before the field is assigned, so a
            ' handler that reads the property still sees the old value.
            If c_aioGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioGUID")
                End If
                c_aioGUID = value
            End If
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_aioLink
        End Get
        Set(ByVal value As Guid)
            If c_aioLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioLink")
                End If
                c_aioLink = value
            End If
        End Set
    End Property

    Public Property Entry() As Integer
        Get
            Return c_aioEntry
        End Get
        Set(ByVal value As Integer)
            If c_aioEntry <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioEntry")
                End If
                c_aioEntry = value
            End If
        End Set
    End Property

    Public Property Count() As Double
        Get
            Return c_aioCount
        End Get
        Set(ByVal value As Double)
            If c_aioCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioCount")
                End If
                c_aioCount = value
            End If
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return c_aioPrice
        End Get
        Set(ByVal value As Double)
            If c_aioPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioPrice")
                End If
                c_aioPrice = value
            End If
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return c_aioComment
        End Get
        Set(ByVal value As String)
            If c_aioComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioComment")
                End If
                c_aioComment = value
            End If
        End Set
    End Property


    Public Property Author() As String
        Get
            Return c_aioAuthor
        End Get
        Set(ByVal value As String)
            If c_aioAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioAuthor")
                End If
                c_aioAuthor = value
            End If
        End Set
    End Property

    Public Property [Date]() As DateTime
        Get
            Return c_aioDate
        End Get
        Set(ByVal value As DateTime)
            If c_aioDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioDate")
                End If
                c_aioDate = value
            End If
        End Set
    End Property


    Public Property Created() As DateTime
        Get
            Return c_aioCreated
        End Get
        Set(ByVal value As DateTime)
            If c_aioCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioCreated")
                End If
                c_aioCreated = value
            End If
        End Set
    End Property


    Public Property Devision() As Integer
        Get
            Return c_aioDevision
        End Get
        Set(ByVal value As Integer)
            If c_aioDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "aioDevision")
                End If
                c_aioDevision = value
            End If
        End Set
    End Property

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Column names must match the table. Only aioLink may be NULL; a NULL in any other column
    ''' fails on conversion. The last step clears c_Loading so that later property changes are
    ''' tracked.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        Me.c_aioID = reader("aioID")
        Me.c_aioGUID = reader("aioGUID")
        If Not IsDBNull(reader("aioLink")) Then
            Me.c_aioLink = reader("aioLink")
        Else
            Me.c_aioLink = Nothing
        End If
        Me.c_aioEntry = reader("aioEntry")
        Me.c_aioCount = reader("aioCount")
        Me.c_aioPrice = reader("aioPrice")
        Me.c_aioComment = reader("aioComment")
        Me.c_aioAuthor = reader("aioAuthor")
        Me.c_aioDate = reader("aioDate")
        Me.c_aioCreated = reader("aioCreated")
        Me.c_aioDevision = reader("aioDevision")
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Инициализация объекта
    ''' </summary>
    ''' <remarks>Проинициализировать объект данными из базы</remarks>
    Public Sub New(ByVal reader As SessionReader)
        Me.LoadInfo(reader)


    End Sub

    ''' <summary>
    ''' Инициализация объекта
    ''' </summary>
    ''' <remarks>Проинициализировать объект данными из базы</remarks>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' Any nonzero id is treated as True and loaded from the database. 0 marks a new object
        ' that Save will insert.
        If id Then
            Dim r As SessionReader = Session.ExecuteReader("SELECT * FROM [ActivesIO] WHERE aioID = " & id, , connection)
            If r.Read Then
                Me.LoadInfo(r)
            End If
            r.Close()
        Else

            Me.c_IsNew = True

        End If


    End Sub

    ''' <summary>
    ''' Перегрузка объекта
    ''' </summary>
    ''' <remarks>Обновление данных объекта из базы (загрузка данных, которые изменились в базе)</remarks>
    Public Sub Reload()
        ' A new object has no row yet, so there is nothing to reload.
        If IsNew Then Exit Sub

        Dim r As SessionReader = Session.ExecuteReader("SELECT * FROM [ActivesIO] WHERE aioID = " & Me.c_aioID)
        If r.Read Then
            Me.LoadInfo(r)
            Me.c_Changed = False
        End If
        r.Close()

    End Sub

    ''' <summary>
    ''' Вставка / запись объекта
    ''' </summary>
    ''' <remarks>Сохраняет / записывает объект в базу данных</remarks>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        ' The SQL is built before branching, because SaveSQL chooses INSERT or UPDATE from the
        ' same c_IsNew flag.
        Dim f_sql As String = SaveSQL()

        If Me.c_IsNew Then
            ' The identity query is sent in the same batch as the INSERT, and its result becomes
            ' the object's ID.
            Me.c_aioID = Session.ExecuteScalar(f_sql & " SELECT @@IDENTITY", , connection)
            ' Success is judged by Session.LastException, not by a thrown exception. On failure
            ' IsNew stays True, so calling Save again issues another INSERT.
            If Session.LastException Is Nothing Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If

        Else
            Session.Execute(f_sql, , connection)
            If Session.LastException Is Nothing Then

                Me.c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If


        End If


        ' This is reached only when the database call recorded an exception. IsNew and Changed
        ' keep their previous values.
        Return False
    End Function

    ''' <summary>
    ''' Only these columns are written. ID, Author and Created are not part of the statement.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim f_sql As New classSQLCollection
        With f_sql
            .Add("aioGUID", Me.c_aioGUID)
            ' Guid.Empty is stored as NULL.
            If Me.c_aioLink = Nothing Then f_sql.Add("aioLink", Nothing) Else .Add("aioLink", Me.c_aioLink)
            .Add("aioEntry", Me.c_aioEntry)
            .Add("aioCount", Me.c_aioCount)
            .Add("aioPrice", Me.c_aioPrice)
            .Add("aioDevision", Me.c_aioDevision)
            .Add("aioComment", Me.c_aioComment)
            .Add("aioDate", Me.c_aioDate)
        End With
        Dim f_res As String
        If Me.c_IsNew Then
            f_res = "INSERT INTO [ActivesIO]" & f_sql.InsertData
        Else
            ' The UPDATE touches only the row with this object's aioID.
            f_res = "UPDATE [ActivesIO]" & f_sql.UpdateData & " WHERE aioID = " & Me.c_aioID
        End If
        Return f_res
    End Function

#End Region
End Class
