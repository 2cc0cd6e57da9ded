''' <summary>
''' Wraps one row of the [MoneyIOInternal] table as an editable object. The constructors either
''' start a new unsaved object or read a row by id, and LoadInfo copies each column into the backing
''' fields. Once loading is over, each property setter that receives a different value marks the
''' object Changed and raises IsChanged with the column name. Save builds its statement through
''' SaveSQL, runs an INSERT for a new object and an UPDATE otherwise, and on success clears Changed
''' and raises ObjectCreated or ObjectSaved. Ex holds an XML document whose data element carries
''' extra named values read and written through GetEx and SetEx.
''' </summary>
Public Class MoneyIOInternal

    ''' <summary>
    ''' LoadInfo and the first successful Save clear this flag. Until then an object built with
    ''' id 0 keeps it True, so its setters store new values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True                                             'Идет процесс загрузки
    ''' <summary>
    ''' Any setter sets this once loading is over; LoadInfo and each successful Save clear it.
    ''' </summary>
    Private c_Changed As Boolean = False                                            'Был ли объект изменен
    ''' <summary>
    ''' True only for objects built with id 0; the INSERT branch of Save clears it after the first
    ''' success, which switches later saves to UPDATE and lets Reload run.
    ''' </summary>
    Private c_IsNew As Boolean = False                                              'Новый ли объект (признак = нет сохранения в базе)

    Private c_iioID As Integer                                                      'ID
    ''' <summary>
    ''' Each instance starts with a fresh Guid; LoadInfo replaces it with the stored one.
    ''' </summary>
    Private c_iioGUID As Guid = Guid.NewGuid()                                      'GUID
    Private c_iioDate As Date = Now                                                 'Дата исполнения
    ''' <summary>
    ''' LoadInfo sets this to Nothing when the column is DBNull.
    ''' </summary>
    Private c_iioLink As Guid = Nothing                                             'Ссылка (транзакция)
    Private c_iioContract As Integer = 0                                            'Номер договора
    Private c_iioSumm As Double = 0                                                 'Сумма
    ''' <summary>
    ''' These defaults come from the current division and login when the object is built; for a
    ''' loaded row LoadInfo overwrites them.
    ''' </summary>
    Private c_iioDevision As Integer = CurrentDevision.ID                           'Подразделение
    Private c_iioCreated As Date = Now                                              'Дата создания
    Private c_iioAuthor As String = Session.CurrentLogin.Login                      'Автор создания
    Private c_iioManual As Boolean = False                                          'Только ручная обработка
    Private c_iioDescription As String = ""                                         'Описание
    ''' <summary>
    ''' Stays unset until the id-0 constructor creates a document with an empty data root or
    ''' LoadInfo parses the stored XML; GetEx and SetEx expect that root data element to exist.
    ''' </summary>
    Private c_iioEx As Xml.XmlDocument                                              'Ex

    ''' <summary>
    ''' prop carries the column name with its iio prefix, not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)            'Объект изменен
    Public Event ObjectCreated(ByVal sender As Object)                              'Объект создан
    Public Event ObjectSaved(ByVal sender As Object)                                'Объект сохранен

    Public ReadOnly Property IsNew As Boolean                                       'Новый ли объект
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed As Boolean                                     'Изменен ли объект
        Get
            Return c_Changed
        End Get
    End Property

    Public ReadOnly Property ID As Integer                                          '1 - ID
        Get
            Return c_iioID
        End Get
    End Property

    Public Property GUID As Guid                                                    '2 - GUID
        Get
            Return c_iioGUID
        End Get
        Set(value As Guid)
            ' A setter acts only when the value differs, so assigning the same value leaves
            ' Changed alone and raises nothing. The event fires before the field is written, so a
            ' handler that reads the property still sees the old value.
            If (c_iioGUID <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioGUID")
                End If
                c_iioGUID = value
            End If
        End Set
    End Property

    Public Property [Date] As Date                                                  '3 - Дата исполнения
        Get
            Return c_iioDate
        End Get
        Set(value As Date)
            If (c_iioDate <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioDate")
                End If
                c_iioDate = value
            End If
        End Set
    End Property

    Public Property Link As Guid                                                    '4 - Ссылка (транзакция)
        Get
            Return c_iioLink
        End Get
        Set(value As Guid)
            If (c_iioLink <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioLink")
                End If
                c_iioLink = value
            End If
        End Set
    End Property

    Public Property Contract As Integer                                             '5 - Номер договора
        Get
            Return c_iioContract
        End Get
        Set(value As Integer)
            If (c_iioContract <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioContract")
                End If
                c_iioContract = value
            End If
        End Set
    End Property

    Public Property Summ As Double                                                  '6 - Сумма
        Get
            Return c_iioSumm
        End Get
        Set(value As Double)
            If (c_iioSumm <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioSumm")
                End If
                c_iioSumm = value
            End If
        End Set
    End Property

    Public Property Devision As Integer                                             '7 - Подразделение
        Get
            Return c_iioDevision
        End Get
        Set(value As Integer)
            If (c_iioDevision <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioDevision")
                End If
                c_iioDevision = value
            End If
        End Set
    End Property

    Public Property Created As Date                                                 '8 - Дата создания
        Get
            Return c_iioCreated
        End Get
        Set(value As Date)
            If (c_iioCreated <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioCreated")
                End If
                c_iioCreated = value
            End If
        End Set
    End Property

    Public Property Author As String                                                '9 - Автор создания
        Get
            Return c_iioAuthor
        End Get
        Set(value As String)
            If (c_iioAuthor <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioAuthor")
                End If
                c_iioAuthor = value
            End If
        End Set
    End Property

    Public Property Manual As Boolean                                               '10 - Только ручная обработка
        Get
            Return c_iioManual
        End Get
        Set(value As Boolean)
            If (c_iioManual <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioManual")
                End If
                c_iioManual = value
            End If
        End Set
    End Property

    Public Property Description As String                                           '11 - Описание
        Get
            Return c_iioDescription
        End Get
        Set(value As String)
            If (c_iioDescription <> value) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioDescription")
                End If
                ' Only the first 500 characters are kept. The comparison above uses the full
                ' value, so a 600-character string whose first 500 characters match the stored
                ' text still marks Changed.
                c_iioDescription = Mid(value, 1, 500)
            End If
        End Set
    End Property

    Public Property Ex As Xml.XmlDocument                                           '13 - Ex
        Get
            Return c_iioEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Compares serialized XML text rather than references, so a different XmlDocument with
            ' identical content is ignored and the old instance is kept.
            If (c_iioEx.InnerXml <> value.InnerXml) Then
                If (Not c_Loading) Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "iioEx")
                End If
                c_iioEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Finds the child of the data root named name, appending it when absent, then replaces its
    ''' text. The document is edited in place without going through the Ex setter, so Changed is not
    ''' set and IsChanged is not raised.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If (c_iioEx("data")(name) Is Nothing) Then
            c_iioEx("data").AppendChild(c_iioEx.CreateElement(name))
        End If
        c_iioEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the text of the named child of data, or def when no such child exists; a child that
    ''' exists with empty text returns an empty string, not def.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If (c_iioEx("data")(name) Is Nothing) Then
            Return def
        Else
            Return c_iioEx("data")(name).InnerText
        End If
    End Function

    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        ' Columns are read by name from the current row, so the reader must already be positioned
        ' on a row.
        c_iioID = reader("iioID")
        c_iioGUID = reader("iioGUID")
        c_iioDate = reader("iioDate")
        If (IsDBNull(reader("iioLink"))) Then c_iioLink = Nothing Else c_iioLink = reader("iioLink")
        c_iioContract = reader("iioContract")
        c_iioSumm = reader("iioSumm")
        ' Assigning Nothing to an Integer field stores 0.
        If (Not IsDBNull(reader("iioDevision"))) Then c_iioDevision = reader("iioDevision") Else c_iioDevision = Nothing
        c_iioCreated = reader("iioCreated")
        c_iioAuthor = reader("iioAuthor")
        c_iioManual = reader("iioManual")
        c_iioDescription = reader("iioDescription")
        c_iioEx = New Xml.XmlDocument
        ' A new document is built and filled from the stored text, so Ex does not share an
        ' instance with the previous load.
        c_iioEx.LoadXml(reader("iioEx"))
        ' This is cleared last, so the direct field assignments above raise no IsChanged.
        ' Changed is reset here as well.
        c_Changed = False
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Used when the caller already holds a reader positioned on a row, for example while walking a
    ''' result set; the row is loaded as is.
    ''' </summary>
    Sub New(ByVal reader As soldaro.services.SessionReader)

        Me.LoadInfo(reader)

    End Sub

    Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing)

        ' An id of 0 means a new object: no query is made and the field defaults stay in place.
        If (id = 0) Then
            c_IsNew = True
            c_iioEx = New Xml.XmlDocument
            c_iioEx.LoadXml("<data />")
        Else
            ' If no row matches, LoadInfo is skipped. The object then keeps its defaults with ID
            ' 0, IsNew stays False and c_Loading stays True.
            Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [MoneyIOInternal] WHERE iioID = " & id, False, connection)
            If (reader.Read()) Then
                Me.LoadInfo(reader)
            End If
            ' The reader is closed whether or not a row was found.
            reader.Close()
        End If

    End Sub

    Public Overloads Sub Reload()
        ' A new object has no stored row to read back.
        If (Me.IsNew) Then
            Exit Sub
        End If
        ' This uses the default connection, not the one passed to the constructor. Changed
        ' is cleared when the row is read again.
        Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [MoneyIOInternal] WHERE iioID = " & c_iioID, False, Nothing)
        ' If the row no longer exists, the current field values are kept.
        If (reader.Read()) Then
            Me.LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The statement is built first; SaveSQL reads c_IsNew to choose between INSERT and UPDATE.
        Dim sql As String = Me.SaveSQL()

        If (c_IsNew) Then
            ' SELECT @@IDENTITY runs in the same batch as the INSERT and returns the identity it
            ' produced. That value becomes the ID used in the WHERE clause of later UPDATE
            ' statements.
            c_iioID = Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, connection)
            ' Success is judged by whether Session.LastException is Nothing after the call.
            If (Session.LastException Is Nothing) Then
                c_IsNew = False
                ' Clearing c_Loading here makes the setters of an object created with id 0 start
                ' tracking changes after its first save.
                c_Loading = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' On failure Changed keeps its value, so the object still reports unsaved edits.
            Session.Execute(sql, False, connection)
            If (Session.LastException Is Nothing) Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds the statement text without running it. ID, Created and Author are not in the column
    ''' list, so an UPDATE never writes them.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sqlfields As New soldaro.services.SQL.classSQLCollection
        With sqlfields
            .Add("iioGUID", c_iioGUID, False)
            .Add("iioDate", c_iioDate, False)
            .Add("iioLink", c_iioLink, False)
            .Add("iioContract", c_iioContract, False)
            .Add("iioSumm", c_iioSumm, False)
            .Add("iioDevision", c_iioDevision, False)
            .Add("iioManual", c_iioManual, False)
            .Add("iioDescription", c_iioDescription, False)
            ' Ex is written as its serialized XML text, the same form LoadInfo parses back.
            .Add("iioEx", c_iioEx.InnerXml, False)
        End With
        Dim sql As String = ""
        If (c_IsNew) Then
            sql = "INSERT INTO [MoneyIOInternal]" & sqlfields.InsertData
        Else
            ' The row is addressed only by c_iioID, so before the first successful INSERT the ID
            ' is 0.
            sql = "UPDATE [MoneyIOInternal]" & sqlfields.UpdateData & " WHERE iioID = " & c_iioID
        End If
        Return sql
    End Function

End Class
